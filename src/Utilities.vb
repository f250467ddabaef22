Module Utilities
    ''' <summary>
    ''' The radio's frequency word (ChanStruct columns 0-1, RADFRQL, RADFRQH, ALGNFREQ) is 16 bits:
    ''' bit 15 is the wideband flag and the low 15 bits count channel steps up from the band base.
    ''' VHF models (radio list Band 0) count 2500 Hz steps from 136 MHz, UHF models 6250 Hz steps
    ''' from 400 MHz.
    ''' </summary>
    Public Const VHF_BASE_HZ As Double = 136000000.0#
    Public Const UHF_BASE_HZ As Double = 400000000.0#
    Public Const VHF_STEP_HZ As Double = 2500.0#
    Public Const UHF_STEP_HZ As Double = 6250.0#

    ' The radio model list and the row the last search found.
    Public RadioList() As t_RadioList
    Public SearchResult As Integer

    ''' <summary>
    ''' Upper-case hex of Value, zero padded to exactly Digits characters: formattedHex(5, 2) gives
    ''' "05", formattedHex(207, 2) gives "CF".
    ''' </summary>
    Public Function formattedHex(ByVal Value As Long, ByVal Digits As Integer) As String
        Return Right(StrDup(Digits, "0"c) & Hex(Value), Digits)
    End Function

    ''' <summary>
    ''' As formattedHex, for addresses: formattedHexInt(&amp;H1F8, 4) gives "01F8".
    ''' </summary>
    Public Function formattedHexInt(ByVal Value As Integer, ByVal Digits As Integer) As String
        Return Right(StrDup(Digits, "0"c) & Hex(Value), Digits)
    End Function

    ''' <summary>
    ''' Packed BCD of a value 0-99: the tens in the high nibble, the units in the low one, so 12
    ''' gives &amp;H12. The result is kept to a byte, as the channel bytes are.
    ''' </summary>
    Public Function BinToBcd(ByVal Value As Long) As Byte
        Return CByte(((Value \ 10) * 16 + (Value Mod 10)) And &HFF)
    End Function

    ''' <summary>
    ''' Text of a frequency word, in the FormatFreq format ("151.625000"). The wideband bit is
    ''' ignored.
    ''' </summary>
    Public Function freqToStr(ByVal Code As Integer) As String
        Dim Hz As Double
        If VHFmodel Then
            Hz = VHF_BASE_HZ + (Code And &H7FFF) * VHF_STEP_HZ
        Else
            Hz = UHF_BASE_HZ + (Code And &H7FFF) * UHF_STEP_HZ
        End If
        Return FormatFreq(Hz / 1000000.0#)
    End Function

    ''' <summary>
    ''' Frequency word (without the wideband bit) of a frequency text in MHz, rounded to the
    ''' nearest channel step: strToFreq("151.625000") on a VHF model gives 6250.
    ''' </summary>
    Public Function strToFreq(ByVal Text As String) As Integer
        Dim Hz As Double
        Hz = Val(Text) * 1000000.0#
        If VHFmodel Then
            Return CInt(Math.Round((Hz - VHF_BASE_HZ) / VHF_STEP_HZ))
        Else
            Return CInt(Math.Round((Hz - UHF_BASE_HZ) / UHF_STEP_HZ))
        End If
    End Function

    ''' <summary>
    ''' Fills RadioList with one row per supported model. The model byte is the radio's answer to
    ''' USB command 7. Rows for firmware 32.5 and later (the expanded layout) are marked Expanded;
    ''' the plain RQA models run either firmware, so they have a row for each with the same byte.
    ''' NFreqTable is the number of entries Init_Freq_Table writes for that model and firmware.
    ''' </summary>
    Public Sub LoadRadioList()
        RadioList = New t_RadioList() {}
        ' Plain models
        AddRadio("RENVERA-151", &H1, 0, 19, False)
        AddRadio("RENVERA-152", &H2, 0, 19, False)
        AddRadio("RENVERA-451", &H3, 1, 77, False)
        AddRadio("RENVERA-452", &H4, 1, 77, False)
        AddRadio("RQA-151", &H11, 0, 19, False)
        AddRadio("RQA-151", &H11, 0, 27, True)
        AddRadio("RQA-152", &H12, 0, 19, False)
        AddRadio("RQA-152", &H12, 0, 27, True)
        AddRadio("RQA-451", &H13, 1, 77, False)
        AddRadio("RQA-451", &H13, 1, 122, True)
        AddRadio("RQA-452", &H14, 1, 77, False)
        AddRadio("RQA-452", &H14, 1, 122, True)
        ' VHF variants
        AddRadio("RENVERA-151-CANADA", &H20, 0, 2, False)
        AddRadio("RENVERA-152-CANADA", &H21, 0, 2, False)
        AddRadio("RQA-151-CANADA", &H22, 0, 2, True)
        AddRadio("RQA-152-CANADA", &H23, 0, 2, True)
        AddRadio("RENVERA-151-BC", &H24, 0, 2, False)
        AddRadio("RENVERA-152-BC", &H25, 0, 2, False)
        AddRadio("RQA-151-BC", &H26, 0, 2, True)
        AddRadio("RQA-152-BC", &H27, 0, 2, True)
        AddRadio("RENVERA-151-M", &H28, 0, 7, False)
        AddRadio("RENVERA-152-M", &H29, 0, 7, False)
        AddRadio("RQA-151-M", &H2A, 0, 7, True)
        AddRadio("RQA-152-M", &H2B, 0, 7, True)
        AddRadio("RENVERA-151-M-RCVR", &H2C, 0, 7, False)
        AddRadio("RENVERA-152-M-RCVR", &H2D, 0, 7, False)
        AddRadio("RENVERA-151-M-PS", &H2E, 0, 7, False)
        AddRadio("RENVERA-152-M-PS", &H2F, 0, 7, False)
        AddRadio("RENVERA-151-RCVR", &H30, 0, 19, False)
        AddRadio("RENVERA-152-RCVR", &H31, 0, 19, False)
        AddRadio("RENVERA-151-PS", &H32, 0, 19, False)
        AddRadio("RENVERA-152-PS", &H33, 0, 19, False)
        AddRadio("RENVERA-151-POS", &H3E, 0, 19, False, True)
        ' UHF variants
        AddRadio("RENVERA-451-CANADA", &H34, 1, 2, False)
        AddRadio("RENVERA-452-CANADA", &H35, 1, 2, False)
        AddRadio("RQA-451-CANADA", &H36, 1, 2, True)
        AddRadio("RQA-452-CANADA", &H37, 1, 2, True)
        AddRadio("RQA-451-CANADA-GMRS", &H38, 1, 22, True)
        AddRadio("RQA-451-ETSI", &H39, 1, 0, True)
        AddRadio("RENVERA-451-RCVR", &H3A, 1, 77, False)
        AddRadio("RENVERA-452-RCVR", &H3B, 1, 77, False)
        AddRadio("RENVERA-451-PS", &H3C, 1, 77, False)
        AddRadio("RENVERA-452-PS", &H3D, 1, 77, False)
    End Sub

    ' Appends one row; the fields every model shares are set here. Only POS models pass POS.
    Private Sub AddRadio(ByVal Name As String, ByVal ModelByte As Byte, ByVal Band As Integer, ByVal NFreqTable As Integer, ByVal Expanded As Boolean, Optional ByVal POS As Boolean = False)
        Dim Row As New t_RadioList
        Row.Name = Name
        Row.DefNamePref = Name
        Row.ModelDescription = Name
        Row.ModelByte = ModelByte
        Row.Expanded = Expanded
        Row.RadioType = 32
        Row.Band = Band
        Row.EepromBytes = 1024
        Row.NFreqTable = NFreqTable
        Row.POS = POS
        Row.MemMapId = 50
        ReDim Preserve RadioList(UBound(RadioList) + 1)
        RadioList(UBound(RadioList)) = Row
    End Sub

    ''' <summary>
    ''' Finds the row of a connected radio: its model byte and its firmware family (32.5 or later
    ''' is expanded). Sets SearchResult to the row and returns True, or returns False.
    ''' </summary>
    Public Function SearchBy_Radio_Info(ByVal fw As Single, ByVal RType As Byte, ByVal ModelNum As Byte) As Boolean
        Dim i As Integer
        For i = 0 To UBound(RadioList)
            If RadioList(i).ModelByte = ModelNum And RadioList(i).Expanded = (fw >= 32.5) Then
                SearchResult = i
                Return True
            End If
        Next i
        Return False
    End Function

    ''' <summary>
    ''' Finds the row of an opened .rdf file: its model name (trailing spaces ignored) and its
    ''' firmware family. Sets SearchResult to the row and returns True, or returns False.
    ''' </summary>
    Public Function SearchBy_File_Info(ByVal fw As Single, ByVal RType As Byte, ByVal Name As String) As Boolean
        Dim i As Integer
        For i = 0 To UBound(RadioList)
            If RTrim(RadioList(i).DefNamePref) = RTrim(Name) And RadioList(i).Expanded = (fw >= 32.5) Then
                SearchResult = i
                Return True
            End If
        Next i
        Return False
    End Function
End Module
