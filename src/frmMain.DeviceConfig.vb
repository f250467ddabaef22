' Loads device settings into the main form's configuration controls and lays them out for the
' current model and channel. LoadRadioOpt copies values from RadioData.UserPrefs into the controls
' and decodes the Inp_Msgs bit mask. It then calls DisplayLbls, which shows, hides, relabels and
' enables controls from RQAmodel, POSmodel, rbKeyfob1, chkPressNHoldRes and ChanIndex, and finally
' reloads tool tips. UpdateGrid writes the selected channel's control values into column ChanIndex
' - 1 of DataGridView1 and shades the input columns by the cmbNumInp selection. EnterFreq filters
' keystrokes in a frequency text box and inserts the decimal point automatically.
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
#Region "DEVICE CONFIG (BASIC)"
	''' <summary>
	''' Picks one of three layouts. RQA hides the message, strobe and input groups and shows
	''' Assist/Reset labels in place of Open/Closed. Otherwise a keyfob input swaps the Open/Closed
	''' labels for per-channel keyfob labels. Without a keyfob, POS relabels the two sides Group A/B
	''' and STD uses OPEN/CLOSED. Most visibility flags are set in each branch, so it can be re-run
	''' after any option changes, but panel Enabled states are reset only in the non-keyfob branch.
	''' </summary>
	Sub DisplayLbls()
		If RQAmodel Then
			gbMsgCfg.Visible = False
			gbPowerStrobe.Visible = False
			chkEPFAFB.Visible = False
			gbInput1Type.Visible = False
			gbAnalogSet1.Visible = False
			gbInOP1.Visible = False
			lblANIOpen.Visible = False
			lblANIAssist.Visible = True
			lblANIClosed.Visible = False
			lblANIReset.Visible = True
			lblMsgRepOp.Visible = False
			lblMsgRepAssist.Visible = True
			lblMsgRepCl1.Visible = False
			lblMsgRepReset.Visible = True
			lblVMOpen.Visible = False
			lblVMAssist.Visible = True
			lblVMClosed.Visible = False
			lblVMReset.Visible = True
			lblInputOpClosed.Visible = False
			lblInputOpReset.Visible = True
			lblInputOpOpen.Visible = False
			lblInputOpAssist.Visible = True
			chkSupressMsg.Visible = False
			rbLatchOpen1.Visible = False
			chkLatchOpen1.Visible = False
			lblANIKeyCl.Visible = False
			lblANIKeyOp.Visible = False
			lblInputOpKeyfobOp.Visible = False
			lblInputOpKeyfobCl.Visible = False
			lblMsgRepKeyfobOp.Visible = False
			lblMsgRepKeyfobCl.Visible = False
			lblVMKeyfobOp.Visible = False
			lblVMKeyfobCl.Visible = False
			' The Open/Closed labels are hidden here, yet their text is reset so no Group A/B text
			' from a POS layout stays on them.
			lblANIOpen.Text = "OPEN"
			lblANIClosed.Text = "CLOSED"
			lblMsgRepOp.Text = "OPEN"
			lblMsgRepCl1.Text = "CLOSED"
			lblVMOpen.Text = "OPEN"
			lblVMClosed.Text = "CLOSED"
			lblInputOpClosed.Text = "CLOSED"
			lblInputOpOpen.Text = "OPEN"
		Else 'POS or STD
			gbMsgCfg.Visible = True
			gbPowerStrobe.Visible = True
			chkEPFAFB.Visible = True
			gbInput1Type.Visible = True
			gbAnalogSet1.Visible = True
			gbInOP1.Visible = True
			lblANIOpen.Visible = True
			lblANIAssist.Visible = False
			lblANIClosed.Visible = True
			lblANIReset.Visible = False
			lblMsgRepOp.Visible = True
			lblMsgRepAssist.Visible = False
			lblMsgRepCl1.Visible = True
			lblMsgRepReset.Visible = False
			lblVMOpen.Visible = True
			lblVMAssist.Visible = False
			lblVMClosed.Visible = True
			lblVMReset.Visible = False
			lblInputOpClosed.Visible = True
			lblInputOpReset.Visible = False
			lblInputOpOpen.Visible = True
			lblInputOpAssist.Visible = False
			chkSupressMsg.Visible = True
			' Latch captions and the Latch Open enable state are reset to defaults first; the
			' keyfob cases below may overwrite them for the selected channel.
			chkLatchOpen1.Text = "Latch Open"
			chkLatchClosed1.Text = "Latch Closed"
			chkLatchOpen1.Enabled = True
			If rbKeyfob1.Checked Then ' if the input type is Keyfob
				lblANIKeyCl.Visible = True
				lblANIKeyOp.Visible = True
				lblInputOpKeyfobOp.Visible = True
				lblInputOpKeyfobCl.Visible = True
				lblMsgRepKeyfobOp.Visible = True
				lblMsgRepKeyfobCl.Visible = True
				lblVMKeyfobOp.Visible = True
				lblVMKeyfobCl.Visible = True

				' Channel N (1 to 4) maps to keyfob buttons 2N-1 for the open side and 2N for the
				' closed side, e.g. ChanIndex 3 gives KEYFOB-5 and KEYFOB-6. With press-and-hold
				' reset checked, the closed side is labelled as reset message 2N and Latch Open is
				' disabled.
				Select Case ChanIndex
					Case 1
						lblANIKeyOp.Text = "RENVERA-KEYFOB-1"
						lblInputOpKeyfobOp.Text = "RENVERA-KEYFOB-1"
						lblMsgRepKeyfobOp.Text = "RENVERA-KEYFOB-1"
						lblVMKeyfobOp.Text = "RENVERA-KEYFOB-1"
						chkLatchOpen1.Text = "Latch on KEYFOB-1"
						chkLatchClosed1.Text = "Latch on KEYFOB-2"
						If chkPressNHoldRes.Checked Then
							lblANIKeyCl.Text = "Reset Message-2"
							lblInputOpKeyfobCl.Text = "Reset Message-2"
							lblMsgRepKeyfobCl.Text = "Reset Message-2"
							lblVMKeyfobCl.Text = "Reset Message-2"
							chkLatchOpen1.Enabled = False
						Else
							lblANIKeyCl.Text = "RENVERA-KEYFOB-2"
							lblInputOpKeyfobCl.Text = "RENVERA-KEYFOB-2"
							lblMsgRepKeyfobCl.Text = "RENVERA-KEYFOB-2"
							lblVMKeyfobCl.Text = "RENVERA-KEYFOB-2"
						End If

					Case 2
						lblANIKeyOp.Text = "RENVERA-KEYFOB-3"
						lblInputOpKeyfobOp.Text = "RENVERA-KEYFOB-3"
						lblMsgRepKeyfobOp.Text = "RENVERA-KEYFOB-3"
						lblVMKeyfobOp.Text = "RENVERA-KEYFOB-3"
						chkLatchOpen1.Text = "Latch on KEYFOB-3"
						chkLatchClosed1.Text = "Latch on KEYFOB-4"
						If chkPressNHoldRes.Checked Then
							lblANIKeyCl.Text = "Reset Message-4"
							lblInputOpKeyfobCl.Text = "Reset Message-4"
							lblMsgRepKeyfobCl.Text = "Reset Message-4"
							lblVMKeyfobCl.Text = "Reset Message-4"
							chkLatchOpen1.Enabled = False
						Else
							lblANIKeyCl.Text = "RENVERA-KEYFOB-4"
							lblInputOpKeyfobCl.Text = "RENVERA-KEYFOB-4"
							lblMsgRepKeyfobCl.Text = "RENVERA-KEYFOB-4"
							lblVMKeyfobCl.Text = "RENVERA-KEYFOB-4"
						End If

					Case 3
						lblANIKeyOp.Text = "RENVERA-KEYFOB-5"
						lblInputOpKeyfobOp.Text = "RENVERA-KEYFOB-5"
						lblMsgRepKeyfobOp.Text = "RENVERA-KEYFOB-5"
						lblVMKeyfobOp.Text = "RENVERA-KEYFOB-5"
						chkLatchOpen1.Text = "Latch on KEYFOB-5"
						chkLatchClosed1.Text = "Latch on KEYFOB-6"
						If chkPressNHoldRes.Checked Then
							lblANIKeyCl.Text = "Reset Message-6"
							lblInputOpKeyfobCl.Text = "Reset Message-6"
							lblMsgRepKeyfobCl.Text = "Reset Message-6"
							lblVMKeyfobCl.Text = "Reset Message-6"
							chkLatchOpen1.Enabled = False
						Else
							lblANIKeyCl.Text = "RENVERA-KEYFOB-6"
							lblInputOpKeyfobCl.Text = "RENVERA-KEYFOB-6"
							lblMsgRepKeyfobCl.Text = "RENVERA-KEYFOB-6"
							lblVMKeyfobCl.Text = "RENVERA-KEYFOB-6"
						End If

					Case 4
						lblANIKeyOp.Text = "RENVERA-KEYFOB-7"
						lblInputOpKeyfobOp.Text = "RENVERA-KEYFOB-7"
						lblMsgRepKeyfobOp.Text = "RENVERA-KEYFOB-7"
						lblVMKeyfobOp.Text = "RENVERA-KEYFOB-7"
						chkLatchOpen1.Text = "Latch on KEYFOB-7"
						chkLatchClosed1.Text = "Latch on KEYFOB-8"
						If chkPressNHoldRes.Checked Then
							lblANIKeyCl.Text = "Reset Message-8"
							lblInputOpKeyfobCl.Text = "Reset Message-8"
							lblMsgRepKeyfobCl.Text = "Reset Message-8"
							lblVMKeyfobCl.Text = "Reset Message-8"
							chkLatchOpen1.Enabled = False
						Else
							lblANIKeyCl.Text = "RENVERA-KEYFOB-8"
							lblInputOpKeyfobCl.Text = "RENVERA-KEYFOB-8"
							lblMsgRepKeyfobCl.Text = "RENVERA-KEYFOB-8"
							lblVMKeyfobCl.Text = "RENVERA-KEYFOB-8"
						End If

					' Channel 5 sets no keyfob text, so the keyfob labels keep whatever text an
					' earlier call gave them.
					Case 5

				End Select

				' In keyfob mode the plain Open/Closed labels and the latch-open radio button are
				' hidden, leaving only the keyfob labels in view.
				lblANIOpen.Visible = False
				lblANIClosed.Visible = False
				lblMsgRepOp.Visible = False
				lblMsgRepCl1.Visible = False
				lblVMOpen.Visible = False
				lblVMClosed.Visible = False
				lblInputOpClosed.Visible = False
				lblInputOpOpen.Visible = False
				rbLatchOpen1.Visible = False
			Else
				lblANIKeyCl.Visible = False
				lblANIKeyOp.Visible = False
				lblInputOpKeyfobOp.Visible = False
				lblInputOpKeyfobCl.Visible = False
				lblMsgRepKeyfobOp.Visible = False
				lblMsgRepKeyfobCl.Visible = False
				lblVMKeyfobOp.Visible = False
				lblVMKeyfobCl.Visible = False
				' Every side is re-enabled first so that a group choice or model from a previous
				' call does not leave a panel disabled.
				pnlANIOpen.Enabled = True
				pnlInOPOpen.Enabled = True
				pnlMsgRepOpen.Enabled = True
				pnlVoiceMsgOpen.Enabled = True
				chkLatchOpen1.Enabled = True
				pnlANIClosed.Enabled = True
				pnlInOPClosed.Enabled = True
				pnlMsgRepClose.Enabled = True
				pnlVoiceMsgClose.Enabled = True
				chkLatchClosed1.Enabled = True
				gbInput1Type.Enabled = True
				gbAnalogSet1.Enabled = True
				' POS treats the two sides as Group A and Group B and turns off the input type and
				' analog set-point boxes, which do not apply to it.
				If POSmodel Then 'If device is POS
					lblANIOpen.Text = "Group A"
					lblANIClosed.Text = "Group B"
					lblMsgRepOp.Text = "Group A"
					lblMsgRepCl1.Text = "Group B"
					lblVMOpen.Text = "Group A"
					lblVMClosed.Text = "Group B"
					lblInputOpClosed.Text = "Group B"
					lblInputOpOpen.Text = "Group A"
					gbInput1Type.Enabled = False
					gbAnalogSet1.Enabled = False

					' When only one group is selected, the other group's panels and latch box are
					' disabled. With rbGroupAB checked, neither branch runs and both sides stay
					' enabled.
					If rbGroupA.Checked Then
						pnlANIClosed.Enabled = False
						pnlInOPClosed.Enabled = False
						pnlMsgRepClose.Enabled = False
						pnlVoiceMsgClose.Enabled = False
						chkLatchClosed1.Enabled = False
					ElseIf rbGroupB.Checked Then
						pnlANIOpen.Enabled = False
						pnlInOPOpen.Enabled = False
						pnlMsgRepOpen.Enabled = False
						pnlVoiceMsgOpen.Enabled = False
						chkLatchOpen1.Enabled = False
					End If
				Else 'If device is STD
					lblANIOpen.Text = "OPEN"
					lblANIClosed.Text = "CLOSED"
					lblMsgRepOp.Text = "OPEN"
					lblMsgRepCl1.Text = "CLOSED"
					lblVMOpen.Text = "OPEN"
					lblVMClosed.Text = "CLOSED"
					lblInputOpClosed.Text = "CLOSED"
					lblInputOpOpen.Text = "OPEN"
				End If
			End If
		End If

		' Tool tips are reloaded on each call, after the labels and visibility have changed.
		Load_Tool_Tips()
	End Sub
	''' <summary>
	''' Copies the stored preferences into the controls, so RadioData must already hold the device
	''' settings. The group radios and per-input check boxes are cleared first, so a previous load
	''' leaves nothing checked where the bit mask has no bit set.
	''' </summary>
	Sub LoadRadioOpt()
		rtbCustID.Text = RadioData.UserPrefs.EECust

		lblModel.Text = "Model:  " & ModelDescription
		If RQAmodel Then
			gbMsgCfg.Visible = False
			gbPowerStrobe.Visible = False
			chkEPFAFB.Visible = False
			gbInput1Type.Visible = False
			gbAnalogSet1.Visible = False
			gbInOP1.Visible = False
			chkAppPwrBattMsg.Text = "Append battery message"
		Else ' POS or STD
			gbMsgCfg.Visible = True
			gbPowerStrobe.Visible = True
			chkEPFAFB.Visible = True
			gbInput1Type.Visible = True
			gbAnalogSet1.Visible = True
			gbInOP1.Visible = True
		End If

		rbGroupA.Checked = False
		rbGroupB.Checked = False
		rbGroupAB.Checked = False
		chkSing_Both_1.Checked = False
		chkSing_Both_2.Checked = False
		chkSing_Both_3.Checked = False
		chkSing_Both_4.Checked = False

		If POSmodel Then
			' For POS, bits &H1 and &H2 of Inp_Msgs select groups. Inp_Msgs = 3 checks rbGroupAB,
			' 1 checks rbGroupA, 2 checks rbGroupB, and 0 leaves all three unchecked.
			If ((RadioData.UserPrefs.Inp_Msgs And &H1) = &H1 And (RadioData.UserPrefs.Inp_Msgs And &H2) = &H2) Then
				rbGroupAB.Checked = True
			Else
				rbGroupA.Checked = IIf((RadioData.UserPrefs.Inp_Msgs And &H1) <> 0, True, False)
				rbGroupB.Checked = IIf((RadioData.UserPrefs.Inp_Msgs And &H2) <> 0, True, False)
			End If
		Else
			' For other models, bits &H20, &H10, &H8 and &H4 map in that order to chkSing_Both_1
			' through chkSing_Both_4, e.g. Inp_Msgs = &H24 checks boxes 1 and 4.
			chkSing_Both_1.Checked = IIf((RadioData.UserPrefs.Inp_Msgs And &H20) <> 0, True, False)
			chkSing_Both_2.Checked = IIf((RadioData.UserPrefs.Inp_Msgs And &H10) <> 0, True, False)
			chkSing_Both_3.Checked = IIf((RadioData.UserPrefs.Inp_Msgs And &H8) <> 0, True, False)
			chkSing_Both_4.Checked = IIf((RadioData.UserPrefs.Inp_Msgs And &H4) <> 0, True, False)
		End If
		If RQAmodel Then
			' RQA always shows index 0. currentNumInp is updated only for other models, so on RQA
			' it keeps its former value.
			cmbNumInp.SelectedIndex = 0
		Else ' POS or STD
			cmbNumInp.SelectedIndex = RadioData.UserPrefs.NumInp
			currentNumInp = cmbNumInp.SelectedIndex
		End If
		chkSupressMsg.Checked = RadioData.UserPrefs.SupressMsg
		' PS_Time decides how DelBeforeBeep is shown. When it is set, the value is shown as stored
		' next to rbPS1s; otherwise the stored count is divided by 4, so 10 shows as 2.5.
		If RadioData.UserPrefs.PS_Time Then
			rbPS1s.Checked = True
			rtbMsgDlyTX.Text = (RadioData.UserPrefs.DelBeforeBeep)
		Else
			rbPS250ms.Checked = True
			rtbMsgDlyTX.Text = (RadioData.UserPrefs.DelBeforeBeep / 4)
		End If
		rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center

		chkAppPwrBattMsg.Checked = RadioData.UserPrefs.AppPwrBattMsg

		chkEnLocMsg.Checked = RadioData.UserPrefs.EnLocationMsg

		chkEPFAFB.Checked = RadioData.UserPrefs.EPFAFB
		chkLBFAFB.Checked = RadioData.UserPrefs.LBFAFB

		' The append-battery option is usable only when chkLBFAFB or chkEPFAFB is checked.
		' Otherwise it is also unchecked, overriding the stored AppPwrBattMsg.
		If chkLBFAFB.Checked = True Or chkEPFAFB.Checked = True Then
			chkAppPwrBattMsg.Enabled = True
		Else
			chkAppPwrBattMsg.Enabled = False
			chkAppPwrBattMsg.Checked = False
		End If
		' DisplayLbls runs last because its layout reads the model flags and group radio buttons
		' set above.
		DisplayLbls()
	End Sub
	''' <summary>
	''' Index n of cmbNumInp turns grid columns 1 through n white and leaves the rest light gray,
	''' e.g. index 2 whitens columns 1 and 2 and grays column 3. Column 0 is never shaded here. The
	''' current channel's values are then written into its own column.
	''' </summary>
	Private Sub UpdateGrid()
		' Update input labels
		For Row As Integer = 0 To DataGridView1.RowCount - 1
			If cmbNumInp.SelectedIndex = 0 Then
				DataGridView1.Item(1, Row).Style.BackColor = Color.LightGray
				DataGridView1.Item(2, Row).Style.BackColor = Color.LightGray
				DataGridView1.Item(3, Row).Style.BackColor = Color.LightGray
			ElseIf cmbNumInp.SelectedIndex = 1 Then
				DataGridView1.Item(1, Row).Style.BackColor = Color.White
				DataGridView1.Item(2, Row).Style.BackColor = Color.LightGray
				DataGridView1.Item(3, Row).Style.BackColor = Color.LightGray
			ElseIf cmbNumInp.SelectedIndex = 2 Then
				DataGridView1.Item(1, Row).Style.BackColor = Color.White
				DataGridView1.Item(2, Row).Style.BackColor = Color.White
				DataGridView1.Item(3, Row).Style.BackColor = Color.LightGray
			ElseIf cmbNumInp.SelectedIndex = 3 Then
				DataGridView1.Item(1, Row).Style.BackColor = Color.White
				DataGridView1.Item(2, Row).Style.BackColor = Color.White
				DataGridView1.Item(3, Row).Style.BackColor = Color.White
			End If
		Next

		' The per-input check boxes follow the same count: box 2 needs index 1 or more, box 3
		' needs 2 or more, and box 4 needs 3. Box 1 is not touched.
		If cmbNumInp.SelectedIndex = 0 Then
			chkSing_Both_2.Enabled = False
			chkSing_Both_3.Enabled = False
			chkSing_Both_4.Enabled = False
		ElseIf cmbNumInp.SelectedIndex = 1 Then
			chkSing_Both_2.Enabled = True
			chkSing_Both_3.Enabled = False
			chkSing_Both_4.Enabled = False
		ElseIf cmbNumInp.SelectedIndex = 2 Then
			chkSing_Both_2.Enabled = True
			chkSing_Both_3.Enabled = True
			chkSing_Both_4.Enabled = False
		ElseIf cmbNumInp.SelectedIndex = 3 Then
			chkSing_Both_2.Enabled = True
			chkSing_Both_3.Enabled = True
			chkSing_Both_4.Enabled = True
		End If

		' Channel 1 fills column 0 and channel 5, the power payload, fills column 4.
		Dim I As Byte = ChanIndex - 1
		If (ChanIndex >= 1) And (ChanIndex <= 4) Then
			DataGridView1.Rows(0).Cells(I).Value = rtbTxFreq1.Text
			DataGridView1.Rows(1).Cells(I).Value = cmbTxScc1.SelectedItem
			DataGridView1.Rows(2).Cells(I).Value = IIf(chkQCEncodePol1.Checked = True, "Yes", "No")
			DataGridView1.Rows(3).Cells(I).Value = rtbSelcall_1op.Text
			DataGridView1.Rows(4).Cells(I).Value = rtbSelcall_1cl.Text
			DataGridView1.Rows(5).Cells(I).Value = rtbDTMF_1op.Text
			DataGridView1.Rows(6).Cells(I).Value = rtbDTMF_1cl.Text
			DataGridView1.Rows(7).Cells(I).Value = IIf(chkCompand1.Checked = True, "Yes", "No")
			' When fwrev is 32.13 or more, the alert-tone row shows High, Low or None; for lower
			' fwrev it shows Yes or No.
			If fwrev >= 32.13 Then
				If chkTXAlertTone1.Checked = True Then
					DataGridView1.Rows(8).Cells(I).Value = IIf(rbAlertToneHigh.Checked = True, "High", "Low")
				Else
					DataGridView1.Rows(8).Cells(I).Value = "None"
				End If
			Else
				DataGridView1.Rows(8).Cells(I).Value = IIf(chkTXAlertTone1.Checked = True, "Yes", "No")

			End If
			If rbContactClo1.Checked = True Then
				DataGridView1.Rows(9).Cells(I).Value = rbContactClo1.Text
			ElseIf rbAnalog1.Checked = True Then
				DataGridView1.Rows(9).Cells(I).Value = rbAnalog1.Text
			ElseIf rbTermAlm1.Checked = True Then
				DataGridView1.Rows(9).Cells(I).Value = rbTermAlm1.Text
			ElseIf rbKeyfob1.Checked = True Then
				DataGridView1.Rows(9).Cells(I).Value = rbKeyfob1.Text
			End If
			DataGridView1.Rows(10).Cells(I).Value = rtbHiAnaSetPt1.Text
			DataGridView1.Rows(11).Cells(I).Value = rtbLoAnaSetPt1.Text
			DataGridView1.Rows(12).Cells(I).Value = rtbHyst1.Text
			DataGridView1.Rows(14).Cells(I).Value = cmbDebounceTimeOp1.SelectedItem
			DataGridView1.Rows(15).Cells(I).Value = cmbDebounceTimeCl1.SelectedItem
			' The latch row wording depends on the input type. Analog shows Open, Closed, Both or
			' None. Keyfob names the button instead, and other types read the latch radio buttons.
			If rbAnalog1.Checked Then
				If chkLatchOpen1.Checked And chkLatchClosed1.Checked Then
					DataGridView1.Rows(16).Cells(I).Value = "Both"
				ElseIf chkLatchOpen1.Checked Then
					DataGridView1.Rows(16).Cells(I).Value = "Open"
				ElseIf chkLatchClosed1.Checked Then
					DataGridView1.Rows(16).Cells(I).Value = "Closed"
				Else
					DataGridView1.Rows(16).Cells(I).Value = "None"
				End If
			ElseIf rbKeyfob1.Checked Then
				If chkLatchOpen1.Checked And chkLatchClosed1.Checked Then
					DataGridView1.Rows(16).Cells(I).Value = "Both"
				ElseIf chkLatchOpen1.Checked Then
					' The addition runs before the & concatenation, so ChanIndex 2 gives KEYFOB-3
					' here and KEYFOB-4 on the closed branch below.
					DataGridView1.Rows(16).Cells(I).Value = "KEYFOB-" & ChanIndex + ChanIndex - 1
				ElseIf chkLatchClosed1.Checked Then
					DataGridView1.Rows(16).Cells(I).Value = "KEYFOB-" & ChanIndex + ChanIndex
				Else
					DataGridView1.Rows(16).Cells(I).Value = "None"
				End If
			ElseIf rbLatchOpen1.Checked = True Then
				DataGridView1.Rows(16).Cells(I).Value = "Open"
			ElseIf rbLatchClosed1.Checked = True Then
				DataGridView1.Rows(16).Cells(I).Value = "Closed"
			Else
				DataGridView1.Rows(16).Cells(I).Value = "None"
			End If
			DataGridView1.Rows(17).Cells(I).Value = IIf(chkPressNHoldRes.Checked = True, "Yes", "No")
			' Rows come in open/closed pairs: rows 18, 20 and 22 take the open-side combo values
			' and rows 19, 21 and 23 take the closed-side ones.
			DataGridView1.Rows(19).Cells(I).Value = cmbRepeatPhraseCL1.SelectedItem
			DataGridView1.Rows(18).Cells(I).Value = cmbRepeatPhraseOP1.SelectedItem
			DataGridView1.Rows(21).Cells(I).Value = cmbRepeatMsgCL1.SelectedItem
			DataGridView1.Rows(20).Cells(I).Value = cmbRepeatMsgOP1.SelectedItem
			DataGridView1.Rows(23).Cells(I).Value = cmbTimeBetweenMsgCL1.SelectedItem
			DataGridView1.Rows(22).Cells(I).Value = cmbTimeBetweenMsgOP1.SelectedItem
			DataGridView1.Rows(24).Cells(I).Value = rtbMsgInp_1_Op_Rec.Text
			DataGridView1.Rows(25).Cells(I).Value = rtbMsgInp_1_Cl_Rec.Text
			DataGridView1.Rows(29).Cells(I).Value = rtbOpen_Time1.Text
			' For POS, only channel 1 copies a number into rtbGrpMsgLen. Val reads the leading
			' numeric part of the first 20 characters of rtbOpen_Time1, so "12 s" gives 12.
			If POSmodel And I = 0 Then
				rtbGrpMsgLen.Text = Val(Mid(rtbOpen_Time1.Text, 1, 20))
				rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
			End If
		ElseIf ChanIndex = 5 Then ' If user toggle the Power Failure Payload tab
			DataGridView1.Rows(0).Cells(I).Value = rtbTxFreqPwr.Text
			DataGridView1.Rows(1).Cells(I).Value = cmbTxSccPwr.SelectedItem
			DataGridView1.Rows(2).Cells(I).Value = IIf(chkQCEncodePolPwr.Checked = True, "Yes", "No")
			DataGridView1.Rows(3).Cells(I).Value = rtbSelcall_Power.Text
			DataGridView1.Rows(5).Cells(I).Value = rtbDTMF_Power.Text
			DataGridView1.Rows(7).Cells(I).Value = IIf(chkCompandPwr.Checked = True, "Yes", "No")
			If fwrev >= 32.13 Then
				If chkTXAlertTonePwr.Checked = True Then
					DataGridView1.Rows(8).Cells(I).Value = IIf(rbAlertToneHighPwr.Checked = True, "High", "Low")
				Else
					DataGridView1.Rows(8).Cells(I).Value = "None"
				End If
			Else
				DataGridView1.Rows(8).Cells(I).Value = IIf(chkTXAlertTonePwr.Checked = True, "Yes", "No")
			End If
			DataGridView1.Rows(18).Cells(I).Value = cmbRepeatPhrasePwr.SelectedItem
			DataGridView1.Rows(22).Cells(I).Value = cmbTimeBetweenMsgPwr.SelectedItem
			DataGridView1.Rows(26).Cells(I).Value = rtbMsgLoBatRec.Text
			DataGridView1.Rows(27).Cells(I).Value = rtbMsgPwrFailRec.Text
			DataGridView1.Rows(28).Cells(I).Value = rtbMsgLocRec.Text
			DataGridView1.Rows(29).Cells(I).Value = rtb_LoBat_Time.Text
		End If
	End Sub
	''' <summary>
	''' Keystroke filter for a frequency box, called from KeyPress handlers. Backspace passes
	''' through. Enter is cleared and the box is handed to EnterFreqCR. A second "." is blocked, and
	''' any other non-digit is marked handled so it is dropped.
	''' </summary>
	Sub EnterFreq(ByRef e As System.Windows.Forms.KeyPressEventArgs, ByRef sender As System.Windows.Forms.RichTextBox)
		Dim j As Integer
		Select Case e.KeyChar
			Case Chr(Windows.Forms.Keys.Back)
			Case Chr(Windows.Forms.Keys.Enter)
				e.KeyChar = ""
				Call EnterFreqCR(sender)
			Case "."c
				If InStr(1, sender.Text, ".", CompareMethod.Text) <> 0 Then
					e.KeyChar = ""
				End If
			Case Else
				j = sender.SelectionStart
				' A decimal point is inserted once the caret reaches position 3 with none present,
				' so typing 1, 2, 3, 4 gives "123.4". Tracing "123" with the caret at 3: Left
				' gives "123", Right gives "", the text becomes "123." and the caret moves to 4.
				' The insert happens before the digit check, so even a rejected key at that
				' position adds the point.
				If j = 3 And InStr(1, sender.Text, ".", CompareMethod.Text) = 0 Then
					sender.Text = Strings.Left(sender.Text, j) & "." & Strings.Right(sender.Text, Len(sender.Text) - j)
					sender.SelectionAlignment = HorizontalAlignment.Center
					j = 4
					sender.SelectionStart = j
					If sender.SelectionLength > 0 Then
						sender.SelectionLength -= 1
					End If
				End If
				If Not Char.IsDigit(e.KeyChar) Then
					e.Handled = True
				End If
		End Select
	End Sub
#End Region
End Class
