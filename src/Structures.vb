Module Structures
    ''' <summary>
    ''' Message repeat, hold-off and latch settings of the channel records. The second index of the
    ''' two-dimensional arrays is the byte offset inside the 13-byte channel record, as the decoders
    ''' in Comm.vb use it.
    ''' </summary>
    Public Structure t_MessageRepeat
        Public RepeatPhrase(,) As Byte
        Public TimeBetweenMsg(,) As Byte
        Public RepeatMsg(,) As Byte
        Public Hold_Off(,) As Byte
        Public Hold_Off_FB(,) As Byte
        Public Latch_Opt_FB(,) As Byte
        Public PressNHoldRes(,) As Byte
        Public EscMsgOn() As Byte
    End Structure

    ' Input configuration, option flags and customer ID (EEPROM 78-79, 97-134, 143, 154-156).
    Public Structure t_UserPrefs
        Public Inp_Msgs As Byte
        Public Msg_Recorded As Byte
        Public Msg_Recorded2 As Byte
        Public Msg_Recorded3 As Byte
        Public Msg_Recorded4 As Byte
        Public NumInp As Byte
        Public EECust As String
        Public SupressMsg As Byte
        Public PS_Time As Byte
        Public AppPwrBattMsg As Byte
        Public EnLocationMsg As Byte
        Public EnEscalateChan As Byte
        Public EPFAFB As Byte
        Public PTTProgEn As Byte
        Public LBFAFB As Byte
        Public DelBeforeBeep As Byte
    End Structure

    ' Factory data the programmer only shows (EEPROM 81-91, 132-133, 480-499).
    Public Structure t_ReadOnlys
        Public SERIALN As String
        Public SERIALN_2 As String
        Public Board_SERIALN As String
        Public FCCID As String
        Public RADFRQL As Integer
        Public RADFRQH As Integer
        Public ALGNFREQ As Integer
        Public EEDOMYR As Byte
        Public EEDOMWK As Byte
    End Structure

    ' Fingerprint of the last programmer and the day of the last write (EEPROM 92-96).
    Public Structure t_Hidden
        Public FINGER As String
        Public EEDLFW As Integer
    End Structure

    ''' <summary>
    ''' DTMF timing (EEPROM 224-226) and the five 20-byte DTMF records from 227. DTMFLen(k, 0) and
    ''' DTMFLen(k, 1) are the lengths of the two codes of record k, DTMFData(k, i) the digit at
    ''' record offset i.
    ''' </summary>
    Public Structure t_DTMFCodeTable
        Public DtmfDel As Byte
        Public DtmfOn As Byte
        Public DtmfOff As Byte
        Public DTMFLen(,) As Byte
        Public DTMFData(,) As Byte
    End Structure

    ''' <summary>
    ''' Selcall timing (EEPROM 327-328), the five 16-byte ID code records from 329 and the fifteen
    ''' tone frequencies in Hz (IDCODE, from the counts at 410-439).
    ''' </summary>
    Public Structure t_IDCodeTable
        Public IDDelay As Byte
        Public IDDuration As Byte
        Public IDCodeLen(,) As Byte
        Public IDCodeData(,) As Byte
        Public IDCODE() As Single
    End Structure

    ''' <summary>
    ''' The decoded radio. Structures cannot give their array fields bounds, so Initialize allocates
    ''' them; it must run before any decoder fills the record. QCTable, FreqTable and BWTable are
    ''' sized by Init_QCTable and Init_Freq_Table.
    ''' </summary>
    Public Structure t_Radio
        ' Rows 0-3 are the input channels (record i at i * 13), row 4 the power channel (150-153).
        Public ChanStruct(,) As Byte
        Public HiAnaSetPt() As Byte
        Public LoAnaSetPt() As Byte
        Public Hysteresis() As Byte
        Public MessageRepeatData As t_MessageRepeat
        Public UserPrefs As t_UserPrefs
        Public ReadOnlys As t_ReadOnlys
        Public Hidden As t_Hidden
        Public DTMFCodeTable As t_DTMFCodeTable
        Public IDCodeTable As t_IDCodeTable
        Public IDCodeTableDef As t_IDCodeTable
        Public QCTable() As String
        Public FreqTable() As Single
        Public BWTable() As Byte

        Public Sub Initialize()
            ReDim ChanStruct(4, 3)
            ReDim HiAnaSetPt(3)
            ReDim LoAnaSetPt(3)
            ReDim Hysteresis(3)
            ' Columns 0-9 are the record offsets the standard and expanded layouts use.
            ReDim MessageRepeatData.RepeatPhrase(4, 9)
            ReDim MessageRepeatData.TimeBetweenMsg(4, 9)
            ReDim MessageRepeatData.RepeatMsg(4, 9)
            ReDim MessageRepeatData.Hold_Off(4, 9)
            ReDim MessageRepeatData.Hold_Off_FB(4, 9)
            ReDim MessageRepeatData.Latch_Opt_FB(4, 9)
            ReDim MessageRepeatData.PressNHoldRes(4, 9)
            ReDim MessageRepeatData.EscMsgOn(4)
            ' A DTMF record is 20 bytes: length at 0, digits 1-9, second length at 10, digits 11-19.
            ' The decoder reads one digit past the second code, so offset 20 is kept too.
            ReDim DTMFCodeTable.DTMFLen(4, 1)
            ReDim DTMFCodeTable.DTMFData(4, 20)
            ' An ID record is 16 bytes: length at 0, digits 1-7, second length at 8, digits 9-15
            ' stored from index 8, so index 15 is the last.
            ReDim IDCodeTable.IDCodeLen(4, 1)
            ReDim IDCodeTable.IDCodeData(4, 15)
            ReDim IDCodeTable.IDCODE(14)
            ReDim IDCodeTableDef.IDCodeLen(4, 1)
            ReDim IDCodeTableDef.IDCodeData(4, 15)
            ReDim IDCodeTableDef.IDCODE(14)
            UserPrefs.EECust = ""
            ReadOnlys.SERIALN = ""
            ReadOnlys.SERIALN_2 = ""
            ReadOnlys.Board_SERIALN = ""
            ReadOnlys.FCCID = ""
            Hidden.FINGER = ""
        End Sub
    End Structure

    ''' <summary>
    ''' One alignment set: 19 bytes, EEPROM 160-178 for the current values and 192-210 for the
    ''' factory copy that Reset tune restores.
    ''' </summary>
    Public Structure t_Alignment
        Public FREF1 As Byte
        Public WVDEV As Byte
        Public NVDEV As Byte
        Public NVQCDEV As Byte
        Public WQCDEV As Byte
        Public NQCDEV As Byte
        Public MODBAL As Byte
        Public PWRH As Byte
        Public PWRHSLP1 As Byte
        Public PWRHSLP2 As Byte
        Public PWRL As Byte
        Public PWRLSLP1 As Byte
        Public PWRLSLP2 As Byte
        Public MODSLP1 As Byte
        Public MODSLP2 As Byte
        Public BALSLP1 As Byte
        Public BALSLP2 As Byte
        Public WDTMFDEV As Byte
        Public NDTMFDEV As Byte
    End Structure

    ''' <summary>
    ''' The .rdf file record, written whole by FilePut and read whole by FileGet. The fixed lengths
    ''' make the record 1070 bytes with no length words or array descriptors in it:
    ''' FileID 5, RadioType 1, ModelName 20 (space padded), fwrev 4, BufLen 2, Buf 1025, Future 13.
    ''' FileGet allocates Buf and Future itself.
    ''' </summary>
    Public Structure t_RadioFile
        <VBFixedString(5)> Public FileID As String
        Public RadioType As Byte
        <VBFixedString(20)> Public ModelName As String
        Public fwrev As Single
        ' The last index of Buf that holds EEPROM data (1023).
        Public BufLen As Short
        <VBFixedArray(1024)> Public Buf() As Byte
        <VBFixedArray(12)> Public Future() As Byte
    End Structure

    ''' <summary>
    ''' One row of the radio model list. ModelByte (the answer to USB command 7) and Expanded
    ''' (firmware 32.5 or later) are the keys SearchBy_Radio_Info matches; the rest is copied to the
    ''' globals by ModelProperties and ListenForModel.
    ''' </summary>
    Public Structure t_RadioList
        Public Name As String
        Public DefNamePref As String
        Public ModelDescription As String
        Public ModelByte As Byte
        Public Expanded As Boolean
        Public RadioType As Byte
        ' 0 = VHF, anything else = UHF.
        Public Band As Integer
        Public EepromBytes As Integer
        Public ProcType As Integer
        Public Compand As Boolean
        Public NFreqTable As Integer
        Public MaxChan As Integer
        Public DTMF_Enc As Boolean
        Public TwoTone_Enc As Boolean
        Public FamilyType As Integer
        Public HiPWR As Boolean
        Public POS As Boolean
        Public MemMapId As Integer
    End Structure

    Public RadioData As t_Radio
    Public DestRadio As t_RadioFile
    Public SourceRadio2 As t_RadioFile
    Public currAlignmentData As t_Alignment
    Public RestoreAlignmentData As t_Alignment

    ''' <summary>
    ''' Display text of a frequency in MHz with six decimals, the format EnterFreqCR pads the boxes
    ''' to: 151.625 gives "151.625000". Takes the text of a box or a number. A Single (a FreqTable
    ''' entry) is read by the digits it holds, so 151.5125F gives "151.512500" and not the few
    ''' hertz off that its binary value is.
    ''' </summary>
    Public Function FormatFreq(ByVal Freq As Object) As String
        Dim MHz As Double
        If TypeOf Freq Is Single Then
            MHz = Val(CSng(Freq).ToString("R", Globalization.CultureInfo.InvariantCulture))
        Else
            MHz = Val(Freq)
        End If
        Return Format(MHz, "##0.000000")
    End Function
End Module
