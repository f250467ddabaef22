''' <summary>
''' Translates between a 1024-byte EEPROM image and the Structures.t_Radio record, and moves that
''' image to and from the device over USB. ListenForAllData fills the module-level inBuf eight bytes
''' per request, and InBuftoRadioData or InBuftoExpRadioData then decodes it into the record and
''' into module-level alignment state. For writing, RadioDataToOutbuf or ExpRadioDataToOutbuf first
''' copies inBuf into outBuf and then overlays the edited fields, so a read must come before any
''' write. ProgramRadio sends outBuf one byte at a time through SendChar2, checks each echoed byte,
''' and skips addresses that OKtoWriteHere refuses for the radio's memory map.
''' </summary>
Module Comm
    ''' <summary>
    ''' Decodes the standard-model layout of inbuf: four 13-byte channel blocks at bytes 0 to 51,
    ''' then fields at fixed offsets up to 499. Record fields go into RadioData, while alignment
    ''' bytes and the companding flag go into module-level variables. The result is True on every
    ''' return, including after the frequency-table handler runs. Runtime errors raised before that
    ''' handler is armed propagate to the caller.
    ''' </summary>
    Public Function InBuftoRadioData(ByRef RadioData As Structures.t_Radio, ByRef inbuf() As Byte) As Boolean
        Dim i, k As Integer
        InBuftoRadioData = True ' Return a value
        ' Read the bytes from the serial buffer into the radio record
        For i = 0 To 3
            ' Copy the channel configuration data
            For k = 0 To 3
                ' Channel i owns bytes i*13 to i*13+12. For i = 2 that is bytes 26 to 38, and its
                ' four configuration bytes are 26 to 29.
                RadioData.ChanStruct(i, k) = inbuf(i * 13 + k)
            Next k
            ' Get the activation phrase, the time between messages, and message repeat fields
            For k = 4 To 5
                ' The high nibble becomes RepeatPhrase and the low nibble TimeBetweenMsg, so a
                ' byte of &H53 gives 5 and 3. The second index is the byte offset k itself (4 or
                ' 5), so these arrays must accept those indices.
                RadioData.MessageRepeatData.RepeatPhrase(i, k) = Int((inbuf(i * 13 + k) And &HF0) / &H10)
                RadioData.MessageRepeatData.TimeBetweenMsg(i, k) = (inbuf(i * 13 + k) And &HF)
            Next k
            ' Get the Press-n-hold options.
            For k = 6 To 7
                ' Note that the hold off timer and press n hold restore options are now combined.
                ' This uses connection type for the press n hold restore.
                RadioData.MessageRepeatData.RepeatMsg(i, k) = (inbuf(i * 13 + k))
            Next k
            'adding hold off and latch options back in after combo box got taken out for 1324 builds
            For k = 8 To 9
                ' Bits 0 to 2 are the hold-off value (0 to 7), and bits 4, 5 and 6 become 0/1
                ' flags; bits 3 and 7 are dropped. For &H35 the result is Hold_Off 5, Hold_Off_FB
                ' 1, Latch_Opt_FB 1 and PressNHoldRes 0.
                RadioData.MessageRepeatData.Hold_Off(i, k) = inbuf(i * 13 + k) And &H7
                RadioData.MessageRepeatData.Hold_Off_FB(i, k) = IIf((inbuf(i * 13 + k) And &H10) <> 0, 1, 0)
                RadioData.MessageRepeatData.Latch_Opt_FB(i, k) = IIf((inbuf(i * 13 + k) And &H20) <> 0, 1, 0)
                RadioData.MessageRepeatData.PressNHoldRes(i, k) = IIf((inbuf(i * 13 + k) And &H40) <> 0, 1, 0)
            Next k
            ' Get the Analog set points and hysteresis value
            RadioData.HiAnaSetPt(i) = inbuf(i * 13 + 10)
            RadioData.LoAnaSetPt(i) = inbuf(i * 13 + 11)
            RadioData.Hysteresis(i) = inbuf(i * 13 + 12)
        Next i
        ' Byte 78 carries two fields: the low six bits are Inp_Msgs and the top two bits are the
        ' input count. For &H85, Inp_Msgs is 5 and the masked &H80 sets NumInp to 2, while a zero
        ' top pair leaves NumInp at 0. The writers rebuild the byte the same way.
        RadioData.UserPrefs.Inp_Msgs = inbuf(78) And &H3F
        RadioData.UserPrefs.Msg_Recorded = inbuf(79)
        Dim tmp As Byte
        tmp = inbuf(78) And &HC0
        RadioData.UserPrefs.NumInp = 0
        If tmp = &H40 Then RadioData.UserPrefs.NumInp = 1
        If tmp = &H80 Then RadioData.UserPrefs.NumInp = 2
        If tmp = &HC0 Then RadioData.UserPrefs.NumInp = 3

        'serial number and digitizer settings
        RadioData.ReadOnlys.SERIALN = ""
        RadioData.ReadOnlys.SERIALN_2 = ""
        RadioData.ReadOnlys.Board_SERIALN = ""
        ' Each of bytes 81 to 85 is rendered as two hex digits, giving a ten-character string.
        ' FCCID keeps its first five characters even when the serial is replaced below.
        For k = 81 To 85
            RadioData.ReadOnlys.SERIALN &= formattedHex(inbuf(k), 2)
        Next k
        RadioData.ReadOnlys.FCCID = Mid(RadioData.ReadOnlys.SERIALN, 1, 5)
        ' When the last five characters evaluate to 0 under Val (for example "00000", or text
        ' starting with a letter, where Val stops), the serial comes instead from bytes 480 to 489
        ' read as characters, and the board serial from 490 to 499. Zero bytes there are appended
        ' as Chr(0), unlike EECust below.
        If Val(Mid(RadioData.ReadOnlys.SERIALN, 6)) = 0 Then
            'second style serial number range
            RadioData.ReadOnlys.SERIALN = ""

            For k = 480 To 489
                RadioData.ReadOnlys.SERIALN_2 &= Chr(inbuf(k))
            Next k
            For k = 490 To 499
                RadioData.ReadOnlys.Board_SERIALN &= Chr(inbuf(k))
            Next k
        End If

        ' Multi-byte numbers are stored high byte first, so bytes &H12 and &H34 give &H1234 =
        ' 4660.
        RadioData.ReadOnlys.RADFRQL = inbuf(86) * 256 + inbuf(87)
        RadioData.ReadOnlys.RADFRQH = inbuf(88) * 256 + inbuf(89)
        RadioData.ReadOnlys.ALGNFREQ = inbuf(90) * 256 + inbuf(91)
        ' Bytes 92 to 94 are read as three characters. The writers put them back from FINGER
        ' padded with spaces.
        RadioData.Hidden.FINGER = Chr(inbuf(92)) & Chr(inbuf(93)) & Chr(inbuf(94))
        ' Bytes 95 and 96 hold the day count that the write routines compute from FrmtBasedate,
        ' high byte first.
        RadioData.Hidden.EEDLFW = inbuf(95) * 256 + inbuf(96)

        'RT500 specific
        RadioData.UserPrefs.EECust = ""
        ' Bytes 97 to 131 give up to 35 characters. Zero bytes are skipped rather than ending the
        ' string, so a zero between characters is dropped and the rest is still appended. The
        ' writers pad unused positions with zeros.
        For k = 97 To 131
            If inbuf(k) <> 0 Then RadioData.UserPrefs.EECust = RadioData.UserPrefs.EECust & Chr(inbuf(k))
        Next k
        RadioData.ReadOnlys.EEDOMYR = inbuf(132)
        RadioData.ReadOnlys.EEDOMWK = inbuf(133)

        ' Byte 134 is a flag byte, and each mask yields 0 or 1. Bits 3 and 4 are not read.
        RadioData.UserPrefs.SupressMsg = IIf((inbuf(134) And &H80) <> 0, 1, 0)
        RadioData.UserPrefs.PS_Time = IIf((inbuf(134) And &H40) <> 0, 1, 0)
        RadioData.UserPrefs.AppPwrBattMsg = IIf((inbuf(134) And &H20) <> 0, 1, 0)
        RadioData.UserPrefs.EnLocationMsg = IIf((inbuf(134) And &H4) <> 0, 1, 0)
        ' Both EPFAFB and PTTProgEn are taken from bit &H2, so after this read they always match.
        RadioData.UserPrefs.EPFAFB = IIf((inbuf(134) And &H2) <> 0, 1, 0)
        RadioData.UserPrefs.PTTProgEn = IIf((inbuf(134) And &H2) <> 0, 1, 0)
        RadioData.UserPrefs.LBFAFB = IIf((inbuf(134) And &H1) <> 0, 1, 0)

        RadioData.UserPrefs.DelBeforeBeep = inbuf(143)

        ' Byte 146 packs one more phrase/time pair into slot (4, 4), high nibble then low nibble,
        ' as in the channel blocks.
        RadioData.MessageRepeatData.RepeatPhrase(4, 4) = Int((inbuf(146) And &HF0) / &H10)
        RadioData.MessageRepeatData.TimeBetweenMsg(4, 4) = (inbuf(146) And &HF)

        ' The fifth channel's four configuration bytes sit apart from the 13-byte blocks, at bytes
        ' 150 to 153.
        RadioData.ChanStruct(4, 0) = inbuf(150)
        RadioData.ChanStruct(4, 1) = inbuf(151)
        RadioData.ChanStruct(4, 2) = inbuf(152)
        RadioData.ChanStruct(4, 3) = inbuf(153)
        RadioData.UserPrefs.Msg_Recorded2 = inbuf(154)
        RadioData.UserPrefs.Msg_Recorded3 = inbuf(155)
        RadioData.UserPrefs.Msg_Recorded4 = inbuf(156)
        ' EEFlag_0 and CompandingEN are module-level. Companding is enabled for every value except
        ' exactly 1: 0 and 2 both give True, and 1 gives False.
        EEFlag_0 = inbuf(159)
        CompandingEN = IIf(EEFlag_0 = 1, False, True)

        'Alignment data
        currAlignmentData.FREF1 = inbuf(160)
        ' Bytes 160 to 178 go into the module-level currAlignmentData, not into RadioData, so
        ' every read that reaches this point replaces them.
        currAlignmentData.WVDEV = inbuf(161)
        currAlignmentData.NVDEV = inbuf(162)
        currAlignmentData.NVQCDEV = inbuf(163)
        currAlignmentData.WQCDEV = inbuf(164)
        currAlignmentData.NQCDEV = inbuf(165)
        currAlignmentData.MODBAL = inbuf(166)
        currAlignmentData.PWRH = inbuf(167)
        currAlignmentData.PWRHSLP1 = inbuf(168)
        currAlignmentData.PWRHSLP2 = inbuf(169)
        currAlignmentData.PWRL = inbuf(170)
        currAlignmentData.PWRLSLP1 = inbuf(171)
        currAlignmentData.PWRLSLP2 = inbuf(172)
        currAlignmentData.MODSLP1 = inbuf(173)
        currAlignmentData.MODSLP2 = inbuf(174)
        currAlignmentData.BALSLP1 = inbuf(175)
        currAlignmentData.BALSLP2 = inbuf(176)
        currAlignmentData.WDTMFDEV = inbuf(177)
        currAlignmentData.NDTMFDEV = inbuf(178)

        ' DTMFCodes
        RadioData.DTMFCodeTable.DtmfDel = inbuf(224)
        ' Bytes 224 to 226 fill the three single-byte DTMF table fields.
        RadioData.DTMFCodeTable.DtmfOn = inbuf(225)
        RadioData.DTMFCodeTable.DtmfOff = inbuf(226)
        ' Five 20-byte DTMF entries start at byte 227. Each has a length at +0 followed by that
        ' many digits from +1; entries 0 to 3 also have a second length at +10, whose digits start
        ' at +11 and are stored from DTMFData(k, 11). For entry 1 with first length 3, bytes 248
        ' to 250 fill DTMFData(1, 1) to (1, 3). The second loop runs from 11 to length + 11
        ' inclusive, so a length of 2 stores indices 11, 12 and 13.
        For k = 0 To 4
            RadioData.DTMFCodeTable.DTMFLen(k, 0) = inbuf(227 + k * 20)
            For i = 1 To RadioData.DTMFCodeTable.DTMFLen(k, 0)
                RadioData.DTMFCodeTable.DTMFData(k, i) = inbuf(227 + k * 20 + i)
            Next
            If k < 4 Then     ' Only 4 calculated dtmf codes
                RadioData.DTMFCodeTable.DTMFLen(k, 1) = inbuf(227 + k * 20 + 10)
                For i = 11 To RadioData.DTMFCodeTable.DTMFLen(k, 1) + 11
                    RadioData.DTMFCodeTable.DTMFData(k, i) = inbuf(227 + k * 20 + i)
                Next
            End If
        Next
        '  IDCode
        RadioData.IDCodeTable.IDDelay = inbuf(327)
        RadioData.IDCodeTable.IDDuration = inbuf(328)
        ' Five 16-byte ID entries start at byte 329: a length at +0 with data from +1, and for
        ' entries 0 to 3 a second length at +8 whose bytes from +9 are stored one index lower,
        ' from IDCodeData(k, 8). For entry 0 with second length 2, bytes 338 to 340 fill indices 8
        ' to 10. The writers use the same shift.
        For k = 0 To 4
            RadioData.IDCodeTable.IDCodeLen(k, 0) = inbuf(329 + k * 16)
            For i = 1 To RadioData.IDCodeTable.IDCodeLen(k, 0)
                RadioData.IDCodeTable.IDCodeData(k, i) = inbuf(329 + k * 16 + i)
            Next
            If k < 4 Then
                RadioData.IDCodeTable.IDCodeLen(k, 1) = inbuf(329 + k * 16 + 8)
                For i = 9 To RadioData.IDCodeTable.IDCodeLen(k, 1) + 9
                    RadioData.IDCodeTable.IDCodeData(k, i - 1) = inbuf(329 + k * 16 + i)
                Next
            End If
        Next

        ' From here any runtime error jumps to Bad_IDCODE_Table. Each of the fifteen frequency
        ' entries below is a 16-bit count, high byte first, at bytes 410 + 2n, and the stored
        ' value is 12,000,000 divided by that count. Bytes &H17 and &H70 give 6000, so the entry
        ' becomes 2000; the writers apply the inverse.
        On Error GoTo Bad_IDCODE_Table
        ' IDCode Frequencies
        RadioData.IDCodeTable.IDCODE(0) = 1 / ((inbuf(410) * 256 + inbuf(411)) / 12000000)
        RadioData.IDCodeTable.IDCODE(1) = 1 / ((inbuf(412) * 256 + inbuf(413)) / 12000000)
        RadioData.IDCodeTable.IDCODE(2) = 1 / ((inbuf(414) * 256 + inbuf(415)) / 12000000)
        RadioData.IDCodeTable.IDCODE(3) = 1 / ((inbuf(416) * 256 + inbuf(417)) / 12000000)
        RadioData.IDCodeTable.IDCODE(4) = 1 / ((inbuf(418) * 256 + inbuf(419)) / 12000000)
        RadioData.IDCodeTable.IDCODE(5) = 1 / ((inbuf(420) * 256 + inbuf(421)) / 12000000)
        RadioData.IDCodeTable.IDCODE(6) = 1 / ((inbuf(422) * 256 + inbuf(423)) / 12000000)
        RadioData.IDCodeTable.IDCODE(7) = 1 / ((inbuf(424) * 256 + inbuf(425)) / 12000000)
        RadioData.IDCodeTable.IDCODE(8) = 1 / ((inbuf(426) * 256 + inbuf(427)) / 12000000)
        RadioData.IDCodeTable.IDCODE(9) = 1 / ((inbuf(428) * 256 + inbuf(429)) / 12000000)
        RadioData.IDCodeTable.IDCODE(10) = 1 / ((inbuf(430) * 256 + inbuf(431)) / 12000000)
        RadioData.IDCodeTable.IDCODE(11) = 1 / ((inbuf(432) * 256 + inbuf(433)) / 12000000)
        RadioData.IDCodeTable.IDCODE(12) = 1 / ((inbuf(434) * 256 + inbuf(435)) / 12000000)
        RadioData.IDCodeTable.IDCODE(13) = 1 / ((inbuf(436) * 256 + inbuf(437)) / 12000000)
        RadioData.IDCodeTable.IDCODE(14) = 1 / ((inbuf(438) * 256 + inbuf(439)) / 12000000)

        ' These fixed defaults are written into IDCodeTableDef only after all fifteen frequency
        ' entries have converted without error.
        RadioData.IDCodeTableDef.IDCODE(0) = 1981
        RadioData.IDCodeTableDef.IDCODE(1) = 1124
        RadioData.IDCodeTableDef.IDCODE(2) = 1197
        RadioData.IDCodeTableDef.IDCODE(3) = 1275
        RadioData.IDCodeTableDef.IDCODE(4) = 1358
        RadioData.IDCodeTableDef.IDCODE(5) = 1446
        RadioData.IDCodeTableDef.IDCODE(6) = 1540
        RadioData.IDCodeTableDef.IDCODE(7) = 1640
        RadioData.IDCodeTableDef.IDCODE(8) = 1747
        RadioData.IDCodeTableDef.IDCODE(9) = 1860
        RadioData.IDCodeTableDef.IDCODE(10) = 1055
        RadioData.IDCodeTableDef.IDCODE(11) = 930
        RadioData.IDCodeTableDef.IDCODE(12) = 2247
        RadioData.IDCodeTableDef.IDCODE(13) = 991
        RadioData.IDCodeTableDef.IDCODE(14) = 2110
        ' Leaving here keeps the normal path from running into the handler below.
        Exit Function
Bad_IDCODE_Table:
        ' The handler shows the message, calls frmMain.Init_ID_table and ends the function.
        ' IDCodeTableDef is left as it was, and the result remains True.
        MsgBox("Out of range value in ID Code Frequency Table. Default values will be used!", , "Bad Two Tone Table")
        frmMain.Init_ID_table()
    End Function

    ''' <summary>
    ''' Decodes the expanded-model layout, with the offsets of InBuftoRadioData apart from these
    ''' differences. Only one or two channel blocks are read, bytes 4 to 6 of each block are packed
    ''' differently, and byte 7 is not read. Bit &amp;H4 of byte 134 goes to EnEscalateChan, and
    ''' EPFAFB is not set. ExpRadioDataToOutbuf writes this layout back.
    ''' </summary>
    Public Function InBuftoExpRadioData(ByRef RadioData As Structures.t_Radio, ByRef inbuf() As Byte) As Boolean
        ' Read the bytes from the serial buffer into the radio record
        Dim i, k As Integer
        Dim tmp As Byte
        Dim channelCtr As Integer = 0
        InBuftoExpRadioData = True ' Return a value
        Dim addr As Integer = 0
        ' EscalatePlus selects channel blocks 0 and 1 (bytes 0 to 25); otherwise only block 0
        ' (bytes 0 to 12) is read. Record entries for the other channels keep their previous
        ' values.
        If EscalatePlus Then
            channelCtr = 1
        Else
            channelCtr = 0
        End If
        For i = 0 To channelCtr
            ' Copy the channel configuration data
            addr = i * 13
            For k = 0 To 3
                RadioData.ChanStruct(i, k) = inbuf(addr + k)
            Next k
            ' Get the activation phrase, the time between messages, and message repeat fields
            RadioData.MessageRepeatData.RepeatPhrase(i, 0) = Int((inbuf(addr + 4) And &HF0) / &H10)
            RadioData.MessageRepeatData.TimeBetweenMsg(i, 0) = (inbuf(addr + 4) And &HF)
            ' Byte +4 fills slot 0 as high and low nibble. Byte +5 contributes only its high
            ' nibble, to RepeatPhrase(i, 1), and its low nibble is ignored, so &H47 gives 4.
            RadioData.MessageRepeatData.RepeatPhrase(i, 1) = Int((inbuf(addr + 5) And &HF0) / &H10)
            'Get Escalate Messaging
            RadioData.MessageRepeatData.EscMsgOn(i) = Int((inbuf(addr + 6) And &HF0) / &H10)
            ' Byte +6 splits the same way: &H12 gives EscMsgOn 1 and RepeatMsg(i, 0) 2.
            RadioData.MessageRepeatData.RepeatMsg(i, 0) = (inbuf(addr + 6) And &HF)
            ' Get the Press-n-hold options.
            'adding hold off and latch options back in after combo box got taken out for 1324 builds
            For k = 8 To 9
                ' Same bit layout as the standard reader: bits 0 to 2 hold the hold-off value and
                ' bits 4 to 6 the three flags.
                RadioData.MessageRepeatData.Hold_Off(i, k) = inbuf(addr + k) And &H7
                RadioData.MessageRepeatData.Hold_Off_FB(i, k) = IIf((inbuf(addr + k) And &H10) <> 0, 1, 0)
                RadioData.MessageRepeatData.Latch_Opt_FB(i, k) = IIf((inbuf(addr + k) And &H20) <> 0, 1, 0)
                RadioData.MessageRepeatData.PressNHoldRes(i, k) = IIf((inbuf(addr + k) And &H40) <> 0, 1, 0)
            Next k

            ' Get the Analog set points and hysteresis value
            RadioData.HiAnaSetPt(i) = inbuf(addr + 10)
            RadioData.LoAnaSetPt(i) = inbuf(addr + 11)
            RadioData.Hysteresis(i) = inbuf(addr + 12)
        Next i

        ' Byte 78 and the serial block are decoded exactly as in InBuftoRadioData.
        RadioData.UserPrefs.Inp_Msgs = inbuf(78) And &H3F
        RadioData.UserPrefs.Msg_Recorded = inbuf(79)
        tmp = inbuf(78) And &HC0
        RadioData.UserPrefs.NumInp = 0
        If tmp = &H40 Then RadioData.UserPrefs.NumInp = 1
        If tmp = &H80 Then RadioData.UserPrefs.NumInp = 2
        If tmp = &HC0 Then RadioData.UserPrefs.NumInp = 3

        'serial number and digitizer settings
        RadioData.ReadOnlys.SERIALN = ""
        ' Board_SERIALN is cleared only inside the second-style branch below, so a first-style
        ' serial leaves whatever it held before.
        RadioData.ReadOnlys.SERIALN_2 = ""
        For k = 81 To 85
            RadioData.ReadOnlys.SERIALN &= formattedHex(inbuf(k), 2)
        Next k
        RadioData.ReadOnlys.FCCID = Mid(RadioData.ReadOnlys.SERIALN, 1, 5)
        If Val(Mid(RadioData.ReadOnlys.SERIALN, 6)) = 0 Then
            'second style serial number range
            RadioData.ReadOnlys.SERIALN = ""
            For k = 480 To 489
                RadioData.ReadOnlys.SERIALN_2 &= Chr(inbuf(k))
            Next k
            RadioData.ReadOnlys.Board_SERIALN = ""
            For k = 490 To 499
                RadioData.ReadOnlys.Board_SERIALN &= Chr(inbuf(k))
            Next k
        End If

        RadioData.ReadOnlys.RADFRQL = inbuf(86) * 256 + inbuf(87)
        RadioData.ReadOnlys.RADFRQH = inbuf(88) * 256 + inbuf(89)
        RadioData.ReadOnlys.ALGNFREQ = inbuf(90) * 256 + inbuf(91)
        RadioData.Hidden.FINGER = Chr(inbuf(92)) & Chr(inbuf(93)) & Chr(inbuf(94))
        RadioData.Hidden.EEDLFW = inbuf(95) * 256 + inbuf(96)

        'RT500 specific
        RadioData.UserPrefs.EECust = ""
        For k = 97 To 131
            If inbuf(k) <> 0 Then RadioData.UserPrefs.EECust = RadioData.UserPrefs.EECust & Chr(inbuf(k))
        Next k
        RadioData.ReadOnlys.EEDOMYR = inbuf(132)
        RadioData.ReadOnlys.EEDOMWK = inbuf(133)

        RadioData.UserPrefs.SupressMsg = IIf((inbuf(134) And &H80) <> 0, 1, 0)
        RadioData.UserPrefs.PS_Time = IIf((inbuf(134) And &H40) <> 0, 1, 0)
        RadioData.UserPrefs.AppPwrBattMsg = IIf((inbuf(134) And &H20) <> 0, 1, 0)
        ' Bit &H4 feeds EnEscalateChan here, and PTTProgEn alone takes bit &H2.
        RadioData.UserPrefs.EnEscalateChan = IIf((inbuf(134) And &H4) <> 0, 1, 0)
        RadioData.UserPrefs.PTTProgEn = IIf((inbuf(134) And &H2) <> 0, 1, 0)
        RadioData.UserPrefs.LBFAFB = IIf((inbuf(134) And &H1) <> 0, 1, 0)

        RadioData.UserPrefs.DelBeforeBeep = inbuf(143)

        RadioData.MessageRepeatData.RepeatPhrase(4, 4) = Int((inbuf(146) And &HF0) / &H10)
        RadioData.MessageRepeatData.TimeBetweenMsg(4, 4) = (inbuf(146) And &HF)

        RadioData.ChanStruct(4, 0) = inbuf(150)
        RadioData.ChanStruct(4, 1) = inbuf(151)
        RadioData.ChanStruct(4, 2) = inbuf(152)
        RadioData.ChanStruct(4, 3) = inbuf(153)

        RadioData.UserPrefs.Msg_Recorded2 = inbuf(154)
        RadioData.UserPrefs.Msg_Recorded3 = inbuf(155)
        RadioData.UserPrefs.Msg_Recorded4 = inbuf(156)
        ' The module-level EEFlag_0, CompandingEN and currAlignmentData are set the same way as in
        ' the standard reader.
        EEFlag_0 = inbuf(159)
        CompandingEN = IIf(EEFlag_0 = 1, False, True)

        'Alignment data
        currAlignmentData.FREF1 = inbuf(160)
        currAlignmentData.WVDEV = inbuf(161)
        currAlignmentData.NVDEV = inbuf(162)
        currAlignmentData.NVQCDEV = inbuf(163)
        currAlignmentData.WQCDEV = inbuf(164)
        currAlignmentData.NQCDEV = inbuf(165)
        currAlignmentData.MODBAL = inbuf(166)
        currAlignmentData.PWRH = inbuf(167)
        currAlignmentData.PWRHSLP1 = inbuf(168)
        currAlignmentData.PWRHSLP2 = inbuf(169)
        currAlignmentData.PWRL = inbuf(170)
        currAlignmentData.PWRLSLP1 = inbuf(171)
        currAlignmentData.PWRLSLP2 = inbuf(172)
        currAlignmentData.MODSLP1 = inbuf(173)
        currAlignmentData.MODSLP2 = inbuf(174)
        currAlignmentData.BALSLP1 = inbuf(175)
        currAlignmentData.BALSLP2 = inbuf(176)
        currAlignmentData.WDTMFDEV = inbuf(177)
        currAlignmentData.NDTMFDEV = inbuf(178)
        ' DTMFCodes
        RadioData.DTMFCodeTable.DtmfDel = inbuf(224)
        RadioData.DTMFCodeTable.DtmfOn = inbuf(225)
        RadioData.DTMFCodeTable.DtmfOff = inbuf(226)
        ' DTMF and ID entries use the same offsets and index shifts as InBuftoRadioData.
        For k = 0 To 4
            RadioData.DTMFCodeTable.DTMFLen(k, 0) = inbuf(227 + k * 20)
            For i = 1 To RadioData.DTMFCodeTable.DTMFLen(k, 0)
                RadioData.DTMFCodeTable.DTMFData(k, i) = inbuf(227 + k * 20 + i)
            Next
            If k < 4 Then     ' Only 4 calculated dtmf codes
                RadioData.DTMFCodeTable.DTMFLen(k, 1) = inbuf(227 + k * 20 + 10)
                For i = 11 To RadioData.DTMFCodeTable.DTMFLen(k, 1) + 11
                    RadioData.DTMFCodeTable.DTMFData(k, i) = inbuf(227 + k * 20 + i)
                Next
            End If
        Next
        '  IDCode
        RadioData.IDCodeTable.IDDelay = inbuf(327)
        RadioData.IDCodeTable.IDDuration = inbuf(328)
        For k = 0 To 4
            RadioData.IDCodeTable.IDCodeLen(k, 0) = inbuf(329 + k * 16)
            For i = 1 To RadioData.IDCodeTable.IDCodeLen(k, 0)
                RadioData.IDCodeTable.IDCodeData(k, i) = inbuf(329 + k * 16 + i)
            Next
            If k < 4 Then
                RadioData.IDCodeTable.IDCodeLen(k, 1) = inbuf(329 + k * 16 + 8)
                For i = 9 To RadioData.IDCodeTable.IDCodeLen(k, 1) + 9
                    RadioData.IDCodeTable.IDCodeData(k, i - 1) = inbuf(329 + k * 16 + i)
                Next
            End If
        Next

        ' Same handler behaviour as the standard reader: an error during conversion skips the
        ' defaults and shows the message, and the result stays True.
        On Error GoTo Bad_IDCODE_Table
        ' IDCode Frequencies
        RadioData.IDCodeTable.IDCODE(0) = 1 / ((inbuf(410) * 256 + inbuf(411)) / 12000000)
        RadioData.IDCodeTable.IDCODE(1) = 1 / ((inbuf(412) * 256 + inbuf(413)) / 12000000)
        RadioData.IDCodeTable.IDCODE(2) = 1 / ((inbuf(414) * 256 + inbuf(415)) / 12000000)
        RadioData.IDCodeTable.IDCODE(3) = 1 / ((inbuf(416) * 256 + inbuf(417)) / 12000000)
        RadioData.IDCodeTable.IDCODE(4) = 1 / ((inbuf(418) * 256 + inbuf(419)) / 12000000)
        RadioData.IDCodeTable.IDCODE(5) = 1 / ((inbuf(420) * 256 + inbuf(421)) / 12000000)
        RadioData.IDCodeTable.IDCODE(6) = 1 / ((inbuf(422) * 256 + inbuf(423)) / 12000000)
        RadioData.IDCodeTable.IDCODE(7) = 1 / ((inbuf(424) * 256 + inbuf(425)) / 12000000)
        RadioData.IDCodeTable.IDCODE(8) = 1 / ((inbuf(426) * 256 + inbuf(427)) / 12000000)
        RadioData.IDCodeTable.IDCODE(9) = 1 / ((inbuf(428) * 256 + inbuf(429)) / 12000000)
        RadioData.IDCodeTable.IDCODE(10) = 1 / ((inbuf(430) * 256 + inbuf(431)) / 12000000)
        RadioData.IDCodeTable.IDCODE(11) = 1 / ((inbuf(432) * 256 + inbuf(433)) / 12000000)
        RadioData.IDCodeTable.IDCODE(12) = 1 / ((inbuf(434) * 256 + inbuf(435)) / 12000000)
        RadioData.IDCodeTable.IDCODE(13) = 1 / ((inbuf(436) * 256 + inbuf(437)) / 12000000)
        RadioData.IDCodeTable.IDCODE(14) = 1 / ((inbuf(438) * 256 + inbuf(439)) / 12000000)
        RadioData.IDCodeTableDef.IDCODE(0) = 1981
        RadioData.IDCodeTableDef.IDCODE(1) = 1124
        RadioData.IDCodeTableDef.IDCODE(2) = 1197
        RadioData.IDCodeTableDef.IDCODE(3) = 1275
        RadioData.IDCodeTableDef.IDCODE(4) = 1358
        RadioData.IDCodeTableDef.IDCODE(5) = 1446
        RadioData.IDCodeTableDef.IDCODE(6) = 1540
        RadioData.IDCodeTableDef.IDCODE(7) = 1640
        RadioData.IDCodeTableDef.IDCODE(8) = 1747
        RadioData.IDCodeTableDef.IDCODE(9) = 1860
        RadioData.IDCodeTableDef.IDCODE(10) = 1055
        RadioData.IDCodeTableDef.IDCODE(11) = 930
        RadioData.IDCodeTableDef.IDCODE(12) = 2247
        RadioData.IDCodeTableDef.IDCODE(13) = 991
        RadioData.IDCodeTableDef.IDCODE(14) = 2110
        Exit Function
Bad_IDCODE_Table:
        MsgBox("Out of range value in ID Code Frequency Table. Default values will be used!", , "Bad Two Tone Table")
        frmMain.Init_ID_table()
    End Function

    ''' <summary>
    ''' Refreshes only alignment-related fields from alignbuf, which ListenForAlignData fills: the
    ''' three frequency words, EECust, DTMF bytes 224 to 226 and two alignment sets. The working set
    ''' at 160 to 178 goes to currAlignmentData. The set at 192 to 210, in the same field order 32
    ''' bytes later, goes to the module-level RestoreAlignmentData. Channel, serial and code tables
    ''' in RadioData are not touched, and the result is True on every path.
    ''' </summary>
    Public Function AlignbuftoAlignData(ByRef RadioData As Structures.t_Radio, ByRef alignbuf() As Byte) As Boolean
        ' Read the bytes from the serial buffer into the radio record
        Dim k As Integer
        AlignbuftoAlignData = True ' Return a value

        'serial number and digitizer settings
        RadioData.ReadOnlys.RADFRQL = alignbuf(86) * 256 + alignbuf(87)
        ' These are 16-bit words, high byte first, at the same offsets as in the full reads.
        RadioData.ReadOnlys.RADFRQH = alignbuf(88) * 256 + alignbuf(89)
        RadioData.ReadOnlys.ALGNFREQ = alignbuf(90) * 256 + alignbuf(91)

        'RT500 specific
        RadioData.UserPrefs.EECust = ""
        ' Same zero-skipping read of bytes 97 to 131 as in the full reads.
        For k = 97 To 131
            If alignbuf(k) <> 0 Then RadioData.UserPrefs.EECust = RadioData.UserPrefs.EECust & Chr(alignbuf(k))
        Next k

        'Alignment data
        currAlignmentData.FREF1 = alignbuf(160)
        currAlignmentData.WVDEV = alignbuf(161)
        currAlignmentData.NVDEV = alignbuf(162)
        currAlignmentData.NVQCDEV = alignbuf(163)
        currAlignmentData.WQCDEV = alignbuf(164)
        currAlignmentData.NQCDEV = alignbuf(165)
        currAlignmentData.MODBAL = alignbuf(166)
        currAlignmentData.PWRH = alignbuf(167)
        currAlignmentData.PWRHSLP1 = alignbuf(168)
        currAlignmentData.PWRHSLP2 = alignbuf(169)
        currAlignmentData.PWRL = alignbuf(170)
        currAlignmentData.PWRLSLP1 = alignbuf(171)
        currAlignmentData.PWRLSLP2 = alignbuf(172)
        currAlignmentData.MODSLP1 = alignbuf(173)
        currAlignmentData.MODSLP2 = alignbuf(174)
        currAlignmentData.BALSLP1 = alignbuf(175)
        currAlignmentData.BALSLP2 = alignbuf(176)
        currAlignmentData.WDTMFDEV = alignbuf(177)
        currAlignmentData.NDTMFDEV = alignbuf(178)
        'Restore Alignment data
        RestoreAlignmentData.FREF1 = alignbuf(192)
        ' Each restore field sits 32 bytes after its working counterpart: FREF1 at 192 pairs with
        ' 160, and NDTMFDEV at 210 pairs with 178.
        RestoreAlignmentData.WVDEV = alignbuf(193)
        RestoreAlignmentData.NVDEV = alignbuf(194)
        RestoreAlignmentData.NVQCDEV = alignbuf(195)
        RestoreAlignmentData.WQCDEV = alignbuf(196)
        RestoreAlignmentData.NQCDEV = alignbuf(197)
        RestoreAlignmentData.MODBAL = alignbuf(198)
        RestoreAlignmentData.PWRH = alignbuf(199)
        RestoreAlignmentData.PWRHSLP1 = alignbuf(200)
        RestoreAlignmentData.PWRHSLP2 = alignbuf(201)
        RestoreAlignmentData.PWRL = alignbuf(202)
        RestoreAlignmentData.PWRLSLP1 = alignbuf(203)
        RestoreAlignmentData.PWRLSLP2 = alignbuf(204)
        RestoreAlignmentData.MODSLP1 = alignbuf(205)
        RestoreAlignmentData.MODSLP2 = alignbuf(206)
        RestoreAlignmentData.BALSLP1 = alignbuf(207)
        RestoreAlignmentData.BALSLP2 = alignbuf(208)
        RestoreAlignmentData.WDTMFDEV = alignbuf(209)
        RestoreAlignmentData.NDTMFDEV = alignbuf(210)
        ' DTMFCodes
        RadioData.DTMFCodeTable.DtmfDel = alignbuf(224)
        RadioData.DTMFCodeTable.DtmfOn = alignbuf(225)
        RadioData.DTMFCodeTable.DtmfOff = alignbuf(226)

        Return True
    End Function

    ''' <summary>
    ''' Returns whole days from 31 December 2010 to today. For example, 1 January 2011 gives 1. The
    ''' patterns "M/d/yyyy" and "d/MM/yyyy" parse BaseDate from text; any other takes the literal.
    ''' </summary>
    Public Function GetDate() As Long
        Dim BaseDate As Date
        Dim month_chars, day_chars, year_chars As Short
        Dim month_pos, day_pos, year_pos As Short

        Dim TodaysDate As Date
        Dim sys_shortdate As String
        Dim pos As Integer

        month_chars = 0 : day_chars = 0 : year_chars = 0
        month_pos = 0 : day_pos = 0 : year_pos = 0
        ' The current thread's culture pattern decides how BaseDate is assigned below.
        sys_shortdate = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
        For pos = 1 To Len(sys_shortdate)       ' format string may contain m or M for month, d or D for day, and y or Y for year
            If UCase(Mid(sys_shortdate, pos, 1)) = "M" Then
                If month_chars = 0 Then    ' record position and advance count of month descriptors character
                    month_pos = pos
                End If
                month_chars = month_chars + 1
            ElseIf UCase(Mid(sys_shortdate, pos, 1)) = "D" Then
                If day_chars = 0 Then   'record position and advance count ofaday descriptor characters
                    day_pos = pos
                End If
                day_chars = day_chars + 1
            ElseIf UCase(Mid(sys_shortdate, pos, 1)) = "Y" Then
                If year_chars = 0 Then    ' record position and advance count of year dexcriptor characters
                    year_pos = pos
                End If
                year_chars = year_chars + 1
            End If
        Next pos
        ' For the two listed patterns, BaseDate is assigned from text, which is converted to Date
        ' under the current culture, whose field order matches that text. Any other pattern uses
        ' the # # literal, which VB always reads month first. All three branches therefore name
        ' the same day.
        If sys_shortdate = "M/d/yyyy" Then
            BaseDate = "12/31/2010"
        ElseIf sys_shortdate = "d/MM/yyyy" Then
            BaseDate = "31/12/2010"
        Else
            BaseDate = #12/31/2010#
        End If


        'compute related dates
        TodaysDate = Date.Today
        ' take difference between ordinals to get number of days between the dates
        GetDate = TodaysDate.ToOADate() - BaseDate.ToOADate()
        ' ToOADate counts days and both values fall at midnight, so the difference is whole: day
        ' numbers 5057 and 5000 give 57.
        Return GetDate

    End Function

    ''' <summary>
    ''' Builds the standard-model EEPROM image in outBuf and copies it into DestRadio. It starts
    ''' from the bytes last read into inBuf, so any byte not encoded below keeps the radio's current
    ''' value. It then writes fields at the offsets InBuftoRadioData reads, and finally records
    ''' RadioType, ModelName and fwrev on DestRadio. Exceptions from byte conversions propagate;
    ''' only the day-count step is guarded. The result is True whenever the function returns.
    ''' </summary>
    Public Function RadioDataToOutbuf(ByVal RadioData As Structures.t_Radio, ByVal RadioType As Byte, ByVal ModelName As String, ByVal fwrev As Single, ByVal MemMapId As Integer) As Boolean
        ' Program the microprocessor control data to outbuf
        Dim i, k As Integer
        ' inBuf must already hold a full image from ListenForAllData, and both buffers need at
        ' least 1024 entries.
        For i = 0 To 1023
            outBuf(i) = inBuf(i)
        Next
        ' Copy the channel configuration data
        For i = 0 To 3
            For k = 0 To 3
                outBuf(i * 13 + k) = RadioData.ChanStruct(i, k)
            Next k
            ' Get the activation phrase, the time between messages, and message repeat fields
            For k = 4 To 5
                ' Packs the two nibbles back, so RepeatPhrase 5 and TimeBetweenMsg 3 give &H53 =
                ' 83. Both should stay within 0 to 15: a larger time spills into the phrase
                ' nibble, and a total above 255 makes the Byte conversion throw OverflowException.
                outBuf(i * 13 + k) = CType((RadioData.MessageRepeatData.RepeatPhrase(i, k) * &H10) + RadioData.MessageRepeatData.TimeBetweenMsg(i, k), Byte)

            Next k
            ' Set the Press-n-hold options.
            ' The hold off timer and press n hold restore options are now combined.
            ' This uses connection type for the press n hold restore.
            For k = 6 To 7
                ' Bytes 6 and 7 are copied whole from RepeatMsg, matching the reader.
                outBuf(i * 13 + k) = RadioData.MessageRepeatData.RepeatMsg(i, k)
            Next k

            'Modify hold off and latch option back in after combo box was taken out for 1324
            For k = 8 To 9
                ' Inverse of the reader: Hold_Off sets bits 0 to 2, and each nonzero flag ORs in
                ' &H10, &H20 or &H40. Hold_Off 5 with Latch_Opt_FB 1 gives &H25. Hold_Off must
                ' stay within 0 to 7, or it overlaps the flag bits.
                outBuf(i * 13 + k) = RadioData.MessageRepeatData.Hold_Off(i, k)
                If RadioData.MessageRepeatData.Hold_Off_FB(i, k) Then outBuf(i * 13 + k) = outBuf(i * 13 + k) Or &H10
                If RadioData.MessageRepeatData.Latch_Opt_FB(i, k) Then outBuf(i * 13 + k) = outBuf(i * 13 + k) Or &H20
                If RadioData.MessageRepeatData.PressNHoldRes(i, k) Then outBuf(i * 13 + k) = outBuf(i * 13 + k) Or &H40
            Next k

            ' Set the analog set points and the hysteresis value
            outBuf(i * 13 + 10) = RadioData.HiAnaSetPt(i)
            outBuf(i * 13 + 11) = RadioData.LoAnaSetPt(i)
            outBuf(i * 13 + 12) = RadioData.Hysteresis(i)
        Next i

        ' NumInp values 1 to 3 become the top two bits; any other value leaves them 0.
        outBuf(78) = 0 'Set number of inputs
        If RadioData.UserPrefs.NumInp = 1 Then outBuf(78) = &H40
        If RadioData.UserPrefs.NumInp = 2 Then outBuf(78) = &H80
        If RadioData.UserPrefs.NumInp = 3 Then outBuf(78) = &HC0
        ' Inp_Msgs holds only the low six bits, so adding it leaves the input-count bits as set.
        outBuf(78) = outBuf(78) + RadioData.UserPrefs.Inp_Msgs
        outBuf(79) = RadioData.UserPrefs.Msg_Recorded

        'Digitizer Setting = 0
        outBuf(92) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 1, 1))
        outBuf(93) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 2, 1))
        outBuf(94) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 3, 1))

        ' The day count since the FrmtBasedate text is split, high byte first, into bytes 95 and
        ' 96: 300 days gives 1 and 44. If parsing or conversion throws, the empty Catch leaves
        ' both bytes as copied from inBuf.
        Dim delta_days As Long, BaseDate, Today As Date
        Try
            BaseDate = CDate(FrmtBasedate())
            Today = Date.Today
            delta_days = Today.ToOADate() - BaseDate.ToOADate()
            outBuf(95) = Fix(delta_days / 256) And &HFF
            outBuf(96) = delta_days And &HFF
        Catch ex As Exception

        End Try

        ' EECust fills bytes 97 to 131. Characters past the 35th are dropped, and unused positions
        ' become 0, which the reader skips.
        For i = 1 To 35
            If i <= Len(RadioData.UserPrefs.EECust) Then outBuf(96 + i) = Asc(Mid(RadioData.UserPrefs.EECust, i, 1)) Else outBuf(96 + i) = 0
        Next

        ' The flag byte is rebuilt from zero, so bits 3 and 4 are always written as 0. Bit &H2
        ' comes from EPFAFB here, and PTTProgEn is not consulted.
        outBuf(134) = 0
        If RadioData.UserPrefs.SupressMsg Then outBuf(134) = outBuf(134) Or &H80
        If RadioData.UserPrefs.PS_Time Then outBuf(134) = outBuf(134) Or &H40

        If RadioData.UserPrefs.AppPwrBattMsg Then outBuf(134) = outBuf(134) Or &H20
        If RadioData.UserPrefs.EnLocationMsg Then outBuf(134) = outBuf(134) Or &H4
        If RadioData.UserPrefs.EPFAFB Then outBuf(134) = outBuf(134) Or &H2
        If RadioData.UserPrefs.LBFAFB Then outBuf(134) = outBuf(134) Or &H1

        outBuf(143) = RadioData.UserPrefs.DelBeforeBeep

        ' Byte 146 uses the same nibble packing as the channel blocks.
        outBuf(146) = (RadioData.MessageRepeatData.RepeatPhrase(4, 4) * &H10) + RadioData.MessageRepeatData.TimeBetweenMsg(4, 4)

        ' The fifth channel's configuration goes back to bytes 150 to 153.
        outBuf(150) = RadioData.ChanStruct(4, 0)
        outBuf(151) = RadioData.ChanStruct(4, 1)
        outBuf(152) = RadioData.ChanStruct(4, 2)
        outBuf(153) = RadioData.ChanStruct(4, 3)

        outBuf(154) = RadioData.UserPrefs.Msg_Recorded2
        outBuf(155) = RadioData.UserPrefs.Msg_Recorded3
        outBuf(156) = RadioData.UserPrefs.Msg_Recorded4

        ' DTMFCodes
        For k = 0 To 4
            ' Writes the DTMF entries at the reader's offsets. The second part's digits,
            ' DTMFData(k, 11) to (k, 10 + length), go to bytes 238 + 20k onward; for entry 0 with
            ' length 3, indices 11 to 13 land at 238 to 240. Bytes past each length are not
            ' cleared and keep the values copied from inBuf.
            outBuf(227 + k * 20) = RadioData.DTMFCodeTable.DTMFLen(k, 0)
            For i = 1 To RadioData.DTMFCodeTable.DTMFLen(k, 0)
                outBuf(227 + k * 20 + i) = RadioData.DTMFCodeTable.DTMFData(k, i)
            Next
            If k < 4 Then     ' Only 4 calculated dtmf codes
                outBuf(227 + k * 20 + 10) = RadioData.DTMFCodeTable.DTMFLen(k, 1)
                For i = 1 To RadioData.DTMFCodeTable.DTMFLen(k, 1)
                    outBuf(237 + k * 20 + i) = RadioData.DTMFCodeTable.DTMFData(k, i + 10)
                Next
            End If
        Next
        '  IDCode
        outBuf(327) = RadioData.IDCodeTable.IDDelay
        outBuf(328) = RadioData.IDCodeTable.IDDuration
        For k = 0 To 4
            ' ID entries work the same way: second-part data from IDCodeData(k, 8) goes to bytes
            ' 338 + 16k onward, matching the reader's one-index shift.
            outBuf(329 + k * 16) = RadioData.IDCodeTable.IDCodeLen(k, 0)
            For i = 1 To RadioData.IDCodeTable.IDCodeLen(k, 0)
                outBuf(329 + k * 16 + i) = RadioData.IDCodeTable.IDCodeData(k, i)
            Next
            If k < 4 Then
                outBuf(329 + k * 16 + 8) = RadioData.IDCodeTable.IDCodeLen(k, 1)
                For i = 1 To RadioData.IDCodeTable.IDCodeLen(k, 1)
                    outBuf(337 + k * 16 + i) = RadioData.IDCodeTable.IDCodeData(k, i + 7)
                Next
            End If
        Next

        ' IDCode Frequencies
        Dim j As Long
        ' k is reused as the base address 410. Each frequency becomes the count 12,000,000 /
        ' IDCODE(i), rounded by CInt and stored high byte first, so 2000 gives 6000, written as 23
        ' and 112. A count above 65535, which any frequency below about 183.1 gives, makes CByte
        ' throw OverflowException out of this function.
        k = 410
        For i = 0 To 14                                         'Default is 0 to 14
            j = CInt(CSng(1.2E+07F / RadioData.IDCodeTable.IDCODE(i)))
            outBuf(k + i * 2 + 0) = CByte(j \ 256)
            outBuf(k + 1 + i * 2) = CByte(j Mod 256)
        Next
        ' DestRadio receives a copy of all 1024 bytes. BufLen is set to 1023, the highest index
        ' copied.
        For i = 0 To 1023
            DestRadio.Buf(i) = outBuf(i)
        Next
        DestRadio.RadioType = RadioType
        DestRadio.ModelName = ModelName
        DestRadio.fwrev = fwrev
        DestRadio.BufLen = 1023
        RadioDataToOutbuf = True
    End Function

    ''' <summary>
    ''' Builds the expanded-model image, the counterpart of InBuftoExpRadioData. Like
    ''' RadioDataToOutbuf, it starts from inBuf and copies the result into DestRadio. It writes only
    ''' one or two channel blocks, packs bytes 4 to 6 differently and leaves byte 7 of each block as
    ''' read. Byte 134 takes bit &amp;H4 from EnEscalateChan and bit &amp;H2 from PTTProgEn, and
    ''' byte 146 is not touched. The result is True whenever the function returns.
    ''' </summary>
    Public Function ExpRadioDataToOutbuf(ByVal RadioData As Structures.t_Radio, ByVal RadioType As Byte, ByVal ModelName As String, ByVal fwrev As Single, ByVal MemMapId As Integer) As Boolean
        ' Program the microprocessor control data to outbuf
        Dim channelCtr As Integer = 0
        Dim i, k As Integer
        For i = 0 To 1023
            outBuf(i) = inBuf(i)
        Next
        ' As in the reader, EscalatePlus decides whether block 1 (bytes 13 to 25) is rebuilt or
        ' left as read.
        If EscalatePlus Then
            channelCtr = 1
        Else
            channelCtr = 0
        End If
        ' Copy the channel configuration data
        Dim addr As Integer = 0
        For i = 0 To channelCtr
            addr = i * 13
            For k = 0 To 3
                outBuf(addr + k) = RadioData.ChanStruct(i, k)
            Next k
            ' Get the activation phrase, the time between messages, and message repeat fields
            outBuf(addr + 4) = (RadioData.MessageRepeatData.RepeatPhrase(i, 0) * &H10) + RadioData.MessageRepeatData.TimeBetweenMsg(i, 0)
            ' Byte +5 carries only RepeatPhrase(i, 1) in its high nibble, so phrase 3 writes &H30
            ' and the low nibble is cleared. Byte +6 then packs EscMsgOn high and RepeatMsg(i, 0)
            ' low, so 1 and 2 give &H12.
            outBuf(addr + 5) = (RadioData.MessageRepeatData.RepeatPhrase(i, 1) * &H10)
            ' Set the Press-n-hold options.
            'adding hold off and latch options back in after combo box got taken out for 1324 builds
            outBuf(addr + 6) = (RadioData.MessageRepeatData.EscMsgOn(i) * &H10) + RadioData.MessageRepeatData.RepeatMsg(i, 0)

            For k = 8 To 9
                ' Same hold-off and flag packing as the standard writer.
                outBuf(addr + k) = RadioData.MessageRepeatData.Hold_Off(i, k)
                If RadioData.MessageRepeatData.Hold_Off_FB(i, k) Then outBuf(addr + k) = outBuf(addr + k) Or &H10
                If RadioData.MessageRepeatData.Latch_Opt_FB(i, k) Then outBuf(addr + k) = outBuf(addr + k) Or &H20
                If RadioData.MessageRepeatData.PressNHoldRes(i, k) Then outBuf(addr + k) = outBuf(addr + k) Or &H40
            Next k
            ' Set the analog set points and the hysteresis value
            outBuf(addr + 10) = RadioData.HiAnaSetPt(i)
            outBuf(addr + 11) = RadioData.LoAnaSetPt(i)
            outBuf(addr + 12) = RadioData.Hysteresis(i)
        Next i

        ' Byte 78, FINGER, the day count and EECust follow the standard writer exactly.
        outBuf(78) = 0 'Set number of inputs
        If RadioData.UserPrefs.NumInp = 1 Then outBuf(78) = &H40
        If RadioData.UserPrefs.NumInp = 2 Then outBuf(78) = &H80
        If RadioData.UserPrefs.NumInp = 3 Then outBuf(78) = &HC0
        outBuf(78) = outBuf(78) + RadioData.UserPrefs.Inp_Msgs
        outBuf(79) = RadioData.UserPrefs.Msg_Recorded

        'Digitizer Setting = 0
        outBuf(92) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 1, 1))
        outBuf(93) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 2, 1))
        outBuf(94) = Asc(Mid(RadioData.Hidden.FINGER & "   ", 3, 1))

        Dim delta_days As Long, BaseDate, Today As Date
        Try
            BaseDate = CDate(FrmtBasedate())
            Today = Date.Today
            delta_days = Today.ToOADate() - BaseDate.ToOADate()
            outBuf(95) = Fix(delta_days / 256) And 255
            outBuf(96) = delta_days And 255
        Catch ex As Exception

        End Try

        For i = 1 To 35
            If i <= Len(RadioData.UserPrefs.EECust) Then outBuf(96 + i) = Asc(Mid(RadioData.UserPrefs.EECust, i, 1)) Else outBuf(96 + i) = 0
        Next

        ' Bits &H80, &H40, &H20 and &H1 are set as in the standard writer. Bit &H4 comes from
        ' EnEscalateChan and bit &H2 from PTTProgEn.
        outBuf(134) = 0
        If RadioData.UserPrefs.SupressMsg Then outBuf(134) = outBuf(134) Or &H80
        If RadioData.UserPrefs.PS_Time Then outBuf(134) = outBuf(134) Or &H40

        If RadioData.UserPrefs.AppPwrBattMsg Then outBuf(134) = outBuf(134) Or &H20
        If RadioData.UserPrefs.EnEscalateChan Then outBuf(134) = outBuf(134) Or &H4
        If RadioData.UserPrefs.PTTProgEn Then outBuf(134) = outBuf(134) Or &H2
        If RadioData.UserPrefs.LBFAFB Then outBuf(134) = outBuf(134) Or &H1

        outBuf(143) = RadioData.UserPrefs.DelBeforeBeep

        ' Byte 146 is not rebuilt in this layout and keeps its value from inBuf.
        outBuf(150) = RadioData.ChanStruct(4, 0)
        outBuf(151) = RadioData.ChanStruct(4, 1)
        outBuf(152) = RadioData.ChanStruct(4, 2)
        outBuf(153) = RadioData.ChanStruct(4, 3)

        outBuf(154) = RadioData.UserPrefs.Msg_Recorded2
        outBuf(155) = RadioData.UserPrefs.Msg_Recorded3
        outBuf(156) = RadioData.UserPrefs.Msg_Recorded4

        ' DTMFCodes
        For k = 0 To 4
            ' DTMF and ID entries use the same offsets and index shifts as the standard writer.
            outBuf(227 + k * 20) = RadioData.DTMFCodeTable.DTMFLen(k, 0)
            For i = 1 To RadioData.DTMFCodeTable.DTMFLen(k, 0)
                outBuf(227 + k * 20 + i) = RadioData.DTMFCodeTable.DTMFData(k, i)
            Next
            If k < 4 Then     ' Only 4 calculated dtmf codes
                outBuf(227 + k * 20 + 10) = RadioData.DTMFCodeTable.DTMFLen(k, 1)
                For i = 1 To RadioData.DTMFCodeTable.DTMFLen(k, 1)
                    outBuf(237 + k * 20 + i) = RadioData.DTMFCodeTable.DTMFData(k, i + 10)
                Next
            End If
        Next
        '  IDCode
        outBuf(327) = RadioData.IDCodeTable.IDDelay
        outBuf(328) = RadioData.IDCodeTable.IDDuration
        For k = 0 To 4
            outBuf(329 + k * 16) = RadioData.IDCodeTable.IDCodeLen(k, 0)
            For i = 1 To RadioData.IDCodeTable.IDCodeLen(k, 0)
                outBuf(329 + k * 16 + i) = RadioData.IDCodeTable.IDCodeData(k, i)
            Next
            If k < 4 Then
                outBuf(329 + k * 16 + 8) = RadioData.IDCodeTable.IDCodeLen(k, 1)
                For i = 1 To RadioData.IDCodeTable.IDCodeLen(k, 1)
                    outBuf(337 + k * 16 + i) = RadioData.IDCodeTable.IDCodeData(k, i + 7)
                Next
            End If
        Next

        ' IDCode Frequencies
        Dim j As Long, outByteIdx As Integer
        outByteIdx = 410
        For i = 0 To 14                                         'Default is 0 to 14
            ' Same frequency-to-count conversion as the standard writer, with the same
            ' OverflowException limit.
            j = CInt(CSng(1.2E+07F / RadioData.IDCodeTable.IDCODE(i)))
            outBuf(outByteIdx + i * 2 + 0) = CByte(j \ 256)
            outBuf(outByteIdx + 1 + i * 2) = CByte(j Mod 256)
        Next


        ' DestRadio gets the full 1024-byte copy, and BufLen is again the highest index, 1023.
        For i = 0 To 1023
            DestRadio.Buf(i) = outBuf(i)
        Next
        DestRadio.RadioType = RadioType
        DestRadio.ModelName = ModelName
        DestRadio.fwrev = fwrev
        DestRadio.BufLen = 1023

        Return True
    End Function

    ''' <summary>
    ''' Reads the device EEPROM into inBuf, eight bytes per request. Each request keeps "G" in
    ''' usboutBuf(0) and puts one hex digit value per byte into usboutBuf(1) to (4): the text "01A8"
    ''' gives 0, 1, 10, 8. After frmMain.DoUSBWrite and DoUSBRead, the first eight bytes of usbinBuf
    ''' are stored. Progress is the request number, so ProgressBar1's range must reach
    ''' CInt(EepromBytes / 8). The result is always True.
    ''' </summary>
    Public Function ListenForAllData() As Boolean
        Dim k, rxQty As Integer
        Dim s As String
        usboutBuf(0) = Asc("G") 'send a request for the eeprom
        address = 0
        EEString = ""

        For rxQty = 1 To CInt(EepromBytes / 8)
            s = formattedHexInt(address, 4)
            For k = 1 To 4
                usboutBuf(k) = Convert.ToInt32(Mid(s, k, 1), 16)
            Next k
            frmMain.DoUSBWrite()
            frmMain.DoUSBRead()
            For k = 0 To 7
                ' The address check keeps a final partial block from writing past EepromBytes.
                ' With EepromBytes 1024 there are 128 requests, covering bytes 0 to 1023.
                If address + k >= EepromBytes Then Exit For
                inBuf(address + k) = usbinBuf(k) 'add one line to process next 8 bytes
            Next
            frmMain.ProgressBar1.Value = rxQty : frmMain.ProgressBar1.Refresh()
            ' address is module-level and advances by 8 per request.
            address = address + 8
        Next rxQty
        Return True
    End Function

    ''' <summary>
    ''' Same request loop as ListenForAllData, but the bytes go to AlignBuf, the buffer
    ''' AlignbuftoAlignData reads, and inBuf is left untouched.
    ''' </summary>
    Public Function ListenForAlignData() As Boolean
        Dim k, rxQty As Integer
        Dim s As String
        usboutBuf(0) = Asc("G") 'send a request for the eeprom
        address = 0
        EEString = ""

        For rxQty = 1 To CInt(EepromBytes / 8)
            s = formattedHexInt(address, 4)
            For k = 1 To 4
                usboutBuf(k) = Convert.ToInt32(Mid(s, k, 1), 16)
            Next k
            frmMain.DoUSBWrite()
            frmMain.DoUSBRead()
            For k = 0 To 7
                If address + k >= EepromBytes Then Exit For
                AlignBuf(address + k) = usbinBuf(k) 'add one line to process next 8 bytes
            Next
            frmMain.ProgressBar1.Value = rxQty : frmMain.ProgressBar1.Refresh()
            address = address + 8
        Next rxQty
        Return True
    End Function

    ''' <summary>
    ''' Calls frmMain.Read_FWVer and Read_Model, then fills the ByRef outputs. RType comes from the
    ''' first two characters of the module-level fwrev, so a value whose text begins "12" gives 12.
    ''' A RadioList match through SearchBy_Radio_Info supplies the memory-map id and the
    ''' right-trimmed name. Otherwise Name is "Unrecognized" and mem_map_id stays 0, which makes
    ''' OKtoWriteHere refuse every address. The result is True on every return.
    ''' </summary>
    Public Function ListenForModel(ByRef RType As Byte, ByRef Name As String, ByRef Rev As Single, ByRef mem_map_id As Integer) As Boolean
        ListenForModel = False
        mem_map_id = 0 'setting this to default value
        frmMain.Read_FWVer()
        frmMain.Read_Model()
        RType = CByte(Left(fwrev, 2))
        Rev = fwrev

        If SearchBy_Radio_Info(fwrev, RType, Model) Then
            mem_map_id = RadioList(SearchResult).MemMapId
            Name = RTrim(RadioList(SearchResult).Name)
        Else
            Name = "Unrecognized"
        End If


        Return True
    End Function

    ''' <summary>
    ''' Decides whether ProgramRadio may send the byte at addr, using the memory-map id alone. Only
    ''' map 50 permits writes, and any other id, including the default 0, refuses every address. For
    ''' map 50 the writable bytes are 0 to 51, 78, 79, 92 to 131, 134 to 159, 224 to 316 and 327 to
    ''' 439. With no As clause, the result comes back as an Object holding a Boolean.
    ''' </summary>
    Private Function OKtoWriteHere(ByVal addr As Integer, ByVal RType As Byte, ByVal Name As String, ByVal Rev As Single, ByVal mem_map_id As Integer)
        'Function to determine if this is a byte we will write.... Based on BasicInit code.
        OKtoWriteHere = True

        Select Case mem_map_id

            Case 50
                'SRM model
                Select Case addr
                    Case 52 To 77, 80 To 91
                        OKtoWriteHere = False
                    Case 132, 133, 160 To 223, 317 To 326, 440 To 1023
                        OKtoWriteHere = False
                End Select


            Case Else
                OKtoWriteHere = False

        End Select

    End Function

    ''' <summary>
    ''' Encodes crd into outBuf with the expanded or standard writer, chosen by ExpandedModel and
    ''' passed the module-level RadioType, ModelName, fwrev and MemMapId. The permission checks use
    ''' the RType, Name, Rev and mem_map_id parameters instead. Addresses 0 to 510 are walked, and
    ''' only those OKtoWriteHere allows are sent, each followed by an echo check. The result is
    ''' False after an encoding failure or an unconfirmed byte, and otherwise True.
    ''' </summary>
    Public Function ProgramRadio(ByVal crd As Structures.t_Radio, ByVal RType As Byte, ByVal Name As String, ByVal Rev As Single, ByVal mem_map_id As Integer) As Boolean
        ' Program the microprocessor control data to the radio

        Dim retries As Byte

        If ExpandedModel Then
            If Not ExpRadioDataToOutbuf(crd, RadioType, ModelName, fwrev, MemMapId) Then
                Beep()
                Return False
            End If
        Else
            If Not RadioDataToOutbuf(crd, RadioType, ModelName, fwrev, MemMapId) Then
                Beep()
                Return False
            End If
        End If

        ' SendChar2 fills only usboutBuf(1) to (6), so this command byte stays in place for every
        ' write below.
        usboutBuf(0) = 2 'prepare programming mode in the MC9328
        outBufCtr = 0
        Do
            If OKtoWriteHere(outBufCtr, RType, Name, Rev, mem_map_id) Then

                ' outBufCtr is module-level and serves as both the device address and the index
                ' into outBuf.
                SendChar2(outBufCtr, formattedHex(outBuf(outBufCtr), 2))
                Threading.Thread.Sleep(1)
                frmMain.USB1.ReadBulkEndpoint(4, usbinBuf, 8)
                ' The reply is read from endpoint 4, and only its first byte is compared with the
                ' byte sent; a match moves on at once.
                If usbinBuf(0) <> outBuf(outBufCtr) Then
                    retries = 0
                    ' Up to three resends follow, each after a 15 ms pause, so a byte gets at most
                    ' four attempts. If the last echo still differs, the run stops with False and
                    ' later bytes are not sent.
                    Do
                        Threading.Thread.Sleep(15)
                        SendChar2(outBufCtr, formattedHex(outBuf(outBufCtr), 2))
                        Threading.Thread.Sleep(1)
                        frmMain.USB1.ReadBulkEndpoint(4, usbinBuf, 8)
                        retries += 1
                    Loop Until (usbinBuf(0) = outBuf(outBufCtr)) Or (retries >= 3)
                    If usbinBuf(0) <> outBuf(outBufCtr) Then
                        MsgBox("Programming error at " & outBufCtr, , "Programming error")
                        Return False
                    End If
                End If

                outBufCtr = outBufCtr + 1

            Else

                ' This runs to the next writable address, or to 511 when none is left before it,
                ' as for map 50 from 440 on and for any other map from 0.
                Do While outBufCtr < 511 And Not OKtoWriteHere(outBufCtr, RType, Name, Rev, mem_map_id)
                    outBufCtr = outBufCtr + 1
                Loop

                ' Leaving here skips the progress update for the final skipped run.
                If outBufCtr >= 511 Then Exit Do

            End If
            ' Progress is a percentage of 511, so address 255 gives Int(49.9) = 49.
            frmMain.ProgressBar1.Value = Int((outBufCtr / 511) * 100)
            frmMain.ProgressBar1.Refresh()

        Loop Until outBufCtr >= 511

        ' The status group and progress bar are reset only on this success path; the False returns
        ' leave them as they are.
        frmMain.gbStatus.SendToBack()
        frmMain.ProgressBar1.Value = 0
        frmMain.ProgressBar1.Refresh()
        frmMain.gbStatus.Visible = False
        frmMain.gbStatus.Refresh()

        Return True
    End Function

    ''' <summary>
    ''' Sends one byte: usboutBuf(1) to (4) get the digit values of the address, and (5) and (6) the
    ''' last two characters of Data as digit values, so "3C" gives 3 and 12. The eight bytes go to
    ''' endpoint 3. Data needs at least two characters, since Mid with a start of 0 throws. The
    ''' command byte in usboutBuf(0) is left to the caller.
    ''' </summary>
    Public Sub SendChar(ByRef address As Integer, ByRef Data As String)
        Dim s As String
        Dim k As Integer
        s = formattedHexInt(address, 4)
        For k = 1 To 4
            usboutBuf(k) = Convert.ToInt32(Mid(s, k, 1), 16)
        Next k
        usboutBuf(5) = Convert.ToInt32(Mid(Data, Len(Data) - 1, 1), 16)
        usboutBuf(6) = Convert.ToInt32(Mid(Data, Len(Data), 1), 16)
        Threading.Thread.Sleep(1)
        frmMain.USB1.WriteData(3, usboutBuf, 8)
    End Sub

    ''' <summary>
    ''' Works like SendChar, except that the digits come from Data's first and last characters. For
    ''' any two-character string the two versions agree, while a single "A" sends 10 twice.
    ''' ProgramRadio uses this version.
    ''' </summary>
    Public Sub SendChar2(ByRef address As Integer, ByRef Data As String)
        Dim s As String
        Dim k As Integer
        s = formattedHexInt(address, 4)
        For k = 1 To 4
            usboutBuf(k) = Convert.ToInt32(Mid(s, k, 1), 16)
        Next
        usboutBuf(5) = Convert.ToInt32(Left(Data, 1), 16)
        usboutBuf(6) = Convert.ToInt32(Right(Data, 1), 16)
        Threading.Thread.Sleep(1)
        frmMain.USB1.WriteData(3, usboutBuf, 8)
    End Sub

    ''' <summary>
    ''' Builds base-date text in the field order of the culture's short date pattern, for CDate in
    ''' the write routines. The pattern is split at its first and second separator, "/" or else ".".
    ''' Each of the three parts yields "12" if it contains M, "31" if it contains D, and otherwise
    ''' "10". The parts are joined with "/" whatever the separator, so "d.MM.yyyy" yields the day,
    ''' month and year tokens in that order.
    ''' </summary>
    Public Function FrmtBasedate() As String
        Dim stp As String = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
        Dim sd As String = "", bd As String = "", s As String = ""
        If InStr(stp, "/") > 0 Then sd = "/" Else If InStr(stp, ".") > 0 Then sd = "."
        s = stp
        ' UCase makes "m" and "MM" match alike. The first part is the text before the first
        ' separator.
        If InStr(UCase(Left(s, InStr(stp, sd) - 1)), "M") > 0 Then
            bd = "12/"
        ElseIf InStr(UCase(Left(s, InStr(stp, sd) - 1)), "D") > 0 Then
            bd = "31/"
        Else
            'default to "Y" 
            bd = "10/"
        End If
        ' s drops the first part, so the next separator found is the pattern's second one.
        s = Mid(s, InStr(s, sd) + 1)
        If InStr(UCase(Left(s, InStr(s, sd) - 1)), "M") > 0 Then
            bd = bd & "12/"
        ElseIf InStr(UCase(Left(s, InStr(s, sd) - 1)), "D") > 0 Then
            bd = bd & "31/"
        Else
            'default to "Y" 
            bd = bd & "10/"
        End If
        If InStr(UCase(Mid(s, InStr(s, sd) + 1)), "M") > 0 Then
            bd = bd & "12"
        ElseIf InStr(UCase(Mid(s, InStr(s, sd) + 1)), "D") > 0 Then
            bd = bd & "31"
        Else
            'default to "Y" 
            bd = bd & "10"
        End If
        FrmtBasedate = bd
    End Function

End Module
