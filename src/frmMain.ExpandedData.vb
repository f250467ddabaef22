' Copies the radio-option and expanded-input controls of the main form into the shared RadioData
' image and back, and sends single-byte USB commands from a few toggles. ComitRadioOpt and
' ComitExpandData read the controls and pack them into bit flags, byte pairs and code slots. When
' input fails a check or raises an error, they show a message and return False. Load_Expanded_Data
' reverses ComitExpandData for channel rows 0 and 1. Both commit functions write UserPrefs.LBFAFB
' and UserPrefs.DelBeforeBeep, so whichever runs last decides them; the USB handlers fill the
' shared usboutBuf before DoUSBWrite, and the set-point boxes share OldValue to undo edits.
Option Explicit On
Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once every option is stored. Any runtime error on the way jumps to SaveErr,
    ''' which shows a message and returns False, and the fields written before the error stay in
    ''' RadioData.
    ''' </summary>
    Function ComitRadioOpt() As Boolean
        On Error GoTo SaveErr
        ' Inp_Msgs is rebuilt from zero on each call, so an unchecked box clears its bit instead
        ' of keeping an old one.
        RadioData.UserPrefs.Inp_Msgs = 0
        ' On the POSmodel the group buttons give 1 for A, 2 for B and 3 for both. Otherwise each
        ' checked box adds its own bit, so boxes 1 and 3 together give &H20 Or &H8 = &H28.
        If POSmodel = True Then
            If rbGroupA.Checked = True Then RadioData.UserPrefs.Inp_Msgs = RadioData.UserPrefs.Inp_Msgs Or 1
            If rbGroupB.Checked = True Then RadioData.UserPrefs.Inp_Msgs = RadioData.UserPrefs.Inp_Msgs Or 2
            If rbGroupAB.Checked = True Then RadioData.UserPrefs.Inp_Msgs = RadioData.UserPrefs.Inp_Msgs Or 3
        Else
            If chkSing_Both_1.Checked = True Then RadioData.UserPrefs.Inp_Msgs = RadioData.UserPrefs.Inp_Msgs Or &H20 'Both 1,2
            If chkSing_Both_2.Checked = True Then RadioData.UserPrefs.Inp_Msgs = RadioData.UserPrefs.Inp_Msgs Or &H10 'Both 3,4
            If chkSing_Both_3.Checked = True Then RadioData.UserPrefs.Inp_Msgs = RadioData.UserPrefs.Inp_Msgs Or &H8 'Both 5,6
            If chkSing_Both_4.Checked = True Then RadioData.UserPrefs.Inp_Msgs = RadioData.UserPrefs.Inp_Msgs Or 4  'Both 7,8
        End If

        ' RQAmodel always stores 0 inputs; other models store the combo's list index, which is -1
        ' when nothing is picked.
        If RQAmodel = True Then
            RadioData.UserPrefs.NumInp = 0
        Else
            RadioData.UserPrefs.NumInp = cmbNumInp.SelectedIndex
        End If


        RadioData.UserPrefs.EECust = rtbCustID.Text

        ' Each flag is stored as 1 for a checked box and 0 for an unchecked one.
        RadioData.UserPrefs.SupressMsg = IIf(chkSupressMsg.Checked = True, 1, 0)
        RadioData.UserPrefs.PS_Time = IIf(rbPS1s.Checked = True, 1, 0)
        RadioData.UserPrefs.AppPwrBattMsg = IIf(chkAppPwrBattMsg.Checked = True, 1, 0)
        RadioData.UserPrefs.EnLocationMsg = IIf(chkEnLocMsg.Checked = True, 1, 0)
        RadioData.UserPrefs.EPFAFB = IIf(chkEPFAFB.Checked = True, 1, 0)
        RadioData.UserPrefs.LBFAFB = IIf(chkLBFAFB.Checked = True, 1, 0)

        ' With the 1 s option the delay text is stored as typed; otherwise it is counted in
        ' quarter seconds, so 2.5 becomes 10. CByte rounds a fraction and raises an error past
        ' 255, so 64 in quarter mode gives 256 and ends at SaveErr.
        If rbPS1s.Checked = True Then
            RadioData.UserPrefs.DelBeforeBeep = CByte(rtbMsgDlyTX.Text)
        Else
            RadioData.UserPrefs.DelBeforeBeep = CByte(rtbMsgDlyTX.Text * (1 / 0.25))
        End If

        ComitRadioOpt = True
        Exit Function
SaveErr:
        MsgBox("Error saving form data....Radio Options", MsgBoxStyle.OkOnly, "Form System Error")
        ComitRadioOpt = False
        Exit Function
    End Function '------End Function ComitRadioOpt()

    ''' <summary>
    ''' Packs channel row 0 (input 1) into ChanStruct, the DTMF and ID code tables and
    ''' MessageRepeatData, and does the same for row 1 (the 2nd escalate channel) when EscalatePlus
    ''' is set. It checks as it goes and returns False at the first failed check, leaving whatever
    ''' it already wrote in place. A runtime error, such as an item that cannot be parsed as octal,
    ''' ends the same way through SaveErr.
    ''' </summary>
    Function ComitExpandData() As Boolean
        Dim a, ChIndex, x As Integer
        Dim TxScc As Long
        Dim DqcCode As String
        On Error GoTo SaveErr

        ' ChanIndex is a form-level value, not a local, and is left at 1 here, or at 2 once the
        ' escalate part runs; ChIndex is the zero-based row.
        ChanIndex = 1 ' Number of Channels in System  
        ChIndex = ChanIndex - 1

        ' A nonzero table pick stores 0 in byte 0 and the table index in byte 1; index 0 means a
        ' typed frequency, which is split into a high and a low byte.
        If cmbTxFrqTable1_2.SelectedIndex <> 0 Then
            RadioData.ChanStruct(ChIndex, 0) = 0
            RadioData.ChanStruct(ChIndex, 1) = cmbTxFrqTable1_2.SelectedIndex
        Else
            If chkWidebandINPUT_2.Checked = True Then
                ' For a frequency word of 1000 the high byte is Fix(1000 / 256) = 3 and the low
                ' byte 1000 And &HFF = 232. Wideband adds &H80, giving &H83, which
                ' Load_Expanded_Data masks off again to rebuild 1000.
                RadioData.ChanStruct(ChIndex, 0) = (Fix(strToFreq(rtbTxFreq1_2.Text) / 256) And &HFF) + &H80
                RadioData.ChanStruct(ChIndex, 1) = strToFreq(rtbTxFreq1_2.Text) And &HFF
            Else
                RadioData.ChanStruct(ChIndex, 0) = (Fix(strToFreq(rtbTxFreq1_2.Text) / 256) And &HFF)
                RadioData.ChanStruct(ChIndex, 1) = strToFreq(rtbTxFreq1_2.Text) And &HFF
            End If
                
        End If

        ' Byte 2 is cleared first so the alert tone and polarity bits ORed in below start from
        ' nothing.
        RadioData.ChanStruct(ChIndex, 2) = 0
        TxScc = cmbTxScc1_2.SelectedIndex

        ' List items past index 51 end in a three-digit octal code, stored as 32768 plus its
        ' value. An item ending in 023 gives 19, so 32787, split into byte 2 = 128 (&H80) and byte
        ' 3 = 19. Lower indexes go into byte 3 through BinToBcd, with byte 2 left at 0.
        If TxScc > 51 Then
            DqcCode = Convert.ToInt32(Trim(Microsoft.VisualBasic.Right(cmbTxScc1_2.SelectedItem, 3)), 8)
            TxScc = 32768 + CLng(DqcCode)
            RadioData.ChanStruct(ChIndex, 2) = (Fix(TxScc / 256) And &HFF)
            RadioData.ChanStruct(ChIndex, 3) = TxScc And &HFF
        Else
            RadioData.ChanStruct(ChIndex, 2) = 0
            RadioData.ChanStruct(ChIndex, 3) = BinToBcd(TxScc)
        End If 'If TxScc > 51 Then

        ' These flags share byte 2 with the high byte of an octal code, so with the 32787 example
        ' and the alert tone checked, byte 2 becomes &H80 Or &H20 = &HA0.
        If chkTXAlertTone1_2.Checked = True Then
            RadioData.ChanStruct(ChIndex, 2) = RadioData.ChanStruct(ChIndex, 2) Or &H20
        End If

        If rbAlertToneLow_2.Checked = True Then
            RadioData.ChanStruct(ChIndex, 2) = RadioData.ChanStruct(ChIndex, 2) Or &H8
        End If

        If chkShortAlertTone1_2.Checked = True Then
            RadioData.ChanStruct(ChIndex, 2) = RadioData.ChanStruct(ChIndex, 2) Or &H10
        End If

        If chkQCEncodePol1_2.Checked = True Then
            RadioData.ChanStruct(ChIndex, 2) = RadioData.ChanStruct(ChIndex, 2) Or &H40
        End If

        ' This overwrites the LBFAFB value that ComitRadioOpt stores from chkLBFAFB.
        RadioData.UserPrefs.LBFAFB = IIf(chkLBFAFB_2.Checked = True, 1, 0)


        RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 8) = IIf(chkPressNHoldRes_2.Checked = True, 1, 0)

        ' The stored value is inverted: a checked box stores False and an unchecked one True.
        RadioData.UserPrefs.PTTProgEn = IIf(chkPTTProgEn.Checked = True, False, True)

        ' Val reads the leading number and gives 0 for empty text, so 1.75 stores 7 quarter
        ' seconds; unlike ComitRadioOpt there is no 1 s case here.
        RadioData.UserPrefs.DelBeforeBeep = Val(rtbMsgDlyTX_2.Text) * (1 / 0.25)


        ' Choosing DTMF writes only the input 1 slots. Any other choice clears both the escalate
        ' slots 1 to 9 and the input slots 10 to 18 of row 0, with both lengths.
        If rbDTMF1_2.Checked = True Then
            ' An empty box stores length 0 and clears slot 10 as well as the data slots 11 to 18.
            If rtbDTMF_1cl_2.TextLength = 0 Then
                RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = 0
                For a = 10 To 18
                    RadioData.DTMFCodeTable.DTMFData(ChIndex, a) = 0
                Next
            Else
                RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = rtbDTMF_1cl_2.TextLength
                For a = 1 To rtbDTMF_1cl_2.TextLength
                    ' Each code is its position in "0123456789*#ABCD" less one: '0' is 0, '*' is
                    ' 10 and 'D' is 15. A character not in that list gives -1. Input 1 digits
                    ' start at slot 11, with the count in DTMFLen(ChIndex, 1).
                    RadioData.DTMFCodeTable.DTMFData(ChIndex, a + 10) = InStr("0123456789*#ABCD", Mid(rtbDTMF_1cl_2.Text, a, 1)) - 1
                Next
            End If
        Else
            RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = 0
            For a = 1 To 9
                RadioData.DTMFCodeTable.DTMFData(ChIndex, a) = 0
            Next
            RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = 0
            For a = 10 To 18
                RadioData.DTMFCodeTable.DTMFData(ChIndex, a) = 0
            Next
        End If 'If rbDTMF1.Checked = True

        ' A Selcall code shorter than 3 characters ends the save with False, and the channel bytes
        ' and DTMF slots written above stay in RadioData.
        If rbSelcall1_2.Checked = True Then
            If rtbSelcall_1cl_2.TextLength < 3 Then
                MsgBox("Error saving form data...Input ID Code must have 3 to 7 characters.", MsgBoxStyle.OkCancel, "Form System Error")
                Return False
            End If

            If rtbSelcall_1cl_2.TextLength = 0 Then
                RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = 0
                For a = 8 To 14
                    RadioData.IDCodeTable.IDCodeData(ChIndex, a) = 0
                Next
            ElseIf rtbSelcall_1cl_2.TextLength >= 3 Then
                RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = rtbSelcall_1cl_2.TextLength
                ' The first character goes through CByte, so a non-digit there raises an error
                ' that ends at SaveErr.
                RadioData.IDCodeTable.IDCodeData(ChIndex, 8) = CByte(Mid(rtbSelcall_1cl_2.Text, 1, 1))

                ' A character that repeats the one before it is stored as the marker 14, and the
                ' character after it is stored unchanged. Because a is advanced inside the loop,
                ' that next character skips its own comparison. For 1123 the slots from 8 get 1,
                ' 14, 2, 3, and for 1113 they get 1, 14, 1, 3.
                For a = 2 To rtbSelcall_1cl_2.TextLength
                    If Mid(rtbSelcall_1cl_2.Text, a - 1, 1) = Mid(rtbSelcall_1cl_2.Text, a, 1) Then
                        RadioData.IDCodeTable.IDCodeData(ChIndex, a + 7) = 14 'RQA140 104 dot default symbol
                        a = a + 1
                        ' When the repeat is the last character the marker is the last slot
                        ' written: 1233 gives 1, 2, 3, 14 and the stored length stays 4.
                        If a > rtbSelcall_1cl_2.TextLength Then
                            Exit For
                        End If
                        RadioData.IDCodeTable.IDCodeData(ChIndex, a + 7) = Mid(rtbSelcall_1cl_2.Text, a, 1)
                    Else
                        RadioData.IDCodeTable.IDCodeData(ChIndex, a + 7) = Mid(rtbSelcall_1cl_2.Text, a, 1)
                    End If 'If Mid(rtbSelcall_1.Text, a - 1, 1) = Mid(rtbSelcall_1.Text, a, 1)          
                Next
            End If
        Else
            ' Without Selcall chosen, every ID slot of row 0 is cleared with its length, both the
            ' escalate slots 1 to 7 and the input slots 8 to 14.
            RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = 0
            For a = 1 To 7
                RadioData.IDCodeTable.IDCodeData(ChIndex, a) = 0
            Next
            RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = 0
            For a = 8 To 14
                RadioData.IDCodeTable.IDCodeData(ChIndex, a) = 0
            Next

        End If 'If rbSelcall1.Checked = True
        '------------------------------------------------------
        '--------------- End Input 1 -------------------------
        '------------------------------------------------------

        If rbANINone1_2.Checked = True Then
            ' No ANI clears every DTMF and ID slot of row 0 along with all four lengths.
            RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = 0
            For a = 1 To 9
                RadioData.DTMFCodeTable.DTMFData(ChIndex, a) = 0
            Next
            RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = 0
            For a = 10 To 18
                RadioData.DTMFCodeTable.DTMFData(ChIndex, a) = 0
            Next
            RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = 0
            For a = 1 To 7
                RadioData.IDCodeTable.IDCodeData(ChIndex, a) = 0
            Next
            RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = 0
            For a = 8 To 14
                RadioData.IDCodeTable.IDCodeData(ChIndex, a) = 0
            Next
        End If

        ' The repeat and phrase combos store their list index. TimeBetweenMsg stores the index
        ' plus 1, so index 0 is stored as 1 and no selection (-1) as 0.
        RadioData.MessageRepeatData.RepeatMsg(ChIndex, 0) = cmbRepeatMsgCL1_2.SelectedIndex
        RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 0) = cmbTimeBetweenMsgCL1_2.SelectedIndex + 1
        RadioData.MessageRepeatData.RepeatPhrase(ChIndex, 0) = cmbRepeatPhraseCL1_2.SelectedIndex
        RadioData.MessageRepeatData.RepeatPhrase(ChIndex, 1) = cmbRepeatPhraseOP1_2.SelectedIndex
        RadioData.MessageRepeatData.EscMsgOn(ChIndex) = cmbEscMsgOn.SelectedIndex
        ' With EscMsgOn above 1, the escalate point may not come after the last transmission.
        ' RepeatMsg 2 gives 3 transmissions, so EscMsgOn 4 fails while 3 passes. EscMsgOn is
        ' already stored when this returns False.
        If RadioData.MessageRepeatData.EscMsgOn(ChIndex) > 1 Then
            If RadioData.MessageRepeatData.RepeatMsg(ChIndex, 0) + 1 < RadioData.MessageRepeatData.EscMsgOn(ChIndex) Then
                MsgBox("The Esclate message cannot be greater than the Number of message transmissions.", MsgBoxStyle.OkCancel, "Form System Error")
                Return False
            End If 'If RadioData.MessageRepeatData.RepeatMsg(ChIndex) + 1 < RadioData.MessageRepeatData.EscMsgOn(ChIndex) Then
        End If 'If RadioData.MessageRepeatData.EscMsgOn(ChIndex) > 1 Then
        '------------------------------------------------------
        '---------------- End Input 1 -------------------------
        '------------------------------------------------------
        '------------------------------------------------------
        '---------------- Escalate Input 2 --------------------
        '------------------------------------------------------


        If EscalatePlus = True Then
            ' The escalate enable is stored before the check below, so it stays set even when the
            ' check fails. Enabled with a blank frequency combo ends the save with False.
            RadioData.UserPrefs.EnEscalateChan = IIf(chkEscalateEn.Checked = True, True, False)
            If chkEscalateEn.Checked = True Then
                If cmbTxFrqTable1_3.Text = "" Then
                    MsgBox("The 2nd Escalate Channel frequency is blank.", MsgBoxStyle.OkCancel, "Form System Error")
                    Return False
                End If 'If cmbTxFrqTable1_3.Text = "" Then
            End If 'If chkEscalateEn.Checked = true Then

            ' Row 1 holds the 2nd escalate channel and uses the same byte layout as row 0.
            ChanIndex = 2 ' Number of Channels in System   
            ChIndex = ChanIndex - 1

            ' With no frequency chosen (index -1), bytes 0 and 1 of row 1 keep their earlier
            ' values.
            If cmbTxFrqTable1_3.SelectedIndex >= 0 Then
                If cmbTxFrqTable1_3.SelectedIndex <> 0 Then
                    RadioData.ChanStruct(ChIndex, 0) = 0
                    RadioData.ChanStruct(ChIndex, 1) = cmbTxFrqTable1_3.SelectedIndex
                Else
                    If chkWidebandINPUT_3.Checked = True Then
                        RadioData.ChanStruct(ChIndex, 0) = (Fix(strToFreq(rtbTxFreq1_3.Text) / 256) And &HFF) + &H80
                        RadioData.ChanStruct(ChIndex, 1) = strToFreq(rtbTxFreq1_3.Text) And &HFF
                    Else
                        RadioData.ChanStruct(ChIndex, 0) = (Fix(strToFreq(rtbTxFreq1_3.Text) / 256) And &HFF)
                        RadioData.ChanStruct(ChIndex, 1) = strToFreq(rtbTxFreq1_3.Text) And &HFF
                    End If
                End If
            End If 'If cmbTxFrqTable1_3.SelectedIndex >= 0 Then

            RadioData.ChanStruct(ChIndex, 2) = 0
            TxScc = cmbTxScc1_3.SelectedIndex

            ' With no code chosen only byte 2 is reset, and byte 3 keeps its earlier value.
            If TxScc >= 0 Then
                If TxScc > 51 Then
                    DqcCode = Convert.ToInt32(Trim(Microsoft.VisualBasic.Right(cmbTxScc1_3.SelectedItem, 3)), 8)
                    TxScc = 32768 + CLng(DqcCode)
                    RadioData.ChanStruct(ChIndex, 2) = (Fix(TxScc / 256) And &HFF)
                    RadioData.ChanStruct(ChIndex, 3) = TxScc And &HFF
                Else
                    RadioData.ChanStruct(ChIndex, 2) = 0
                    RadioData.ChanStruct(ChIndex, 3) = BinToBcd(TxScc)
                End If 'If TxScc > 51 Then
            End If 'If TxScc >=  0 Then


            ' Index 0 is stored as 0 and any other index n as n + 1, so index 1 stores 2 and a
            ' stored 1 never arises; Load_Expanded_Data reverses this.
            If cmbTimeBetweenMsgESC.SelectedIndex = 0 Then
                RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 0) = cmbTimeBetweenMsgESC.SelectedIndex
            Else
                RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 0) = cmbTimeBetweenMsgESC.SelectedIndex + 1
            End If


            'rbDTMF_ESC

            If rbDTMF_ESC.Checked = True Then
                If rtbDTMF_ESC.TextLength = 0 Then
                    RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = 0
                    For x = 1 To 9
                        RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
                    Next
                Else
                    ' Escalate digits use slots 1 onward, with the count in DTMFLen(ChIndex, 0), coded
                    ' as for input 1.
                    RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = rtbDTMF_ESC.TextLength
                    For x = 1 To rtbDTMF_ESC.TextLength
                        RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = InStr("0123456789*#ABCD", Mid(rtbDTMF_ESC.Text, x, 1)) - 1
                    Next '  For x = 1 To rtbDTMF_ESC.TextLength
                End If '   If rtbDTMF_ESC.TextLength = 0 Then
            Else
                ' Any choice other than DTMF clears both DTMF halves of row 1 and their lengths.
                RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = 0
                For x = 1 To 9
                    RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0 'B0
                Next
                RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = 0
                For x = 10 To 18
                    RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
                Next
            End If 'If rbDTMF_ESC.Checked = True

            If rbSelcall_ESC.Checked = True Then
                ' As for input 1, fewer than 3 characters ends the save with False, after row 0
                ' and the row 1 channel bytes are already stored.
                If rtbSelcall_ESC.TextLength < 3 Then
                    MsgBox("Error saving form data...Input ID Code must have 3 to 7 characters.", MsgBoxStyle.OkCancel, "Form System Error")
                    Return False
                End If

                If rtbSelcall_ESC.TextLength = 0 Then
                    RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = 0
                    For x = 1 To 7
                        RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
                    Next
                ElseIf rtbSelcall_ESC.TextLength >= 3 Then
                    ' Escalate ID codes use slots 1 to 7, with the count in IDCodeLen(ChIndex, 0), and
                    ' follow the same repeat-marker rule as input 1.
                    RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = rtbSelcall_ESC.TextLength
                    RadioData.IDCodeTable.IDCodeData(ChIndex, 1) = CByte(Mid(rtbSelcall_ESC.Text, 1, 1))

                    For x = 2 To rtbSelcall_ESC.TextLength
                        If Mid(rtbSelcall_ESC.Text, x - 1, 1) = Mid(rtbSelcall_ESC.Text, x, 1) Then

                            ' Here x is both the text position and the slot, since the escalate ID
                            ' slots start at 1.
                            RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 14 'RQA140 104 dot default symbol

                            x = x + 1
                            If x > rtbSelcall_ESC.TextLength Then
                                Exit For
                            End If
                            RadioData.IDCodeTable.IDCodeData(ChIndex, x) = Mid(rtbSelcall_ESC.Text, x, 1) '2B
                        Else
                            RadioData.IDCodeTable.IDCodeData(ChIndex, x) = Mid(rtbSelcall_ESC.Text, x, 1) '2B
                        End If 'If Mid(rtbSelcall_ESC.Text, x - 1, 1) = Mid(rtbSelcall_ESC.Text, x, 1)          
                    Next
                End If
            Else
                RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = 0
                For x = 1 To 7
                    RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
                Next
                RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = 0
                For x = 8 To 14
                    RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
                Next

            End If 'If rbSelcall_ESC.Checked = True

            ' No ANI clears every code slot of row 1 along with all four lengths.
            If rbANINoneESC.Checked = True Then
                RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = 0
                For x = 1 To 9
                    RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
                Next
                RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = 0
                For x = 10 To 18
                    RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
                Next
                RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = 0
                For x = 1 To 7
                    RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
                Next
                RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = 0
                For x = 8 To 14
                    RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
                Next
            End If ' If rbANINoneESC.Checked = True
        End If 'If EscalatePlus = True
        '------------------------------------------------------
        '------------------ End Input 2 ----------------------
        '------------------------------------------------------
        '------------------------------------------------------
        '--------------- End Input 2 ------------------------- 
        '------------------------------------------------------

        ComitExpandData = True
        Exit Function
' Reached on any runtime error after On Error GoTo, such as CByte on a non-digit Selcall character
' or a failed octal parse.
SaveErr:
        MsgBox("Error saving form data....Input Data", MsgBoxStyle.OkOnly, "Form System Error")
        Return False
    End Function '---------End ComitExpandData---------

    ''' <summary>
    ''' The inverse of ComitExpandData: fills gbMain_2 from channel row 0 and, when EscalatePlus is
    ''' set, the 2nd escalate channel from row 1. RadioData itself is not changed.
    ''' </summary>
    Sub Load_Expanded_Data()
        Dim ChIndex, Index As Integer

        ' Set while the combos change, so the frequency combo handlers leave the frequency text and
        ' the wideband box as they are loaded here.
        Loading = True

        ' Index 0 is read as a typed frequency and any other n as FreqTable entry n - 1, since
        ' list entry 0 is the typed choice.
        ChIndex = 0
        Index = FreqTableIndex(cmbTxFrqTable1_2, ChIndex)
        cmbTxFrqTable1_2.SelectedIndex = Index
        If Index <> 0 Then
            ' A table entry: the text and the wideband box as the combo's own handler sets them.
            rtbTxFreq1_2.Text = FormatFreq(RadioData.FreqTable(Index - 1))
            ' A table entry is wideband when its BWTable value is 0. The box is locked, so the
            ' table's bandwidth is shown but not edited.
            chkWidebandINPUT_2.Checked = IIf(RadioData.BWTable(Index - 1) = 0, True, False)
            chkWidebandINPUT_2.Enabled = False
        Else
            ' The frequency word is bytes 0 and 1 without the wideband bit &H80 of byte 0.
            rtbTxFreq1_2.Text = freqToStr((RadioData.ChanStruct(ChIndex, 0) And &H7F) * 256 + RadioData.ChanStruct(ChIndex, 1))
            chkWidebandINPUT_2.Checked = (RadioData.ChanStruct(ChIndex, 0) And &H80) <> 0
        End If
        rtbTxFreq1_2.SelectionAlignment = HorizontalAlignment.Center

        ' Byte 2 is read back with the same masks ComitExpandData ORs in: &H40 polarity, &H20
        ' alert tone and &H8 low tone.
        cmbTxScc1_2.SelectedIndex = SccIndex(cmbTxScc1_2, ChIndex)
        chkQCEncodePol1_2.Checked = (RadioData.ChanStruct(ChIndex, 2) And &H40) <> 0
        chkTXAlertTone1_2.Checked = (RadioData.ChanStruct(ChIndex, 2) And &H20) <> 0
        If (RadioData.ChanStruct(ChIndex, 2) And &H8) <> 0 Then
            rbAlertToneLow_2.Checked = True
        Else
            rbAlertToneHigh_2.Checked = True
        End If
        ' Setting Checked raises no Click, so the alert tone panel is set up by calling the handler.
        ' The handler can clear the short alert tone, so that box is loaded after it.
        chkTXAlertTone1_2_Click(chkTXAlertTone1_2, EventArgs.Empty)
        ' On this model bit &H10 is the short alert tone.
        chkShortAlertTone1_2.Checked = (RadioData.ChanStruct(ChIndex, 2) And &H10) <> 0

        chkLBFAFB_2.Checked = RadioData.UserPrefs.LBFAFB <> 0
        chkPressNHoldRes_2.Checked = RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 8) <> 0
        ' PTTProgEn holds bit &H2 of byte 134, which ComitExpandData sets for an unchecked box.
        chkPTTProgEn.Checked = RadioData.UserPrefs.PTTProgEn = 0
        ' This screen always counts the delay in quarter seconds.
        rtbMsgDlyTX_2.Text = RadioData.UserPrefs.DelBeforeBeep / 4
        rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center

        ' Input 1 has only its closed (assist) code: DTMF from slot 11, Selcall from slot 8.
        rtbDTMF_1cl_2.Text = DTMFCodeText(ChIndex, 11, RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1))
        rtbDTMF_1cl_2.SelectionAlignment = HorizontalAlignment.Center
        rtbSelcall_1cl_2.Text = SelcallCodeText(ChIndex, 8, RadioData.IDCodeTable.IDCodeLen(ChIndex, 1))
        rtbSelcall_1cl_2.SelectionAlignment = HorizontalAlignment.Center
        ' The DTMF and Selcall option handlers also move the focus, so the panels are switched here
        ' the way they switch them.
        If RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) > 0 Then
            rbDTMF1_2.Checked = True
            pnlANINone1_2.Visible = False : pnllSelcall_1cl_2.Visible = False
            pnlDTMF_1cl_2.Visible = True
        ElseIf RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) > 0 Then
            rbSelcall1_2.Checked = True
            pnlANINone1_2.Visible = False : pnllSelcall_1cl_2.Visible = True
            pnlDTMF_1cl_2.Visible = False
        Else
            rbANINone1_2.Checked = True
            rbANINone1_2_Click(rbANINone1_2, EventArgs.Empty)
        End If

        cmbRepeatMsgCL1_2.SelectedIndex = RadioData.MessageRepeatData.RepeatMsg(ChIndex, 0)
        ' Stored one above the list index, so a stored 0 selects nothing (-1) and is stored back as 0.
        cmbTimeBetweenMsgCL1_2.SelectedIndex = RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 0) - 1
        cmbRepeatPhraseCL1_2.SelectedIndex = RadioData.MessageRepeatData.RepeatPhrase(ChIndex, 0)
        cmbRepeatPhraseOP1_2.SelectedIndex = RadioData.MessageRepeatData.RepeatPhrase(ChIndex, 1)
        ' cmbEscMsgOn_SelectedIndexChanged unchecks chkEscalateEn for index 0, so that box is loaded
        ' after the combo.
        cmbEscMsgOn.SelectedIndex = RadioData.MessageRepeatData.EscMsgOn(ChIndex)

        If EscalatePlus = True Then
            chkEscalateEn.Checked = RadioData.UserPrefs.EnEscalateChan <> 0

            ' Row 1 is loaded the same way as row 0, without the alert tone bits.
            ChIndex = 1
            Index = FreqTableIndex(cmbTxFrqTable1_3, ChIndex)
            cmbTxFrqTable1_3.SelectedIndex = Index
            If Index <> 0 Then
                rtbTxFreq1_3.Text = FormatFreq(RadioData.FreqTable(Index - 1))
                chkWidebandINPUT_3.Checked = IIf(RadioData.BWTable(Index - 1) = 0, True, False)
                chkWidebandINPUT_3.Enabled = False
            Else
                rtbTxFreq1_3.Text = freqToStr((RadioData.ChanStruct(ChIndex, 0) And &H7F) * 256 + RadioData.ChanStruct(ChIndex, 1))
                chkWidebandINPUT_3.Checked = (RadioData.ChanStruct(ChIndex, 0) And &H80) <> 0
            End If
            rtbTxFreq1_3.SelectionAlignment = HorizontalAlignment.Center

            cmbTxScc1_3.SelectedIndex = SccIndex(cmbTxScc1_3, ChIndex)
            chkQCEncodePol1_3.Checked = (RadioData.ChanStruct(ChIndex, 2) And &H40) <> 0

            ' Stored one above the list index, except 0.
            If RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 0) = 0 Then
                cmbTimeBetweenMsgESC.SelectedIndex = 0
            Else
                cmbTimeBetweenMsgESC.SelectedIndex = RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 0) - 1
            End If

            ' The escalate channel has one code each, from slot 1.
            rtbDTMF_ESC.Text = DTMFCodeText(ChIndex, 1, RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0))
            rtbDTMF_ESC.SelectionAlignment = HorizontalAlignment.Center
            rtbSelcall_ESC.Text = SelcallCodeText(ChIndex, 1, RadioData.IDCodeTable.IDCodeLen(ChIndex, 0))
            rtbSelcall_ESC.SelectionAlignment = HorizontalAlignment.Center
            ' Only the column 0 lengths decide the escalate panels, matching where ComitExpandData
            ' writes the codes of row 1.
            If RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) > 0 Then
                rbDTMF_ESC.Checked = True
                pnlANINoneESC.Visible = False : pnllSelcall_ESC.Visible = False
                pnlDTMF_ESC.Visible = True
            ElseIf RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) > 0 Then
                rbSelcall_ESC.Checked = True
                pnlANINoneESC.Visible = False : pnllSelcall_ESC.Visible = True
                pnlDTMF_ESC.Visible = False
            Else
                rbANINoneESC.Checked = True
                rbANINoneESC_Click(rbANINoneESC, EventArgs.Empty)
            End If
        End If

        ' Cleared last, so the frequency combo handlers respond to user changes again.
        Loading = False
    End Sub '---------End Load_Expanded_Data---------


    ''' <summary>
    ''' Keys or unkeys the radio over USB with command &amp;H91, followed by 1 to key or 0 to unkey,
    ''' placed in the shared usboutBuf before DoUSBWrite. The caption names the action the next
    ''' click takes, and DoUSBRead runs after either state.
    ''' </summary>
    Private Sub cbPTT_CheckedChanged(sender As Object, e As EventArgs) Handles chkPTT.CheckedChanged
        If chkPTT.Checked = True Then
            chkPTT.Text = "Un-Key"
            usboutBuf(0) = &H91
            usboutBuf(1) = 1
            DoUSBWrite()

        Else 'If chkPTT.Checked = True Then
            chkPTT.Text = "Key Up"
            usboutBuf(0) = &H91
            usboutBuf(1) = 0
            DoUSBWrite()
        End If
        DoUSBRead()

    End Sub

    ''' <summary>
    ''' Turns feed-through on or off with command &amp;H62 and 1 or 0, reading back after each
    ''' write. chkFeedThrough2 sends the same bytes, and neither box updates the other's checked
    ''' state.
    ''' </summary>
    Private Sub cbFeedThrough_CheckedChanged(sender As Object, e As EventArgs) Handles chkFeedThrough.CheckedChanged
        If chkFeedThrough.Checked = True Then
            chkFeedThrough.Text = "Feed Through On"
            usboutBuf(0) = &H62
            usboutBuf(1) = 1
            DoUSBWrite()
            DoUSBRead()

        Else 'If chkFeedThrough.Checked = True Then
            chkFeedThrough.Text = "Feed Through Off"
            usboutBuf(0) = &H62
            usboutBuf(1) = 0
            DoUSBWrite()
            DoUSBRead()
        End If
    End Sub

    Private Sub cbFeedThrough2_CheckedChanged(sender As Object, e As EventArgs) Handles chkFeedThrough2.CheckedChanged
        If chkFeedThrough2.Checked = True Then
            chkFeedThrough2.Text = "Feed Through On"
            usboutBuf(0) = &H62
            usboutBuf(1) = 1
            DoUSBWrite()
            DoUSBRead()

        Else 'If chkFeedThrough.Checked = True Then
            chkFeedThrough2.Text = "Feed Through Off"
            usboutBuf(0) = &H62
            usboutBuf(1) = 0
            DoUSBWrite()
            DoUSBRead()
        End If
    End Sub

    ''' <summary>
    ''' Only puts &amp;H77 in byte 0 of usboutBuf and moves the caret to the end of rtbTerminal;
    ''' nothing is sent here.
    ''' </summary>
    Private Sub rbSetChan_Click(sender As Object, e As EventArgs) Handles rbSetChan.Click
        If rbSetChan.Checked = True Then
            usboutBuf(0) = &H77
            rtbTerminal.Focus()
            rtbTerminal.Select(rtbTerminal.Text.Length(), 0)
        End If
    End Sub

    ''' <summary>
    ''' Sends the same &amp;H91 commands as cbPTT_CheckedChanged, and chkPTT and chkPTT2 do not
    ''' update each other's checked state.
    ''' </summary>
    Private Sub cbPTT2_CheckedChanged(sender As Object, e As EventArgs) Handles chkPTT2.CheckedChanged
        If chkPTT2.Checked = True Then
            chkPTT2.Text = "Un-Key"
            usboutBuf(0) = &H91
            usboutBuf(1) = 1
            DoUSBWrite()

        Else 'If chkPTT.Checked = True Then
            chkPTT2.Text = "Key Up"
            usboutBuf(0) = &H91
            usboutBuf(1) = 0
            DoUSBWrite()
        End If
        DoUSBRead()

    End Sub

    ''' <summary>
    ''' OldValue is one form-level field shared by the set-point boxes, so it holds the text of
    ''' whichever box was entered last, and that is what Escape or a failed check restores.
    ''' </summary>
    Private Sub rtbHiAnaSetPt1_Enter(sender As Object, e As EventArgs) Handles rtbHiAnaSetPt1.Enter
        OldValue = rtbHiAnaSetPt1.Text
    End Sub

    ''' <summary>
    ''' Setting KeyChar to vbNullChar stops the key from being inserted. The point may be typed more
    ''' than once, so range and format checking is left to CompareMinMax on Enter or on leaving the
    ''' box.
    ''' </summary>
    Private Sub rtbHiAnaSetPt1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbHiAnaSetPt1.KeyPress
        Select Case e.KeyChar
            Case Is = Chr(Keys.Space)
                e.KeyChar = vbNullChar
            Case Is = Chr(Keys.Escape)
                e.KeyChar = vbNullChar
                rtbHiAnaSetPt1.Text = OldValue
                rtbHiAnaSetPt1.SelectionAlignment = HorizontalAlignment.Center
            Case vbBack

            Case vbCr
                If CompareMinMax(rtbHiAnaSetPt1) = False Then
                    rtbHiAnaSetPt1.Text = OldValue
                    rtbHiAnaSetPt1.SelectionAlignment = HorizontalAlignment.Center
                End If
            Case Else
                ' A rejected key sets the text back to its own value, which also recentres it.
                If InStr("0123456789.", e.KeyChar) <= 0 Then
                    e.KeyChar = vbNullChar
                    rtbHiAnaSetPt1.Text = sender.text
                    rtbHiAnaSetPt1.SelectionAlignment = HorizontalAlignment.Center
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs the same check as Enter, so a value typed without pressing Enter is still checked
    ''' before focus moves on.
    ''' </summary>
    Private Sub rtbHiAnaSetPt1_Leave(sender As Object, e As EventArgs) Handles rtbHiAnaSetPt1.Leave
        If CompareMinMax(rtbHiAnaSetPt1) = False Then
            rtbHiAnaSetPt1.Text = OldValue
            rtbHiAnaSetPt1.SelectionAlignment = HorizontalAlignment.Center
        End If
    End Sub

    ''' <summary>
    ''' Stores this box's text in the same OldValue used by the high set point.
    ''' </summary>
    Private Sub rtbLoAnaSetPt1_Enter(sender As Object, e As EventArgs) Handles rtbLoAnaSetPt1.Enter
        OldValue = rtbLoAnaSetPt1.Text
    End Sub




End Class
