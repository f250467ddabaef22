Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Functions"

   ''' <summary>
   ''' Copies one input channel's form settings into its row of the RadioData tables. It returns
   ''' False after the first failed check has shown its message. Entries written before that check
   ''' stay written.
   ''' </summary>
   Public Function ComitInputData() As Boolean
        Dim tempvar1 As Long
        Dim ChIndex As Byte

        ' ChanIndex counts from 1, and the tables are indexed from 0.
        ChIndex = ChanIndex - 1

        '*************************** Radio Channel Input Data *************************************************
        '**************************** Input Channel Frequency *************************************************
        If cmbTxFrqTable1.SelectedIndex <> 0 Then
            ' A nonzero table index is stored on its own in byte 1 with byte 0 at 0. Index 0 means
            ' the frequency is taken from the text box instead.
            Structures.RadioData.ChanStruct(ChIndex, 0) = 0
            Structures.RadioData.ChanStruct(ChIndex, 1) = cmbTxFrqTable1.SelectedIndex
        Else
            If chkWidebandINPUT.Checked Then
                ' The frequency is split into a high byte and a low byte, with &H80 added to the
                ' high byte for wideband. For example, a value of &H1234 stores &H12 (or &H92) and
                ' &H34.
                Structures.RadioData.ChanStruct(ChIndex, 0) = (Fix(strToFreq(rtbTxFreq1.Text) / 256) And &HFF) + &H80
            Else
                Structures.RadioData.ChanStruct(ChIndex, 0) = (Fix(strToFreq(rtbTxFreq1.Text) / 256) And &HFF)
            End If
            Structures.RadioData.ChanStruct(ChIndex, 1) = strToFreq(rtbTxFreq1.Text) And &HFF
        End If
        Structures.RadioData.ChanStruct(ChIndex, 2) = 0 'Clear byte before setting bits as required
        tempvar1 = cmbTxScc1.SelectedIndex
        '**************************** Tx Channel Subaudible Carrier Code & Mode ******************************
        If tempvar1 > 51 Then
            Dim tempvar4 As String
            ' The last three characters of the selected item are read as a base-8 number, and
            ' &H8000 marks this form. For example, "023" is 19, giving &H8013: byte 2 = &H80, byte
            ' 3 = &H13. The flag bits ORed in below sit alongside that &H80.
            tempvar4 = Convert.ToInt32(Trim(Microsoft.VisualBasic.Right(cmbTxScc1.SelectedItem, 3)), 8)
            tempvar1 = CInt(&H8000 + CLng(tempvar4))
            Structures.RadioData.ChanStruct(ChIndex, 2) = Fix(tempvar1 / 256) And &HFF
            Structures.RadioData.ChanStruct(ChIndex, 3) = tempvar1 And &HFF
        Else
            Structures.RadioData.ChanStruct(ChIndex, 2) = 0
            ' Indices 0 to 51 go through BinToBcd with byte 2 left at 0.
            Structures.RadioData.ChanStruct(ChIndex, 3) = BinToBcd(tempvar1)
        End If
        ' These flags are ORed in after byte 2 has been assigned by either branch above. Moving
        ' them earlier would lose them.
        If chkCompand1.Checked Then Structures.RadioData.ChanStruct(ChIndex, 2) = (Structures.RadioData.ChanStruct(ChIndex, 2) Or &H10)

        If chkTXAlertTone1.Checked Then Structures.RadioData.ChanStruct(ChIndex, 2) = (Structures.RadioData.ChanStruct(ChIndex, 2) Or &H20)
        ' Bit &H8 is only set when fwrev is at least 32.13. The same rbAlertToneLow button also
        ' drives the power channel.
        If fwrev >= 32.13 Then
            If rbAlertToneLow.Checked Then Structures.RadioData.ChanStruct(ChIndex, 2) = (Structures.RadioData.ChanStruct(ChIndex, 2) Or &H8)
        End If
        If chkQCEncodePol1.Checked Then Structures.RadioData.ChanStruct(ChIndex, 2) = (Structures.RadioData.ChanStruct(ChIndex, 2) Or &H40)

        Structures.RadioData.MessageRepeatData.RepeatPhrase(ChIndex, 4) = cmbRepeatPhraseCL1.SelectedIndex
        Structures.RadioData.MessageRepeatData.RepeatPhrase(ChIndex, 5) = cmbRepeatPhraseOP1.SelectedIndex
        ' A False return here leaves the RepeatPhrase entries above already written. Nothing
        ' earlier is rolled back.
        If cmbTimeBetweenMsgCL1.SelectedIndex = 0 And cmbTimeBetweenMsgOP1.SelectedIndex = 0 Then
            MsgBox("Error saving form data...Time between transmissions, can not both be set to ""No Message"".", MsgBoxStyle.OkOnly, "Form System Error")
            Return (False)
        End If
        Structures.RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 4) = cmbTimeBetweenMsgCL1.SelectedIndex
        Structures.RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 5) = cmbTimeBetweenMsgOP1.SelectedIndex
        Structures.RadioData.MessageRepeatData.RepeatMsg(ChIndex, 6) = cmbRepeatMsgCL1.SelectedIndex
        Structures.RadioData.MessageRepeatData.RepeatMsg(ChIndex, 7) = cmbRepeatMsgOP1.SelectedIndex

        If rbAnalog1.Checked Then Structures.RadioData.ChanStruct(ChIndex, 2) = (Structures.RadioData.ChanStruct(ChIndex, 2) Or &H2)
        If rbTermAlm1.Checked Then Structures.RadioData.ChanStruct(ChIndex, 2) = (Structures.RadioData.ChanStruct(ChIndex, 2) Or &H4)
        ' These three exclusive choices put 2, 4 or 6 into the same two-bit field of byte 2.
        If rbKeyfob1.Checked Then Structures.RadioData.ChanStruct(ChIndex, 2) = (Structures.RadioData.ChanStruct(ChIndex, 2) Or &H6)

        If rtbHiAnaSetPt1.Text > rtbLoAnaSetPt1.Text Then
            ' Maps 0-5 onto 0-255. For example, 2.5 gives 127.55, which CInt turns into 128. The
            ' text boxes convert implicitly, so non-numeric text raises an exception instead of
            ' returning False.
            Structures.RadioData.HiAnaSetPt(ChIndex) = CInt(((rtbHiAnaSetPt1.Text / 5) * 255) + 0.05)
            Structures.RadioData.LoAnaSetPt(ChIndex) = CInt(((rtbLoAnaSetPt1.Text / 5) * 255) + 0.05)
        Else
            MsgBox("Error saving form data...The High Analog Setpoint is less than the Low Analog Setpoint.", MsgBoxStyle.OkOnly, "Form System Error")
            Return (False)
        End If

        ' The hysteresis is divided by 1000 before it is compared with the setpoint span. For
        ' example, 200 passes only when High minus Low is more than 0.2.
        If (rtbHyst1.Text / 1000) < (rtbHiAnaSetPt1.Text - rtbLoAnaSetPt1.Text) Then
            Structures.RadioData.Hysteresis(ChIndex) = CInt(((rtbHyst1.Text / 5) * 255) + 0.05)
        Else
            MsgBox("Error saving form data...The hysteresis must be less than the difference" & vbCrLf & " between the High Analog Setpoint and Low Analog Setpoint levels.", MsgBoxStyle.OkOnly, "Form System Error")
            Return (False)
        End If
        '################## Latch/Toggle Close and Open Option
        If rbAnalog1.Checked Or rbKeyfob1.Checked Then
            ' Index 8 holds the close setting and index 9 the open setting here and in
            ' PressNHoldRes, Hold_Off and Hold_Off_FB.
            If chkLatchClosed1.Checked Then Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 8) = 1 Else Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 8) = 0
            If chkLatchOpen1.Checked Then Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 9) = 1 Else Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 9) = 0
        Else 'Set Press and Hold restores
            Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 8) = False  ' Set Cl_PNHR to zero
            Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 9) = False  ' Set Op_PNHR to zero
            If rbLatchClosed1.Checked Then
                Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 8) = 1
                Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 9) = 0
                Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 8) = chkPressNHoldRes.Checked
            ElseIf rbLatchOpen1.Checked Then
                Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 8) = 0
                Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 9) = 1
                Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 9) = chkPressNHoldRes.Checked
            Else
                Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 8) = 0
                Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 9) = 0
            End If
        End If

        '################### Press n Hold Restore Close and Open Option
        If rbKeyfob1.Checked Then
            If chkPressNHoldRes.Checked Then
                Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 8) = True 'Cl_PNHR = 1
                Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 9) = False 'OP_PNHR = 0
            Else
                Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 8) = False 'Cl_PNHR = 0
                Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 9) = False 'Op_PNHR = 0
            End If
        Else
            Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 8) = chkPressNHoldRes.Checked
            Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 9) = chkPressNHoldRes.Checked
        End If

        '################### Set Dead Time for Radio and DTMF Codes
        If cmbDebounceTimeCl1.SelectedIndex = 0 Then
            Structures.RadioData.MessageRepeatData.Hold_Off_FB(ChIndex, 8) = 0
            Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 8) = 0
        ElseIf cmbDebounceTimeCl1.SelectedIndex > 0 And cmbDebounceTimeCl1.SelectedIndex <= 5 Then
            Structures.RadioData.MessageRepeatData.Hold_Off_FB(ChIndex, 8) = 0
            Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 8) = cmbDebounceTimeCl1.SelectedIndex
        ElseIf cmbDebounceTimeCl1.SelectedIndex > 5 Then
            Structures.RadioData.MessageRepeatData.Hold_Off_FB(ChIndex, 8) = 1
            Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 8) = (cmbDebounceTimeCl1.SelectedIndex - 5)
        End If
        If cmbDebounceTimeOp1.SelectedIndex = 0 Then
            Structures.RadioData.MessageRepeatData.Hold_Off_FB(ChIndex, 9) = 0
            Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 9) = 0
        ElseIf cmbDebounceTimeOp1.SelectedIndex > 0 And cmbDebounceTimeOp1.SelectedIndex <= 5 Then
            Structures.RadioData.MessageRepeatData.Hold_Off_FB(ChIndex, 9) = 0
            Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 9) = cmbDebounceTimeOp1.SelectedIndex
        ElseIf cmbDebounceTimeOp1.SelectedIndex > 5 Then
            Structures.RadioData.MessageRepeatData.Hold_Off_FB(ChIndex, 9) = 1
            Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 9) = (cmbDebounceTimeOp1.SelectedIndex - 5)
        End If

        '############################# ERROR HANDLING SECTION FOR INPUT DATA #############################

        If rbDTMF1.Checked = True Then
            If rtbDTMF_1op.TextLength = 0 And rtbDTMF_1cl.TextLength = 0 Then
                MsgBox("Error saving form data...There is nothing in the boxes for DTMF." & vbCrLf & "Type in the DTMF code or select ""None"".", MsgBoxStyle.OkCancel, "Form System Error")
                Return (False)
            Else
                If rtbDTMF_1op.TextLength = 0 Then
                    Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = 0
                    For x = 1 To 9
                        Structures.RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
                    Next
                Else
                    Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = rtbDTMF_1op.TextLength
                    For x = 1 To rtbDTMF_1op.TextLength Step 1
                        ' Maps each key to its position in the list: "0" to "9" give 0 to 9, "*"
                        ' gives 10, "#" gives 11, and "A" to "D" give 12 to 15. InStr returns 0
                        ' for a character outside the list, which stores -1.
                        Structures.RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = InStr("0123456789*#ABCD", Mid(rtbDTMF_1op.Text, x, 1)) - 1
                    Next
                End If
                If rtbDTMF_1cl.TextLength = 0 Then
                    Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = 0
                    For x = 10 To 18
                        Structures.RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
                    Next
                Else
                    Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = rtbDTMF_1cl.TextLength
                    For x = 1 To rtbDTMF_1cl.TextLength
                        ' The open code fills slots from 1 and the close code fills slots from 11.
                        Structures.RadioData.DTMFCodeTable.DTMFData(ChIndex, x + 10) = InStr("0123456789*#ABCD", Mid(rtbDTMF_1cl.Text, x, 1)) - 1
                    Next
                End If
            End If
        Else
            Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = 0
            For x = 1 To 9
                Structures.RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
            Next
            Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = 0
            For x = 10 To 18
                Structures.RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
            Next
        End If

        If rbSelcall1.Checked = True Then
            ' And binds tighter than Or. This rejects the entry when both codes are empty, or when
            ' either code has 1 or 2 characters. One code may be empty if the other has 3 or more.
            If rtbSelcall_1op.TextLength = 0 And rtbSelcall_1cl.TextLength = 0 Or rtbSelcall_1op.TextLength > 0 And rtbSelcall_1op.TextLength < 3 Or rtbSelcall_1cl.TextLength > 0 And rtbSelcall_1cl.TextLength < 3 Then
                MsgBox("Error saving form data...Input ID Code must have 3 to 7 characters.", MsgBoxStyle.OkCancel, "Form System Error")
                Return (False)
            Else
                If rtbSelcall_1op.TextLength = 0 Then
                    Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = 0
                    For x = 1 To 7
                        Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
                    Next
                ElseIf rtbSelcall_1op.TextLength >= 3 Then
                    Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = rtbSelcall_1op.TextLength
                    ' The open ID code uses slots 1-7, and the close ID code uses slots 8-14 (x +
                    ' 7).
                    Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, 1) = CByte(Mid(rtbSelcall_1op.Text, 1, 1))
                    For x = 2 To rtbSelcall_1op.TextLength
                        ' A digit equal to the one before it is stored as 14 in its own slot. The
                        ' following character goes in the next slot, and the x += 1 skips it in
                        ' the loop. For example, "1223" is stored as 1, 2, 14, 3, and "222" as 2,
                        ' 14, 2. Each character goes through CByte, so non-digit text raises an
                        ' exception.
                        If Mid(rtbSelcall_1op.Text, (x - 1), 1) = Mid(rtbSelcall_1op.Text, x, 1) Then 'If two in a row of the same character is detected then
                            Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 14  'set this to character to *
                            x += 1
                            If x > rtbSelcall_1op.TextLength Then Exit For 'get the next character to save
                            Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, x) = CByte(Mid(rtbSelcall_1op.Text, x, 1))
                        Else
                            Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, x) = CByte(Mid(rtbSelcall_1op.Text, x, 1))
                        End If
                    Next
                End If
                If rtbSelcall_1cl.TextLength = 0 Then
                    Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = 0
                    For x = 8 To 14
                        Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
                    Next
                ElseIf rtbSelcall_1cl.TextLength >= 3 Then
                    Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = rtbSelcall_1cl.TextLength
                    Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, 8) = CByte(Mid(rtbSelcall_1cl.Text, 1, 1))
                    For x = 2 To rtbSelcall_1cl.TextLength
                        If Mid(rtbSelcall_1cl.Text, (x - 1), 1) = Mid(rtbSelcall_1cl.Text, x, 1) Then
                            Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, (x + 7)) = 14
                            x += 1
                            If x > rtbSelcall_1cl.TextLength Then Exit For 'get the next character to save
                            Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, (x + 7)) = CByte(Mid(rtbSelcall_1cl.Text, x, 1))
                        Else
                            Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, (x + 7)) = CByte(Mid(rtbSelcall_1cl.Text, x, 1))
                        End If
                    Next
                End If
            End If
        Else
            Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = 0
            For x = 1 To 7
                Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
            Next
            Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = 0
            For x = 8 To 14
                Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
            Next
        End If

        '############################# END OF ERROR SECTION ##################################################

        If rbANINone1.Checked Then
            Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) = 0
            For x = 1 To 9
                Structures.RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
            Next
            Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) = 0
            For x = 10 To 18
                Structures.RadioData.DTMFCodeTable.DTMFData(ChIndex, x) = 0
            Next
            Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) = 0
            For x = 1 To 7
                Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
            Next
            Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) = 0
            For x = 8 To 14
                Structures.RadioData.IDCodeTable.IDCodeData(ChIndex, x) = 0
            Next
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' Copies the power channel's form settings into row 4 of each table. It fails the same way as
    ''' ComitInputData, leaving earlier writes in place.
    ''' </summary>
    Public Function ComitPowerData() As Boolean
        Dim tempvar1 As Long

        '************************ Radio Channel Power Data *****************************************
        '******************* Input Channel Frequency **********************************************
        If cmbTxFrqTablePwr.SelectedIndex <> 0 Then
            Structures.RadioData.ChanStruct(4, 0) = 0
            Structures.RadioData.ChanStruct(4, 1) = cmbTxFrqTablePwr.SelectedIndex
        Else
            If chkWidebandINPUT.Checked Then
                Structures.RadioData.ChanStruct(4, 0) = (Fix(strToFreq(rtbTxFreqPwr.Text) / 256) And &HFF) + &H80
            Else
                Structures.RadioData.ChanStruct(4, 0) = (Fix(strToFreq(rtbTxFreqPwr.Text) / 256) And &HFF)
            End If
            Structures.RadioData.ChanStruct(4, 1) = strToFreq(rtbTxFreqPwr.Text) And &HFF
        End If
        Structures.RadioData.ChanStruct(4, 2) = 0 'Clear byte before setting bits as required
        tempvar1 = cmbTxSccPwr.SelectedIndex
        '**************************** Tx Channel Subaudible Carrier Code & Mode ******************************
        If tempvar1 > 51 Then
            Dim tempStr As String
            tempStr = Convert.ToInt32(Trim(Microsoft.VisualBasic.Right(cmbTxSccPwr.SelectedItem, 3)), 8)
            tempvar1 = CInt(&H8000 + CLng(tempStr))
            Structures.RadioData.ChanStruct(4, 2) = Fix(tempvar1 / 256) And &HFF
            Structures.RadioData.ChanStruct(4, 3) = tempvar1 And &HFF
        Else
            Structures.RadioData.ChanStruct(4, 2) = 0
            Structures.RadioData.ChanStruct(4, 3) = BinToBcd(tempvar1)
        End If
        If chkCompandPwr.Checked Then Structures.RadioData.ChanStruct(4, 2) = (Structures.RadioData.ChanStruct(4, 2) Or &H10)
        If chkTXAlertTonePwr.Checked Then Structures.RadioData.ChanStruct(4, 2) = (Structures.RadioData.ChanStruct(4, 2) Or &H20)
        If fwrev >= 32.13 Then
            If rbAlertToneLow.Checked Then Structures.RadioData.ChanStruct(4, 2) = (Structures.RadioData.ChanStruct(4, 2) Or &H8)
        End If
        If chkQCEncodePolPwr.Checked Then Structures.RadioData.ChanStruct(4, 2) = (Structures.RadioData.ChanStruct(4, 2) Or &H40)

        Structures.RadioData.MessageRepeatData.RepeatPhrase(4, 4) = cmbRepeatPhrasePwr.SelectedIndex
        Structures.RadioData.MessageRepeatData.TimeBetweenMsg(4, 4) = cmbTimeBetweenMsgPwr.SelectedIndex
        '############################# ERROR HANDLING SECTION FOR POWER DATA ############################################################

        If rbDTMFPower.Checked = True Then
            If rtbDTMF_Power.TextLength = 0 Then
                MsgBox("Error saving form data...There is nothing in the boxes for DTMF." & vbCrLf & "Type in the DTMF code or select ""None"".", MsgBoxStyle.OkCancel, "Form System Error")
                Return (False)
            Else
                ' The power channel has only one DTMF code, so only length entry 0 and slots from
                ' 1 are written here.
                Structures.RadioData.DTMFCodeTable.DTMFLen(4, 0) = rtbDTMF_Power.TextLength
                For x = 1 To rtbDTMF_Power.TextLength Step 1
                    Structures.RadioData.DTMFCodeTable.DTMFData(4, x) = InStr("0123456789*#ABCD", Mid(rtbDTMF_Power.Text, x, 1)) - 1
                Next
            End If
        Else
            Structures.RadioData.DTMFCodeTable.DTMFLen(4, 0) = 0
            For x = 1 To 9
                Structures.RadioData.DTMFCodeTable.DTMFData(4, x) = 0
            Next
        End If

        If rbSelcallPower.Checked = True Then
            ' Unlike the input channel, the power channel must have an ID code of at least 3
            ' characters when Selcall is chosen.
            If rtbSelcall_Power.TextLength = 0 Or rtbSelcall_Power.TextLength > 0 And rtbSelcall_Power.TextLength < 3 Then
                MsgBox("Error saving form data...Power ID Code must have 3 to 7 characters.", MsgBoxStyle.OkCancel, "Form System Error")
                Return (False)
            Else
                Structures.RadioData.IDCodeTable.IDCodeLen(4, 0) = rtbSelcall_Power.TextLength
                Structures.RadioData.IDCodeTable.IDCodeData(4, 1) = CByte(Mid(rtbSelcall_Power.Text, 1, 1))
                For x = 2 To rtbSelcall_Power.TextLength
                    If Mid(rtbSelcall_Power.Text, (x - 1), 1) = Mid(rtbSelcall_Power.Text, x, 1) Then 'If two in a row of the same character is detected then
                        Structures.RadioData.IDCodeTable.IDCodeData(4, x) = 14  'set this to character to *
                        x += 1
                        If x > rtbSelcall_Power.TextLength Then Exit For 'get the next character to save
                        Structures.RadioData.IDCodeTable.IDCodeData(4, x) = CByte(Mid(rtbSelcall_Power.Text, x, 1))
                    Else
                        Structures.RadioData.IDCodeTable.IDCodeData(4, x) = CByte(Mid(rtbSelcall_Power.Text, x, 1))
                    End If
                Next
            End If
        Else
            Structures.RadioData.IDCodeTable.IDCodeLen(4, 0) = 0
            For x = 1 To 7
                Structures.RadioData.IDCodeTable.IDCodeData(4, x) = 0
            Next
        End If

        '############################# END OF ERROR SECTION #################################################################################
        If rbANINonePower.Checked Then
            ' This also clears the second DTMF and ID halves of row 4, which the branches above
            ' never write.
            Structures.RadioData.DTMFCodeTable.DTMFLen(4, 0) = 0
            For x = 1 To 9
                Structures.RadioData.DTMFCodeTable.DTMFData(4, x) = 0
            Next
            Structures.RadioData.DTMFCodeTable.DTMFLen(4, 1) = 0
            For x = 10 To 18
                Structures.RadioData.DTMFCodeTable.DTMFData(4, x) = 0
            Next
            Structures.RadioData.IDCodeTable.IDCodeLen(4, 0) = 0
            For x = 1 To 7
                Structures.RadioData.IDCodeTable.IDCodeData(4, x) = 0
            Next
            Structures.RadioData.IDCodeTable.IDCodeLen(4, 1) = 0
            For x = 8 To 14
                Structures.RadioData.IDCodeTable.IDCodeData(4, x) = 0
            Next
        End If
        Return (True)
    End Function
#End Region

End Class
