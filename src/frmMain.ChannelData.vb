Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Functions"

   ''' <summary>
   ''' Copies one input channel's form settings into its row of the RadioData tables. It returns
   ''' False after the first failed check has shown its message. Entries written before that check
   ''' stay written.
   ''' </summary>
   Public Function ComitInputData() As Boolean
        Dim TxScc As Long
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
        TxScc = cmbTxScc1.SelectedIndex
        '**************************** Tx Channel Subaudible Carrier Code & Mode ******************************
        If TxScc > 51 Then
            Dim DqcCode As String
            ' The last three characters of the selected item are read as a base-8 number, and
            ' &H8000 marks this form. For example, "023" is 19, giving &H8013: byte 2 = &H80, byte
            ' 3 = &H13. The flag bits ORed in below sit alongside that &H80.
            DqcCode = Convert.ToInt32(Trim(Microsoft.VisualBasic.Right(cmbTxScc1.SelectedItem, 3)), 8)
            TxScc = &H8000 + CLng(DqcCode)
            Structures.RadioData.ChanStruct(ChIndex, 2) = Fix(TxScc / 256) And &HFF
            Structures.RadioData.ChanStruct(ChIndex, 3) = TxScc And &HFF
        Else
            Structures.RadioData.ChanStruct(ChIndex, 2) = 0
            ' Indices 0 to 51 go through BinToBcd with byte 2 left at 0.
            Structures.RadioData.ChanStruct(ChIndex, 3) = BinToBcd(TxScc)
        End If
        ' These flags are ORed in after byte 2 has been assigned by either branch above. Moving
        ' them earlier would lose them.
        If chkCompand1.Checked Then Structures.RadioData.ChanStruct(ChIndex, 2) = (Structures.RadioData.ChanStruct(ChIndex, 2) Or &H10)

        If chkTXAlertTone1.Checked Then Structures.RadioData.ChanStruct(ChIndex, 2) = (Structures.RadioData.ChanStruct(ChIndex, 2) Or &H20)
        ' Bit &H8 is only set when fwrev is at least 32.13.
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

        If CDbl(rtbHiAnaSetPt1.Text) > CDbl(rtbLoAnaSetPt1.Text) Then
            ' Maps 0-5 onto 0-255. For example, 2.5 gives 127.55, which CInt turns into 128. The
            ' text boxes convert implicitly, so non-numeric text raises an exception instead of
            ' returning False.
            Structures.RadioData.HiAnaSetPt(ChIndex) = CInt(((rtbHiAnaSetPt1.Text / 5) * 255) + 0.05)
            Structures.RadioData.LoAnaSetPt(ChIndex) = CInt(((rtbLoAnaSetPt1.Text / 5) * 255) + 0.05)
        Else
            MsgBox("Error saving form data...The High Analog Setpoint is less than the Low Analog Setpoint.", MsgBoxStyle.OkOnly, "Form System Error")
            Return (False)
        End If

        If rtbHyst1.Text < (rtbHiAnaSetPt1.Text - rtbLoAnaSetPt1.Text) Then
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
        ElseIf rbAnalog1.Checked Then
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
        Dim TxScc As Long

        '************************ Radio Channel Power Data *****************************************
        '******************* Input Channel Frequency **********************************************
        If cmbTxFrqTablePwr.SelectedIndex <> 0 Then
            Structures.RadioData.ChanStruct(4, 0) = 0
            Structures.RadioData.ChanStruct(4, 1) = cmbTxFrqTablePwr.SelectedIndex
        Else
            If chkWidebandPWR.Checked Then
                Structures.RadioData.ChanStruct(4, 0) = (Fix(strToFreq(rtbTxFreqPwr.Text) / 256) And &HFF) + &H80
            Else
                Structures.RadioData.ChanStruct(4, 0) = (Fix(strToFreq(rtbTxFreqPwr.Text) / 256) And &HFF)
            End If
            Structures.RadioData.ChanStruct(4, 1) = strToFreq(rtbTxFreqPwr.Text) And &HFF
        End If
        Structures.RadioData.ChanStruct(4, 2) = 0 'Clear byte before setting bits as required
        TxScc = cmbTxSccPwr.SelectedIndex
        '**************************** Tx Channel Subaudible Carrier Code & Mode ******************************
        If TxScc > 51 Then
            Dim DqcCode As String
            DqcCode = Convert.ToInt32(Trim(Microsoft.VisualBasic.Right(cmbTxSccPwr.SelectedItem, 3)), 8)
            TxScc = &H8000 + CLng(DqcCode)
            Structures.RadioData.ChanStruct(4, 2) = Fix(TxScc / 256) And &HFF
            Structures.RadioData.ChanStruct(4, 3) = TxScc And &HFF
        Else
            Structures.RadioData.ChanStruct(4, 2) = 0
            Structures.RadioData.ChanStruct(4, 3) = BinToBcd(TxScc)
        End If
        If chkCompandPwr.Checked Then Structures.RadioData.ChanStruct(4, 2) = (Structures.RadioData.ChanStruct(4, 2) Or &H10)
        If chkTXAlertTonePwr.Checked Then Structures.RadioData.ChanStruct(4, 2) = (Structures.RadioData.ChanStruct(4, 2) Or &H20)
        If fwrev >= 32.13 Then
            If rbAlertToneLowPwr.Checked Then Structures.RadioData.ChanStruct(4, 2) = (Structures.RadioData.ChanStruct(4, 2) Or &H8)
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

    ''' <summary>
    ''' The inverse of ComitInputData: fills the shared input controls of gbInput1 from row
    ''' ChanIndex - 1 of the RadioData tables. The callers set ChanIndex (1 to 4) first, and
    ''' LoadMainFormData then copies the controls into that grid column with UpdateGrid. RadioData
    ''' itself is not changed.
    ''' </summary>
    Public Sub Load_Input_Data()
        Dim ChIndex As Integer
        Dim Index As Integer
        Dim SingleMsg As Boolean

        ' The POS group handlers call this with whatever ChanIndex was set last, which may be the
        ' power options (5) or another screen (6, 7). Only the four input rows load here.
        If ChanIndex < 1 Or ChanIndex > 4 Then Exit Sub
        ' ChanIndex counts from 1, and the tables are indexed from 0.
        ChIndex = ChanIndex - 1

        ' Set while the combos change, so cmbTxFrqTable1_SelectedIndexChanged leaves the frequency
        ' text and the wideband box as they are loaded here.
        Loading = True

        '**************************** Input Channel Frequency *************************************************
        Index = FreqTableIndex(cmbTxFrqTable1, ChIndex)
        cmbTxFrqTable1.SelectedIndex = Index
        If Index <> 0 Then
            ' A table entry: the text and the wideband box as the combo's own handler sets them.
            rtbTxFreq1.Text = FormatFreq(Structures.RadioData.FreqTable(Index - 1))
            chkWidebandINPUT.Checked = CAN Or BC
            chkWidebandINPUT.Enabled = False
        Else
            ' The frequency word is bytes 0 and 1 without the wideband bit &H80 of byte 0.
            rtbTxFreq1.Text = freqToStr((Structures.RadioData.ChanStruct(ChIndex, 0) And &H7F) * 256 + Structures.RadioData.ChanStruct(ChIndex, 1))
            chkWidebandINPUT.Checked = (Structures.RadioData.ChanStruct(ChIndex, 0) And &H80) <> 0
        End If
        rtbTxFreq1.SelectionAlignment = HorizontalAlignment.Center

        '**************************** Tx Channel Subaudible Carrier Code & Mode ******************************
        ' cmbTxScc1_SelectedIndexChanged clears the polarity box for a QC code, so the box is
        ' loaded after the combo.
        cmbTxScc1.SelectedIndex = SccIndex(cmbTxScc1, ChIndex)
        chkQCEncodePol1.Checked = (Structures.RadioData.ChanStruct(ChIndex, 2) And &H40) <> 0
        chkCompand1.Checked = (Structures.RadioData.ChanStruct(ChIndex, 2) And &H10) <> 0
        chkTXAlertTone1.Checked = (Structures.RadioData.ChanStruct(ChIndex, 2) And &H20) <> 0
        If (Structures.RadioData.ChanStruct(ChIndex, 2) And &H8) <> 0 Then
            rbAlertToneLow.Checked = True
        Else
            rbAlertToneHigh.Checked = True
        End If
        ' Setting Checked raises no Click, so the alert tone panel is set up by calling the handler.
        chkTXAlertTone1_Click(chkTXAlertTone1, EventArgs.Empty)

        '################## Input Type (bits &H6 of byte 2)
        ' Press and Hold Reset is cleared first, because rbTermAlm1_CheckedChanged asks the user
        ' about it when it is set. The type handlers set up the latch controls and clear their
        ' values, so latching and Press and Hold Reset are loaded after them. A type that is
        ' already checked raises no CheckedChanged, so its handler is called instead.
        chkPressNHoldRes.Checked = False
        Select Case Structures.RadioData.ChanStruct(ChIndex, 2) And &H6
            Case &H6
                If rbKeyfob1.Checked Then rbKeyfob1_CheckedChanged(rbKeyfob1, EventArgs.Empty) Else rbKeyfob1.Checked = True
            Case &H4
                If rbTermAlm1.Checked Then rbTermAlm1_CheckedChanged(rbTermAlm1, EventArgs.Empty) Else rbTermAlm1.Checked = True
            Case &H2
                ' rbAnalog1 has a Click handler only.
                rbAnalog1.Checked = True
                rbAnalog1_Click(rbAnalog1, EventArgs.Empty)
            Case Else
                If rbContactClo1.Checked Then rbContactClo1_CheckedChanged(rbContactClo1, EventArgs.Empty) Else rbContactClo1.Checked = True
        End Select

        '################## Analog set points and hysteresis
        ' 0-255 back to 0-5 V with two decimals. ComitInputData's rounding turns these texts into
        ' the same bytes again.
        rtbHiAnaSetPt1.Text = Math.Round(Structures.RadioData.HiAnaSetPt(ChIndex) * 5 / 255, 2)
        rtbHiAnaSetPt1.SelectionAlignment = HorizontalAlignment.Center
        rtbLoAnaSetPt1.Text = Math.Round(Structures.RadioData.LoAnaSetPt(ChIndex) * 5 / 255, 2)
        rtbLoAnaSetPt1.SelectionAlignment = HorizontalAlignment.Center
        rtbHyst1.Text = Math.Round(Structures.RadioData.Hysteresis(ChIndex) * 5 / 255, 2)
        rtbHyst1.SelectionAlignment = HorizontalAlignment.Center

        '################## Latch/Toggle Close and Open Option (index 8 = closed, 9 = open)
        ' Analog and key fob inputs use the check boxes and the other types the option buttons;
        ' both sets are loaded.
        chkLatchClosed1.Checked = Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 8) <> 0
        chkLatchOpen1.Checked = Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 9) <> 0
        If Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 8) <> 0 Then
            rbLatchClosed1.Checked = True
        ElseIf Structures.RadioData.MessageRepeatData.Latch_Opt_FB(ChIndex, 9) <> 0 Then
            rbLatchOpen1.Checked = True
        Else
            rbLatchNone1.Checked = True
        End If

        '################### Press n Hold Restore
        ' ComitInputData sets index 8 alone for a key fob, and the latched side's index for the
        ' latch buttons.
        chkPressNHoldRes.Checked = Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 8) <> 0 Or Structures.RadioData.MessageRepeatData.PressNHoldRes(ChIndex, 9) <> 0
        ' The rest is what the latch and Press and Hold Reset handlers leave on the screen: the box
        ' is offered on a contact closure only while it latches, a key fob with the reset latches
        ' open only, and the reset keeps the debounce at Normal.
        If rbContactClo1.Checked Then chkPressNHoldRes.Enabled = rbLatchOpen1.Checked Or rbLatchClosed1.Checked
        If rbKeyfob1.Checked And chkPressNHoldRes.Checked Then chkLatchClosed1.Visible = False
        cmbDebounceTimeOp1.Enabled = Not chkPressNHoldRes.Checked
        cmbDebounceTimeCl1.Enabled = Not chkPressNHoldRes.Checked

        '################### Dead Time: Hold_Off 1-5 is a dwell, and Hold_Off_FB adds 5 for a holdoff
        If Structures.RadioData.MessageRepeatData.Hold_Off_FB(ChIndex, 8) <> 0 Then
            cmbDebounceTimeCl1.SelectedIndex = Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 8) + 5
        Else
            cmbDebounceTimeCl1.SelectedIndex = Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 8)
        End If
        If Structures.RadioData.MessageRepeatData.Hold_Off_FB(ChIndex, 9) <> 0 Then
            cmbDebounceTimeOp1.SelectedIndex = Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 9) + 5
        Else
            cmbDebounceTimeOp1.SelectedIndex = Structures.RadioData.MessageRepeatData.Hold_Off(ChIndex, 9)
        End If

        '################### Message repeat (closed in column 4 or 6, open in column 5 or 7)
        cmbRepeatPhraseCL1.SelectedIndex = Structures.RadioData.MessageRepeatData.RepeatPhrase(ChIndex, 4)
        cmbRepeatPhraseOP1.SelectedIndex = Structures.RadioData.MessageRepeatData.RepeatPhrase(ChIndex, 5)
        cmbTimeBetweenMsgCL1.SelectedIndex = Structures.RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 4)
        cmbTimeBetweenMsgOP1.SelectedIndex = Structures.RadioData.MessageRepeatData.TimeBetweenMsg(ChIndex, 5)
        cmbRepeatMsgCL1.SelectedIndex = Structures.RadioData.MessageRepeatData.RepeatMsg(ChIndex, 6)
        cmbRepeatMsgOP1.SelectedIndex = Structures.RadioData.MessageRepeatData.RepeatMsg(ChIndex, 7)

        '################### ANI: the open codes from slot 1, the closed codes from slot 11 (DTMF) or 8 (Selcall)
        rtbDTMF_1op.Text = DTMFCodeText(ChIndex, 1, Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0))
        rtbDTMF_1op.SelectionAlignment = HorizontalAlignment.Center
        rtbDTMF_1cl.Text = DTMFCodeText(ChIndex, 11, Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1))
        rtbDTMF_1cl.SelectionAlignment = HorizontalAlignment.Center
        rtbSelcall_1op.Text = SelcallCodeText(ChIndex, 1, Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 0))
        rtbSelcall_1op.SelectionAlignment = HorizontalAlignment.Center
        rtbSelcall_1cl.Text = SelcallCodeText(ChIndex, 8, Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 1))
        rtbSelcall_1cl.SelectionAlignment = HorizontalAlignment.Center
        If Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 0) > 0 Or Structures.RadioData.DTMFCodeTable.DTMFLen(ChIndex, 1) > 0 Then
            rbDTMF1.Checked = True
            rbDTMF1_Click(rbDTMF1, EventArgs.Empty)
        ElseIf Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 0) > 0 Or Structures.RadioData.IDCodeTable.IDCodeLen(ChIndex, 1) > 0 Then
            rbSelcall1.Checked = True
            rbSelcall1_Click(rbSelcall1, EventArgs.Empty)
        Else
            rbANINone1.Checked = True
            rbANINone1_Click(rbANINone1, EventArgs.Empty)
        End If

        '################### Voice messages
        ' Input n owns bits &H80 (closed) and &H40 (open) of Msg_Recorded, shifted right by 2(n - 1):
        ' the bits the message allocation handlers clear.
        rtbMsgInp_1_Cl_Rec.Text = IIf((Structures.RadioData.UserPrefs.Msg_Recorded And (&H80 >> (2 * ChIndex))) <> 0, "Yes", "No")
        rtbMsgInp_1_Cl_Rec.SelectionAlignment = HorizontalAlignment.Center
        rtbMsgInp_1_Op_Rec.Text = IIf((Structures.RadioData.UserPrefs.Msg_Recorded And (&H40 >> (2 * ChIndex))) <> 0, "Yes", "No")
        rtbMsgInp_1_Op_Rec.SelectionAlignment = HorizontalAlignment.Center
        ' The inputs in use share 24 seconds. An input with a single message gets its whole share,
        ' and one with both an open and a closed message half of it each, as chkSing_Both_1_Click
        ' and, for POS groups, rbGroupAB_Click work it out. An input not in use shows no time, as
        ' in Update_Times.
        Select Case ChIndex
            Case 0
                SingleMsg = chkSing_Both_1.Checked
            Case 1
                SingleMsg = chkSing_Both_2.Checked
            Case 2
                SingleMsg = chkSing_Both_3.Checked
            Case 3
                SingleMsg = chkSing_Both_4.Checked
        End Select
        If POSmodel Then SingleMsg = Not rbGroupAB.Checked
        If ChIndex > cmbNumInp.SelectedIndex Then
            rtbOpen_Time1.Text = ""
            rtbClosed_Time1.Text = ""
        ElseIf SingleMsg Then
            rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
            rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
        Else
            rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
            rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
        End If
        rtbOpen_Time1.SelectionAlignment = HorizontalAlignment.Center
        rtbClosed_Time1.SelectionAlignment = HorizontalAlignment.Center

        ' The labels follow the input type and Press and Hold Reset loaded above.
        DisplayLbls()
        Loading = False
    End Sub

    ''' <summary>
    ''' The inverse of ComitPowerData: fills gbPower from row 4 of the RadioData tables. RadioData
    ''' itself is not changed.
    ''' </summary>
    Public Sub Load_Power_Data()
        Dim Index As Integer

        ' cmbTxFrqTablePwr_SelectedIndexChanged has no Loading check, so the frequency text and the
        ' wideband box are loaded after the combo.
        Loading = True

        '******************* Power Channel Frequency **********************************************
        Index = FreqTableIndex(cmbTxFrqTablePwr, 4)
        cmbTxFrqTablePwr.SelectedIndex = Index
        If Index <> 0 Then
            rtbTxFreqPwr.Text = FormatFreq(Structures.RadioData.FreqTable(Index - 1))
            chkWidebandPWR.Checked = CAN Or BC
            chkWidebandPWR.Enabled = False
        Else
            rtbTxFreqPwr.Text = freqToStr((Structures.RadioData.ChanStruct(4, 0) And &H7F) * 256 + Structures.RadioData.ChanStruct(4, 1))
            chkWidebandPWR.Checked = (Structures.RadioData.ChanStruct(4, 0) And &H80) <> 0
        End If
        rtbTxFreqPwr.SelectionAlignment = HorizontalAlignment.Center

        '**************************** Tx Channel Subaudible Carrier Code & Mode ******************************
        cmbTxSccPwr.SelectedIndex = SccIndex(cmbTxSccPwr, 4)
        chkQCEncodePolPwr.Checked = (Structures.RadioData.ChanStruct(4, 2) And &H40) <> 0
        chkCompandPwr.Checked = (Structures.RadioData.ChanStruct(4, 2) And &H10) <> 0
        chkTXAlertTonePwr.Checked = (Structures.RadioData.ChanStruct(4, 2) And &H20) <> 0
        If (Structures.RadioData.ChanStruct(4, 2) And &H8) <> 0 Then
            rbAlertToneLowPwr.Checked = True
        Else
            rbAlertToneHighPwr.Checked = True
        End If
        chkTXAlertTonePwr_Click(chkTXAlertTonePwr, EventArgs.Empty)

        cmbRepeatPhrasePwr.SelectedIndex = Structures.RadioData.MessageRepeatData.RepeatPhrase(4, 4)
        cmbTimeBetweenMsgPwr.SelectedIndex = Structures.RadioData.MessageRepeatData.TimeBetweenMsg(4, 4)

        '################### ANI: one code each, from slot 1
        rtbDTMF_Power.Text = DTMFCodeText(4, 1, Structures.RadioData.DTMFCodeTable.DTMFLen(4, 0))
        rtbDTMF_Power.SelectionAlignment = HorizontalAlignment.Center
        rtbSelcall_Power.Text = SelcallCodeText(4, 1, Structures.RadioData.IDCodeTable.IDCodeLen(4, 0))
        rtbSelcall_Power.SelectionAlignment = HorizontalAlignment.Center
        ' rbDTMFPower_Enter and rbSelcallPower_Enter also move the focus, so the boxes are switched
        ' here the way they switch them.
        If Structures.RadioData.DTMFCodeTable.DTMFLen(4, 0) > 0 Then
            rbDTMFPower.Checked = True
            rtbSelcall_Power.Visible = False : lblSelcall_Power.Visible = False
            rtbSelcall_Power.Enabled = False
            rtbDTMF_Power.Enabled = True
            rtbDTMF_Power.Visible = True : lblDTMF_Power.Visible = True
        ElseIf Structures.RadioData.IDCodeTable.IDCodeLen(4, 0) > 0 Then
            rbSelcallPower.Checked = True
            rtbDTMF_Power.Enabled = False : rtbDTMF_Power.Visible = False
            lblDTMF_Power.Visible = False
            rtbSelcall_Power.Visible = True : lblSelcall_Power.Visible = True
            rtbSelcall_Power.Enabled = True
        Else
            rbANINonePower.Checked = True
            rbANINonePower_Click(rbANINonePower, EventArgs.Empty)
        End If

        '################### Voice messages
        ' Messages 8 (low battery), 9 (power fail) and &HA (location 1) keep their recorded flags in
        ' Msg_Recorded2 (EEPROM 154), taken here in the order of Msg_Recorded: an even message at
        ' &H40 of its pair of bits, an odd one at &H80, so 8 is &H40, 9 is &H80 and &HA is &H10.
        rtbMsgLoBatRec.Text = IIf((Structures.RadioData.UserPrefs.Msg_Recorded2 And &H40) <> 0, "Yes", "No")
        rtbMsgLoBatRec.SelectionAlignment = HorizontalAlignment.Center
        rtbMsgPwrFailRec.Text = IIf((Structures.RadioData.UserPrefs.Msg_Recorded2 And &H80) <> 0, "Yes", "No")
        rtbMsgPwrFailRec.SelectionAlignment = HorizontalAlignment.Center
        rtbMsgLocRec.Text = IIf((Structures.RadioData.UserPrefs.Msg_Recorded2 And &H10) <> 0, "Yes", "No")
        rtbMsgLocRec.SelectionAlignment = HorizontalAlignment.Center

        Loading = False
    End Sub

    ''' <summary>
    ''' The frequency table index that channel row Row holds for the combo cmbTable: byte 0 at zero
    ''' with byte 1 one of the combo's table entries. Any other row holds a frequency word, and 0
    ''' ("None") is returned.
    ''' </summary>
    Private Function FreqTableIndex(ByVal cmbTable As ComboBox, ByVal Row As Integer) As Integer
        If Structures.RadioData.ChanStruct(Row, 0) = 0 And Structures.RadioData.ChanStruct(Row, 1) < cmbTable.Items.Count Then
            Return Structures.RadioData.ChanStruct(Row, 1)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The QC/DQC combo index that bytes 2 and 3 of channel row Row select. With bit &amp;H80 of
    ''' byte 2 set it is the DQC item whose last three characters, read as octal, give (byte 2 And
    ''' 1) * 256 + byte 3, or -1 when no item does. Otherwise byte 3 holds the QC index in BCD, so
    ''' &amp;H12 is index 12.
    ''' </summary>
    Private Function SccIndex(ByVal cmbScc As ComboBox, ByVal Row As Integer) As Integer
        Dim Code As Integer
        If (Structures.RadioData.ChanStruct(Row, 2) And &H80) <> 0 Then
            Code = (Structures.RadioData.ChanStruct(Row, 2) And &H1) * 256 + Structures.RadioData.ChanStruct(Row, 3)
            For Index As Integer = 52 To cmbScc.Items.Count - 1
                If Convert.ToInt32(Trim(Microsoft.VisualBasic.Right(cmbScc.Items(Index), 3)), 8) = Code Then Return Index
            Next
            Return -1
        End If
        Return (Structures.RadioData.ChanStruct(Row, 3) \ 16) * 10 + (Structures.RadioData.ChanStruct(Row, 3) And &HF)
    End Function

    ''' <summary>
    ''' Text of a DTMF code: Count digits of row Row from DTMFData(Row, First). Each digit is its
    ''' position in "0123456789*#ABCD", as the Comit functions store it.
    ''' </summary>
    Private Function DTMFCodeText(ByVal Row As Integer, ByVal First As Integer, ByVal Count As Integer) As String
        Dim Code As String = ""
        For x As Integer = First To First + Count - 1
            Code &= Mid("0123456789*#ABCD", Structures.RadioData.DTMFCodeTable.DTMFData(Row, x) + 1, 1)
        Next
        Return Code
    End Function

    ''' <summary>
    ''' Text of a Selcall ID code: Count digits of row Row from IDCodeData(Row, First). A stored 14
    ''' is the same digit again, the way the Comit functions store a repeated digit, so 1, 2, 14, 3
    ''' reads "1223".
    ''' </summary>
    Private Function SelcallCodeText(ByVal Row As Integer, ByVal First As Integer, ByVal Count As Integer) As String
        Dim Code As String = ""
        For x As Integer = First To First + Count - 1
            If Structures.RadioData.IDCodeTable.IDCodeData(Row, x) = 14 Then
                Code &= Microsoft.VisualBasic.Right(Code, 1)
            Else
                Code &= CStr(Structures.RadioData.IDCodeTable.IDCodeData(Row, x))
            End If
        Next
        Return Code
    End Function
#End Region

End Class
