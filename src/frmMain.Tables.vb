' Builds lookup tables in the shared Structures.RadioData: a string table of code labels, and two
' parallel per-slot tables holding frequencies and bandwidth bytes. Each method re-dimensions its
' arrays without Preserve, which discards any earlier contents, and then writes fixed values, so
' calling a method again rebuilds its tables from scratch. Init_Freq_Table picks one fixed list
' from the flags VHFmodel, CAN, BC, MURS, CAN_GMRS, ETSI and ExpandedModel as they stand when it
' is called, so those flags must already be set and the method must run again after any of them
' changes. The two methods touch different arrays and can run in either order. Neither returns
' anything; callers read the results from Structures.RadioData afterwards.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private f As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Fills QCTable with 156 labels in slots 0 to 155. Slots 0 to 51 begin with their own index, a
    ''' colon and space padding, for example "12:     QC 100.0". Slots 52 onward are plain "DQC n"
    ''' text with no index or colon, so reading the number before a colon as a slot index only works
    ''' for the first 52 slots. The array index is what places an entry, and the numeric order of
    ''' the text does not.
    ''' </summary>
    Public Sub Init_QCTable()

        ' Upper bound 156 gives 157 elements, indices 0 to 156, and drops whatever the array held
        ' before.
        ReDim Structures.RadioData.QCTable(156)

        ' Slot 0 and slot 44 both carry the "None()" label, so searching the table by the text
        ' after the prefix finds two slots, and only the index tells them apart.
        Structures.RadioData.QCTable(0) = "0:      None()"
        ' From slot 1 to slot 38 the numeric part rises with the index, from 67 up to 250.3.
        Structures.RadioData.QCTable(1) = "1:      QC 67"
        Structures.RadioData.QCTable(2) = "2:      QC 71.9"
        Structures.RadioData.QCTable(3) = "3:      QC 74.4"
        Structures.RadioData.QCTable(4) = "4:      QC 77.0"
        Structures.RadioData.QCTable(5) = "5:      QC 79.7"
        Structures.RadioData.QCTable(6) = "6:      QC 82.5"
        Structures.RadioData.QCTable(7) = "7:      QC 85.4"
        Structures.RadioData.QCTable(8) = "8:      QC 88.5"
        Structures.RadioData.QCTable(9) = "9:      QC 91.5"
        Structures.RadioData.QCTable(10) = "10:     QC 94.8"
        Structures.RadioData.QCTable(11) = "11:     QC 97.4"
        Structures.RadioData.QCTable(12) = "12:     QC 100.0"
        Structures.RadioData.QCTable(13) = "13:     QC 103.5"
        Structures.RadioData.QCTable(14) = "14:     QC 107.2"
        Structures.RadioData.QCTable(15) = "15:     QC 110.9"
        Structures.RadioData.QCTable(16) = "16:     QC 114.8"
        Structures.RadioData.QCTable(17) = "17:     QC 118.8"
        Structures.RadioData.QCTable(18) = "18:     QC 123.0"
        Structures.RadioData.QCTable(19) = "19:     QC 127.3"
        Structures.RadioData.QCTable(20) = "20:     QC 131.8"
        Structures.RadioData.QCTable(21) = "21:     QC 136.5"
        Structures.RadioData.QCTable(22) = "22:     QC 141.3"
        Structures.RadioData.QCTable(23) = "23:     QC 146.2"
        Structures.RadioData.QCTable(24) = "24:     QC 151.4"
        Structures.RadioData.QCTable(25) = "25:     QC 156.7"
        Structures.RadioData.QCTable(26) = "26:     QC 162.2"
        Structures.RadioData.QCTable(27) = "27:     QC 167.9"
        Structures.RadioData.QCTable(28) = "28:     QC 173.8"
        Structures.RadioData.QCTable(29) = "29:     QC 179.9"
        Structures.RadioData.QCTable(30) = "30:     QC 186.2"
        Structures.RadioData.QCTable(31) = "31:     QC 192.8"
        Structures.RadioData.QCTable(32) = "32:     QC 203.5"
        Structures.RadioData.QCTable(33) = "33:     QC 210.7"
        Structures.RadioData.QCTable(34) = "34:     QC 218.1"
        Structures.RadioData.QCTable(35) = "35:     QC 225.7"
        Structures.RadioData.QCTable(36) = "36:     QC 233.6"
        Structures.RadioData.QCTable(37) = "37:     QC 241.8"
        Structures.RadioData.QCTable(38) = "38:     QC 250.3"
        ' From slot 39 the rising order stops: 69.4 belongs between slots 1 (67) and 2 (71.9), and
        ' 159.8 in slot 40 falls between slots 25 (156.7) and 26 (162.2). Sorting the table or
        ' inserting a value in numeric order would move every later label to a different index.
        Structures.RadioData.QCTable(39) = "39:     QC 69.4"
        Structures.RadioData.QCTable(40) = "40:     QC 159.8"
        Structures.RadioData.QCTable(41) = "41:     QC 165.5"
        Structures.RadioData.QCTable(42) = "42:     QC 171.3"
        Structures.RadioData.QCTable(43) = "43:     QC 177.3"
        Structures.RadioData.QCTable(44) = "44:     None()"
        Structures.RadioData.QCTable(45) = "45:     QC 183.5"
        Structures.RadioData.QCTable(46) = "46:     QC 189.9"
        Structures.RadioData.QCTable(47) = "47:     QC 196.6"
        Structures.RadioData.QCTable(48) = "48:     QC 199.5"
        Structures.RadioData.QCTable(49) = "49:     QC 206.5"
        Structures.RadioData.QCTable(50) = "50:     QC 229.1"
        ' Slot 51 is the last entry that carries the "n:" prefix.
        Structures.RadioData.QCTable(51) = "51:     QC 254.1"
        ' Slots 52 to 155 hold 104 "DQC" labels whose numbers rise with the index, from 23 in slot
        ' 52 to 754 in slot 155.
        Structures.RadioData.QCTable(52) = "DQC 23"
        Structures.RadioData.QCTable(53) = "DQC 25"
        Structures.RadioData.QCTable(54) = "DQC 26"
        Structures.RadioData.QCTable(55) = "DQC 31"
        Structures.RadioData.QCTable(56) = "DQC 32"
        Structures.RadioData.QCTable(57) = "DQC 36"
        Structures.RadioData.QCTable(58) = "DQC 43"
        Structures.RadioData.QCTable(59) = "DQC 47"
        Structures.RadioData.QCTable(60) = "DQC 51"
        Structures.RadioData.QCTable(61) = "DQC 53"
        Structures.RadioData.QCTable(62) = "DQC 54"
        Structures.RadioData.QCTable(63) = "DQC 65"
        Structures.RadioData.QCTable(64) = "DQC 71"
        Structures.RadioData.QCTable(65) = "DQC 72"
        Structures.RadioData.QCTable(66) = "DQC 73"
        Structures.RadioData.QCTable(67) = "DQC 74"
        Structures.RadioData.QCTable(68) = "DQC 114"
        Structures.RadioData.QCTable(69) = "DQC 115"
        Structures.RadioData.QCTable(70) = "DQC 116"
        Structures.RadioData.QCTable(71) = "DQC 122"
        Structures.RadioData.QCTable(72) = "DQC 125"
        Structures.RadioData.QCTable(73) = "DQC 131"
        Structures.RadioData.QCTable(74) = "DQC 132"
        Structures.RadioData.QCTable(75) = "DQC 134"
        Structures.RadioData.QCTable(76) = "DQC 143"
        Structures.RadioData.QCTable(77) = "DQC 145"
        Structures.RadioData.QCTable(78) = "DQC 152"
        Structures.RadioData.QCTable(79) = "DQC 155"
        Structures.RadioData.QCTable(80) = "DQC 156"
        Structures.RadioData.QCTable(81) = "DQC 162"
        Structures.RadioData.QCTable(82) = "DQC 165"
        Structures.RadioData.QCTable(83) = "DQC 172"
        Structures.RadioData.QCTable(84) = "DQC 174"
        Structures.RadioData.QCTable(85) = "DQC 205"
        Structures.RadioData.QCTable(86) = "DQC 212"
        Structures.RadioData.QCTable(87) = "DQC 223"
        Structures.RadioData.QCTable(88) = "DQC 225"
        Structures.RadioData.QCTable(89) = "DQC 226"
        Structures.RadioData.QCTable(90) = "DQC 243"
        Structures.RadioData.QCTable(91) = "DQC 244"
        Structures.RadioData.QCTable(92) = "DQC 245"
        Structures.RadioData.QCTable(93) = "DQC 246"
        Structures.RadioData.QCTable(94) = "DQC 251"
        Structures.RadioData.QCTable(95) = "DQC 252"
        Structures.RadioData.QCTable(96) = "DQC 255"
        Structures.RadioData.QCTable(97) = "DQC 261"
        Structures.RadioData.QCTable(98) = "DQC 263"
        Structures.RadioData.QCTable(99) = "DQC 265"
        Structures.RadioData.QCTable(100) = "DQC 266"
        Structures.RadioData.QCTable(101) = "DQC 271"
        Structures.RadioData.QCTable(102) = "DQC 274"
        Structures.RadioData.QCTable(103) = "DQC 306"
        Structures.RadioData.QCTable(104) = "DQC 311"
        Structures.RadioData.QCTable(105) = "DQC 315"
        Structures.RadioData.QCTable(106) = "DQC 325"
        Structures.RadioData.QCTable(107) = "DQC 331"
        Structures.RadioData.QCTable(108) = "DQC 332"
        Structures.RadioData.QCTable(109) = "DQC 343"
        Structures.RadioData.QCTable(110) = "DQC 346"
        Structures.RadioData.QCTable(111) = "DQC 351"
        Structures.RadioData.QCTable(112) = "DQC 356"
        Structures.RadioData.QCTable(113) = "DQC 364"
        Structures.RadioData.QCTable(114) = "DQC 365"
        Structures.RadioData.QCTable(115) = "DQC 371"
        Structures.RadioData.QCTable(116) = "DQC 411"
        Structures.RadioData.QCTable(117) = "DQC 412"
        Structures.RadioData.QCTable(118) = "DQC 413"
        Structures.RadioData.QCTable(119) = "DQC 423"
        Structures.RadioData.QCTable(120) = "DQC 431"
        Structures.RadioData.QCTable(121) = "DQC 432"
        Structures.RadioData.QCTable(122) = "DQC 445"
        Structures.RadioData.QCTable(123) = "DQC 446"
        Structures.RadioData.QCTable(124) = "DQC 452"
        Structures.RadioData.QCTable(125) = "DQC 454"
        Structures.RadioData.QCTable(126) = "DQC 455"
        Structures.RadioData.QCTable(127) = "DQC 462"
        Structures.RadioData.QCTable(128) = "DQC 464"
        Structures.RadioData.QCTable(129) = "DQC 465"
        Structures.RadioData.QCTable(130) = "DQC 466"
        Structures.RadioData.QCTable(131) = "DQC 503"
        Structures.RadioData.QCTable(132) = "DQC 506"
        Structures.RadioData.QCTable(133) = "DQC 516"
        Structures.RadioData.QCTable(134) = "DQC 523"
        Structures.RadioData.QCTable(135) = "DQC 532"
        Structures.RadioData.QCTable(136) = "DQC 546"
        Structures.RadioData.QCTable(137) = "DQC 565"
        Structures.RadioData.QCTable(138) = "DQC 606"
        Structures.RadioData.QCTable(139) = "DQC 612"
        Structures.RadioData.QCTable(140) = "DQC 624"
        Structures.RadioData.QCTable(141) = "DQC 627"
        Structures.RadioData.QCTable(142) = "DQC 631"
        Structures.RadioData.QCTable(143) = "DQC 632"
        Structures.RadioData.QCTable(144) = "DQC 645"
        Structures.RadioData.QCTable(145) = "DQC 654"
        Structures.RadioData.QCTable(146) = "DQC 662"
        Structures.RadioData.QCTable(147) = "DQC 664"
        Structures.RadioData.QCTable(148) = "DQC 703"
        Structures.RadioData.QCTable(149) = "DQC 712"
        Structures.RadioData.QCTable(150) = "DQC 723"
        Structures.RadioData.QCTable(151) = "DQC 731"
        Structures.RadioData.QCTable(152) = "DQC 732"
        Structures.RadioData.QCTable(153) = "DQC 734"
        Structures.RadioData.QCTable(154) = "DQC 743"
        Structures.RadioData.QCTable(155) = "DQC 754"

    End Sub

    ''' <summary>
    ''' Sizes FreqTable and BWTable to the same length, sets every bandwidth byte to 1, and then
    ''' writes one fixed frequency list chosen by the flags. Some branches also set bandwidth bytes
    ''' to 0. The only bandwidth values written here are 0 and 1, and slots that a branch does not
    ''' write keep their defaults.
    ''' </summary>
    Public Sub Init_Freq_Table()
        ' Both arrays get upper bound N_Table_Freqs, so they hold N_Table_Freqs + 1 slots with
        ' matching indices. N_Table_Freqs must be at least the highest index the chosen branch
        ' writes, otherwise an IndexOutOfRangeException is raised. Those highest indices are 1 for
        ' CAN or BC, 6 for MURS, 18 or 26 for the plain VHF list, 21 for CAN_GMRS, and 76 or 121
        ' for the plain UHF list.
        ReDim Structures.RadioData.BWTable(N_Table_Freqs)
        ' The F suffix makes each frequency literal below a Single, and FreqTable slots that are
        ' not assigned keep the default value the ReDim gave them.
        ReDim Structures.RadioData.FreqTable(N_Table_Freqs)

        ' The loop runs to N_Table_Freqs inclusive, so every slot, including the last, starts at
        ' 1. The branches then lower only particular slots to 0; with CAN set, for example,
        ' BWTable becomes 0, 0, 1, 1 and so on.
        For i As Integer = 0 To N_Table_Freqs
            Structures.RadioData.BWTable(i) = CByte(1)
        Next i


        ' VHFmodel chooses between two groups of lists, and inside each group the first flag that
        ' is True wins. With VHFmodel, CAN and MURS all True, for example, only CAN's two-slot
        ' list is written. BC and MURS are read only on the VHF side, and CAN_GMRS and ETSI only
        ' on the other side.
        If VHFmodel = True Then
            If CAN = True Then
                ' Two slots, both with bandwidth 0; slots from 2 upward keep their defaults.
                Structures.RadioData.FreqTable(0) = 151.055F
                Structures.RadioData.FreqTable(1) = 151.115F
                Structures.RadioData.BWTable(0) = CByte(0)
                Structures.RadioData.BWTable(1) = CByte(0)

            ElseIf BC = True Then
                ' Same shape as the CAN list: two slots, both with their bandwidth lowered to 0.
                Structures.RadioData.FreqTable(0) = 154.1F
                Structures.RadioData.FreqTable(1) = 158.94F
                Structures.RadioData.BWTable(0) = CByte(0)
                Structures.RadioData.BWTable(1) = CByte(0)
            ElseIf MURS = True Then
                ' Seven slots. Slots 5 and 6 repeat the values of slots 0 and 1, but only slots 0
                ' and 1 get bandwidth 0. As a result the same value appears once with bandwidth 0
                ' and once with 1, for example 154.6 in slot 0 (bandwidth 0) and slot 5 (bandwidth
                ' 1).
                Structures.RadioData.FreqTable(0) = 154.6F
                Structures.RadioData.FreqTable(1) = 154.57F
                Structures.RadioData.FreqTable(2) = 151.82F
                Structures.RadioData.FreqTable(3) = 151.88F
                Structures.RadioData.FreqTable(4) = 151.94F
                Structures.RadioData.FreqTable(5) = 154.6F
                Structures.RadioData.FreqTable(6) = 154.57F
                Structures.RadioData.BWTable(0) = CByte(0)
                Structures.RadioData.BWTable(1) = CByte(0)
            Else
                ' Used when none of CAN, BC or MURS is True. It writes 19 slots, 0 to 18, not in
                ' numeric order, and every bandwidth byte stays 1.
                Structures.RadioData.FreqTable(0) = 151.625F
                Structures.RadioData.FreqTable(1) = 151.955F
                Structures.RadioData.FreqTable(2) = 151.925F
                Structures.RadioData.FreqTable(3) = 154.54F
                Structures.RadioData.FreqTable(4) = 154.515F
                Structures.RadioData.FreqTable(5) = 154.655F
                Structures.RadioData.FreqTable(6) = 151.685F
                Structures.RadioData.FreqTable(7) = 151.715F
                Structures.RadioData.FreqTable(8) = 151.775F
                Structures.RadioData.FreqTable(9) = 151.805F
                Structures.RadioData.FreqTable(10) = 151.835F
                Structures.RadioData.FreqTable(11) = 151.895F
                Structures.RadioData.FreqTable(12) = 154.49F
                Structures.RadioData.FreqTable(13) = 151.655F
                Structures.RadioData.FreqTable(14) = 151.745F
                Structures.RadioData.FreqTable(15) = 151.865F
                Structures.RadioData.FreqTable(16) = 151.7F
                Structures.RadioData.FreqTable(17) = 151.76F
                Structures.RadioData.FreqTable(18) = 152.7F

                ' ExpandedModel adds 8 slots, 19 to 26, which raises the highest index written
                ' from 18 to 26. Without it, slots 19 onward keep their defaults.
                If ExpandedModel Then
                    Structures.RadioData.FreqTable(19) = 152.885F
                    Structures.RadioData.FreqTable(20) = 152.915F
                    Structures.RadioData.FreqTable(21) = 152.945F
                    Structures.RadioData.FreqTable(22) = 151.5125F
                    Structures.RadioData.FreqTable(23) = 154.5275F
                    Structures.RadioData.FreqTable(24) = 153.005F
                    Structures.RadioData.FreqTable(25) = 158.4F
                    Structures.RadioData.FreqTable(26) = 158.4075F
                End If

            End If
        Else 'UHF
            ' Two slots with bandwidth 0. 469.2625 also appears in slot 8 of the plain list
            ' further down, where its bandwidth stays 1.
            If CAN = True Then
                Structures.RadioData.FreqTable(0) = 458.6625F
                Structures.RadioData.FreqTable(1) = 469.2625F
                Structures.RadioData.BWTable(0) = CByte(0)
                Structures.RadioData.BWTable(1) = CByte(0)
            ElseIf CAN_GMRS = True Then
                ' Twenty-two slots, and no bandwidth byte is lowered, so all stay 1. Slots 0 to 6
                ' step by 0.025 from 462.5625, slots 7 to 13 repeat those values plus 5 (467.5625
                ' − 462.5625 = 5), and slots 14 to 21 step by 0.025 from 462.55 to 462.725.
                Structures.RadioData.FreqTable(0) = 462.5625F
                Structures.RadioData.FreqTable(1) = 462.5875F
                Structures.RadioData.FreqTable(2) = 462.6125F
                Structures.RadioData.FreqTable(3) = 462.6375F
                Structures.RadioData.FreqTable(4) = 462.6625F
                Structures.RadioData.FreqTable(5) = 462.6875F
                Structures.RadioData.FreqTable(6) = 462.7125F
                Structures.RadioData.FreqTable(7) = 467.5625F
                Structures.RadioData.FreqTable(8) = 467.5875F
                Structures.RadioData.FreqTable(9) = 467.6125F
                Structures.RadioData.FreqTable(10) = 467.6375F
                Structures.RadioData.FreqTable(11) = 467.6625F
                Structures.RadioData.FreqTable(12) = 467.6875F
                Structures.RadioData.FreqTable(13) = 467.7125F
                Structures.RadioData.FreqTable(14) = 462.55F
                Structures.RadioData.FreqTable(15) = 462.575F
                Structures.RadioData.FreqTable(16) = 462.6F
                Structures.RadioData.FreqTable(17) = 462.625F
                Structures.RadioData.FreqTable(18) = 462.65F
                Structures.RadioData.FreqTable(19) = 462.675F
                Structures.RadioData.FreqTable(20) = 462.7F
                Structures.RadioData.FreqTable(21) = 462.725F
            ElseIf ETSI = True Then
            Else
                ' Reached only when CAN, CAN_GMRS and ETSI are all False. It writes 77 slots, 0 to
                ' 76, all keeping bandwidth 1. Some values appear twice: slots 23 to 28 repeat
                ' slots 0, 1 and 4 to 7, and slots 21 and 22 repeat slots 3 and 2. Removing a
                ' repeat would therefore shift every later slot.
                Structures.RadioData.FreqTable(0) = 467.7625F
                Structures.RadioData.FreqTable(1) = 467.8125F
                Structures.RadioData.FreqTable(2) = 464.55F
                Structures.RadioData.FreqTable(3) = 464.5F
                Structures.RadioData.FreqTable(4) = 467.85F
                Structures.RadioData.FreqTable(5) = 467.875F
                Structures.RadioData.FreqTable(6) = 467.9F
                Structures.RadioData.FreqTable(7) = 467.925F
                Structures.RadioData.FreqTable(8) = 469.2625F
                Structures.RadioData.FreqTable(9) = 462.575F
                Structures.RadioData.FreqTable(10) = 462.625F
                Structures.RadioData.FreqTable(11) = 462.675F
                Structures.RadioData.FreqTable(12) = 464.325F
                Structures.RadioData.FreqTable(13) = 464.825F
                Structures.RadioData.FreqTable(14) = 469.5F
                Structures.RadioData.FreqTable(15) = 469.55F
                Structures.RadioData.FreqTable(16) = 463.2625F
                Structures.RadioData.FreqTable(17) = 464.9125F
                Structures.RadioData.FreqTable(18) = 464.6F
                Structures.RadioData.FreqTable(19) = 464.7F
                Structures.RadioData.FreqTable(20) = 462.725F
                Structures.RadioData.FreqTable(21) = 464.5F
                Structures.RadioData.FreqTable(22) = 464.55F
                Structures.RadioData.FreqTable(23) = 467.7625F
                Structures.RadioData.FreqTable(24) = 467.8125F
                Structures.RadioData.FreqTable(25) = 467.85F
                Structures.RadioData.FreqTable(26) = 467.875F
                Structures.RadioData.FreqTable(27) = 467.9F
                Structures.RadioData.FreqTable(28) = 467.925F
                ' Slots 29 to 42 are 14 values stepping by 0.025, from 461.0375 to 461.3625
                ' (461.0375 + 13 × 0.025).
                Structures.RadioData.FreqTable(29) = 461.0375F
                Structures.RadioData.FreqTable(30) = 461.0625F
                Structures.RadioData.FreqTable(31) = 461.0875F
                Structures.RadioData.FreqTable(32) = 461.1125F
                Structures.RadioData.FreqTable(33) = 461.1375F
                Structures.RadioData.FreqTable(34) = 461.1625F
                Structures.RadioData.FreqTable(35) = 461.1875F
                Structures.RadioData.FreqTable(36) = 461.2125F
                Structures.RadioData.FreqTable(37) = 461.2375F
                Structures.RadioData.FreqTable(38) = 461.2625F
                Structures.RadioData.FreqTable(39) = 461.2875F
                Structures.RadioData.FreqTable(40) = 461.3125F
                Structures.RadioData.FreqTable(41) = 461.3375F
                Structures.RadioData.FreqTable(42) = 461.3625F
                ' Slots 43 to 49 step by 0.025 from 462.7625 to 462.9125.
                Structures.RadioData.FreqTable(43) = 462.7625F
                Structures.RadioData.FreqTable(44) = 462.7875F
                Structures.RadioData.FreqTable(45) = 462.8125F
                Structures.RadioData.FreqTable(46) = 462.8375F
                Structures.RadioData.FreqTable(47) = 462.8625F
                Structures.RadioData.FreqTable(48) = 462.8875F
                Structures.RadioData.FreqTable(49) = 462.9125F
                Structures.RadioData.FreqTable(50) = 464.4875F
                Structures.RadioData.FreqTable(51) = 464.5125F
                Structures.RadioData.FreqTable(52) = 464.5375F
                Structures.RadioData.FreqTable(53) = 464.5625F
                ' Slots 54 to 67 repeat the offsets of slots 29 to 42 plus 5, for example 466.0375
                ' − 461.0375 = 5.
                Structures.RadioData.FreqTable(54) = 466.0375F
                Structures.RadioData.FreqTable(55) = 466.0625F
                Structures.RadioData.FreqTable(56) = 466.0875F
                Structures.RadioData.FreqTable(57) = 466.1125F
                Structures.RadioData.FreqTable(58) = 466.1375F
                Structures.RadioData.FreqTable(59) = 466.1625F
                Structures.RadioData.FreqTable(60) = 466.1875F
                Structures.RadioData.FreqTable(61) = 466.2125F
                Structures.RadioData.FreqTable(62) = 466.2375F
                Structures.RadioData.FreqTable(63) = 466.2625F
                Structures.RadioData.FreqTable(64) = 466.2875F
                Structures.RadioData.FreqTable(65) = 466.3125F
                Structures.RadioData.FreqTable(66) = 466.3375F
                Structures.RadioData.FreqTable(67) = 466.3625F
                Structures.RadioData.FreqTable(68) = 467.7875F
                Structures.RadioData.FreqTable(69) = 467.8375F
                Structures.RadioData.FreqTable(70) = 467.8625F
                Structures.RadioData.FreqTable(71) = 467.8875F
                Structures.RadioData.FreqTable(72) = 467.9125F
                Structures.RadioData.FreqTable(73) = 469.4875F
                Structures.RadioData.FreqTable(74) = 469.5125F
                Structures.RadioData.FreqTable(75) = 469.5375F
                Structures.RadioData.FreqTable(76) = 469.5625F

                ' ExpandedModel adds 45 slots, 77 to 121, so N_Table_Freqs must be at least 121.
                ' Their bandwidth bytes stay 1.
                If ExpandedModel Then
                    Structures.RadioData.FreqTable(77) = 462.1875F
                    Structures.RadioData.FreqTable(78) = 462.4625F
                    Structures.RadioData.FreqTable(79) = 462.4875F
                    Structures.RadioData.FreqTable(80) = 462.5125F
                    Structures.RadioData.FreqTable(81) = 467.1875F
                    Structures.RadioData.FreqTable(82) = 467.4625F
                    Structures.RadioData.FreqTable(83) = 467.4875F
                    Structures.RadioData.FreqTable(84) = 467.5125F
                    ' The added values are grouped in runs but are not sorted as a whole; for
                    ' example slot 93 (452.5375) comes before slot 94 (452.4125).
                    Structures.RadioData.FreqTable(85) = 451.1875F
                    Structures.RadioData.FreqTable(86) = 451.2375F
                    Structures.RadioData.FreqTable(87) = 451.2875F
                    Structures.RadioData.FreqTable(88) = 451.3375F
                    Structures.RadioData.FreqTable(89) = 451.4375F
                    Structures.RadioData.FreqTable(90) = 451.5375F
                    Structures.RadioData.FreqTable(91) = 451.6375F
                    Structures.RadioData.FreqTable(92) = 452.3125F
                    Structures.RadioData.FreqTable(93) = 452.5375F
                    Structures.RadioData.FreqTable(94) = 452.4125F
                    Structures.RadioData.FreqTable(95) = 452.5125F
                    Structures.RadioData.FreqTable(96) = 452.7625F
                    Structures.RadioData.FreqTable(97) = 452.8625F
                    Structures.RadioData.FreqTable(98) = 456.1875F
                    Structures.RadioData.FreqTable(99) = 456.2375F
                    Structures.RadioData.FreqTable(100) = 456.2875F
                    Structures.RadioData.FreqTable(101) = 468.2125F
                    Structures.RadioData.FreqTable(102) = 468.2625F
                    Structures.RadioData.FreqTable(103) = 468.3125F
                    Structures.RadioData.FreqTable(104) = 468.3625F
                    Structures.RadioData.FreqTable(105) = 468.4125F
                    Structures.RadioData.FreqTable(106) = 468.4625F
                    Structures.RadioData.FreqTable(107) = 468.5125F
                    Structures.RadioData.FreqTable(108) = 468.5625F
                    Structures.RadioData.FreqTable(109) = 468.6125F
                    Structures.RadioData.FreqTable(110) = 468.6625F
                    Structures.RadioData.FreqTable(111) = 456.3375F
                    Structures.RadioData.FreqTable(112) = 456.4375F
                    Structures.RadioData.FreqTable(113) = 456.5375F
                    Structures.RadioData.FreqTable(114) = 456.6375F
                    Structures.RadioData.FreqTable(115) = 457.3125F
                    Structures.RadioData.FreqTable(116) = 457.4125F
                    Structures.RadioData.FreqTable(117) = 457.5125F
                    Structures.RadioData.FreqTable(118) = 457.7625F
                    Structures.RadioData.FreqTable(119) = 457.8625F
                    Structures.RadioData.FreqTable(120) = 461.3175F
                    Structures.RadioData.FreqTable(121) = 464.8375F
                End If         'Expanded
            End If
        End If

    End Sub

End Class
