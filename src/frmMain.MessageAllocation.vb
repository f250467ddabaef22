' Undoes pending edits when a settings panel is cancelled, and recomputes each of four inputs'
' message time when its allocation check box or the group option changes. A time slot is 24
' divided by the input count picked in cmbNumInp (SelectedIndex + 1). The slot stays whole when
' the input's box is checked, or when rbGroupAB is unchecked, and is halved otherwise. The four
' check box handlers follow one pattern: they warn once per input through the Datachanged flags,
' load that input via ChanIndex and Load_Input_Data, reset its recorded fields, and clear its two
' bits in RadioData.UserPrefs.Msg_Recorded; on refusal the box is put back from its
' Curr_chkSing_Both flag. Update_Times and Update_TimesPOS copy the shared editor boxes into
' column INDEX - 1 of DataGridView1 rows 24, 25 and 29.
Option Explicit On

Imports System.IO.Ports
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves edit mode. The main group comes back: gbMain_2 on the expanded model, reloaded at
    ''' ChanIndex 1, and gbMain otherwise. The menu strip is restored, the OK/Cancel strip is
    ''' hidden, and then the open editor panel is undone. Panels are tested in a fixed order, so
    ''' only the first visible one among power, ProgID and Selcall is handled, and gbInput1 is
    ''' hidden when none of them is visible. EnableMenus runs last on every path.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        If ExpandedModel = True Then
            gbMain_2.Visible = True
            ChanIndex = 1
            gbFreq_2.Text = "Radio Operation"
            Load_Expanded_Data()
        Else
            gbMain.Visible = True
        End If
        MenuStrip1.Visible = True
        tlpOK_Cancel.Visible = False
        ' The power panel is only hidden; no values are put back for it here.
        If gbPower.Visible = True Then ' Power Settings Only
            gbPower.Visible = False
        ElseIf gbProgID.Visible = True Then
            gbProgID.Visible = False
            ' FINGER in the radio data and its text box both go back to OldValueFinger, so
            ' whatever was typed is dropped.
            RadioData.Hidden.FINGER = OldValueFinger
            rtbFinger.Text = OldValueFinger
            rtbFinger.SelectionAlignment = HorizontalAlignment.Center
        ElseIf gbSelcall.Visible = True Then
            ' The ID code boxes are refilled from RadioData.IDCodeTable instead of being saved,
            ' which discards typed changes. Boxes 0 to 9 take entries 0 to 9 and rtbIDCodeE takes
            ' entry 14; entries 10 to 13 are not shown here.
            rtbIDCode0.Text = RadioData.IDCodeTable.IDCODE(0)
            rtbIDCode0.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode1.Text = RadioData.IDCodeTable.IDCODE(1)
            rtbIDCode1.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode2.Text = RadioData.IDCodeTable.IDCODE(2)
            rtbIDCode2.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode3.Text = RadioData.IDCodeTable.IDCODE(3)
            rtbIDCode3.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode4.Text = RadioData.IDCodeTable.IDCODE(4)
            rtbIDCode4.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode5.Text = RadioData.IDCodeTable.IDCODE(5)
            rtbIDCode5.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode6.Text = RadioData.IDCodeTable.IDCODE(6)
            rtbIDCode6.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode7.Text = RadioData.IDCodeTable.IDCODE(7)
            rtbIDCode7.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode8.Text = RadioData.IDCodeTable.IDCODE(8)
            rtbIDCode8.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCode9.Text = RadioData.IDCodeTable.IDCODE(9)
            rtbIDCode9.SelectionAlignment = HorizontalAlignment.Center
            rtbIDCodeE.Text = RadioData.IDCodeTable.IDCODE(14)
            rtbIDCodeE.SelectionAlignment = HorizontalAlignment.Center
            ' The stored delay is scaled by 1000 / 32. For example, 16 gives Int(16 / 32 * 1000) =
            ' 500. The top value 255 would give 7968, so it is shown as "8000" instead. A stored 0
            ' gives 0, which is raised to 1, so the box never shows zero.
            If RadioData.IDCodeTable.IDDelay = 255 Then
                rtbIDDelay.Text = "8000"
            Else
                rtbIDDelay.Text = Int(RadioData.IDCodeTable.IDDelay / 32 * 1000)
                If CDbl(rtbIDDelay.Text) <= 0 Then
                    rtbIDDelay.Text = 1
                End If
            End If
            ' Same conversion for the duration: 8 shows 250, 255 shows "8000" and 0 shows 1.
            If RadioData.IDCodeTable.IDDuration = 255 Then
                rtbIDDuration.Text = "8000"
            Else
                rtbIDDuration.Text = Int(RadioData.IDCodeTable.IDDuration / 32 * 1000)
                If CDbl(rtbIDDuration.Text) <= 0 Then
                    rtbIDDuration.Text = 1
                End If
            End If
            gbSelcall.Visible = False
        Else
            ' Fallback when no other panel is open: the input editor is hidden without restoring
            ' any of its values.
            gbInput1.Visible = False
        End If
        EnableMenus()
    End Sub

    ' November 14, 2012
    Public Sub chkSing_Both_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSing_Both_1.Click
        ' By the time Click runs, the click has already flipped Checked, so chkSing_Both_1.Checked
        ' holds the new choice. Until Datachanged1 is set, the user is warned that Input 1's
        ' messages must be reprogrammed. Cancel puts the box back from Curr_chkSing_Both_1, and OK
        ' commits the change.
        Dim response As Integer
        Dim style As MsgBoxStyle
        ' vbCritical + vbOKCancel shows an error icon with OK and Cancel buttons, so the reply can
        ' only be Ok or Cancel.
        style = vbCritical + vbOKCancel
        ' response starts at MsgBoxResult.Ok, so once Datachanged1 is set the warning is skipped
        ' and the change goes ahead as if OK had been pressed.
        response = MsgBoxResult.Ok
        If Not Datachanged1 Then response = MsgBox("Selecting this will change the message allocation for Input 1. Any programmed messages" & vbNewLine & _
            "for Input 1 will have to be reprogrammed. Click ""OK"" to accept changes or ""Cancel"".", style, "Message Allocation Changed")
        If response = MsgBoxResult.Ok Then
            ' With Datachanged1 set, later clicks on this box go straight through without the
            ' warning.
            Datachanged1 = True
            ' ChanIndex is set before Load_Input_Data runs. The recorded fields are written after
            ' the load, so "No" replaces whatever the load put in those boxes.
            ChanIndex = 1
            Load_Input_Data()
            rtbMsgInp_1_Cl_Rec.Text = "No"
            rtbMsgInp_1_Cl_Rec.SelectionAlignment = HorizontalAlignment.Center
            rtbMsgInp_1_Op_Rec.Text = "No"
            rtbMsgInp_1_Op_Rec.SelectionAlignment = HorizontalAlignment.Center
            ' Checked gives both the open and the closed message the full slot of 24 / input
            ' count, while unchecked halves it. With cmbNumInp at index 1 (two inputs) that is "12
            ' Seconds" checked and "6 Seconds" unchecked; at index 3 it is 6 and 3.
            If chkSing_Both_1.Checked = True Then
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                ' Records the accepted state so that a later Cancel on this box can restore it.
                Curr_chkSing_Both_1 = True
            Else
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                Curr_chkSing_Both_1 = False
            End If
            rtbOpen_Time1.SelectionAlignment = HorizontalAlignment.Center
            rtbClosed_Time1.SelectionAlignment = HorizontalAlignment.Center
            UpdateGrid()

            ' Clears bits &H80 and &H40 of Msg_Recorded, the pair belonging to Input 1. Each Xor
            ' runs only when its bit is set, so a bit that is already clear stays clear.
            If (RadioData.UserPrefs.Msg_Recorded And &H80) = &H80 Then
                RadioData.UserPrefs.Msg_Recorded = RadioData.UserPrefs.Msg_Recorded Xor &H80
            End If
            If (RadioData.UserPrefs.Msg_Recorded And &H40) = &H40 Then
                RadioData.UserPrefs.Msg_Recorded = RadioData.UserPrefs.Msg_Recorded Xor &H40
            End If
        Else
            ' Cancel path. Checked flipped with the click, so it is set back to the last accepted
            ' value and nothing else changes.
            chkSing_Both_1.Checked = Curr_chkSing_Both_1
        End If
    End Sub
    '/*****************************************************************************/
    'November 14, 2012
    Private Sub chkSing_Both_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSing_Both_2.Click
        ' Input 2's version of the handler. It warns until Datachanged2 is set, loads input 2
        ' through ChanIndex, and fills the same rtbMsgInp_1 and rtbOpen_Time1/rtbClosed_Time1
        ' boxes that input 1's handler uses. Unlike input 1's handler, it also calls UpdateGrid
        ' once more at the end, on both the OK and the Cancel path.
        Dim response As Integer
        Dim style As MsgBoxStyle

        style = vbCritical + vbOKCancel
        response = MsgBoxResult.Ok
        If Not Datachanged2 Then response = MsgBox("Selecting this will change the message allocation for Input 2. Any programmed messages" & vbNewLine & _
               "for Input 2 will have to be reprogrammed. Click ""OK"" to accept changes or ""Cancel"".", style, "Message Allocation Changed")
        If response = MsgBoxResult.Ok Then
            Datachanged2 = True
            ChanIndex = 2
            Load_Input_Data()
            rtbMsgInp_1_Cl_Rec.Text = "No"
            rtbMsgInp_1_Cl_Rec.SelectionAlignment = HorizontalAlignment.Center
            rtbMsgInp_1_Op_Rec.Text = "No"
            rtbMsgInp_1_Op_Rec.SelectionAlignment = HorizontalAlignment.Center
            If chkSing_Both_2.Checked = True Then
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                Curr_chkSing_Both_2 = True
            Else
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                Curr_chkSing_Both_2 = False
            End If
            UpdateGrid()

            ' Input 2 owns bits &H20 and &H10 of Msg_Recorded; both are cleared only if set.
            If (RadioData.UserPrefs.Msg_Recorded And &H20) = &H20 Then
                RadioData.UserPrefs.Msg_Recorded = RadioData.UserPrefs.Msg_Recorded Xor &H20
            End If
            If (RadioData.UserPrefs.Msg_Recorded And &H10) = &H10 Then
                RadioData.UserPrefs.Msg_Recorded = RadioData.UserPrefs.Msg_Recorded Xor &H10
            End If
        Else
            ' Restores the last accepted state when the warning is cancelled.
            chkSing_Both_2.Checked = Curr_chkSing_Both_2
        End If
        UpdateGrid()
    End Sub
    '/*****************************************************************************/
    ' November 14, 2012
    Private Sub chkSing_Both_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSing_Both_3.Click
        ' Input 3's handler has the same shape as input 2's, including the final UpdateGrid on
        ' both paths. It is keyed to Datachanged3, ChanIndex 3 and Curr_chkSing_Both_3.
        Dim response As Integer
        Dim style As MsgBoxStyle

        style = vbCritical + vbOKCancel
        response = MsgBoxResult.Ok
        If Not Datachanged3 Then response = MsgBox("Selecting this will change the message allocation for Input 3. Any programmed messages" & vbNewLine & _
         "for Input 3 will have to be reprogrammed. Click ""OK"" to accept changes or ""Cancel"".", style, "Message Allocation Changed")
        If response = MsgBoxResult.Ok Then
            Datachanged3 = True
            ChanIndex = 3
            Load_Input_Data()
            rtbMsgInp_1_Cl_Rec.Text = "No"
            rtbMsgInp_1_Cl_Rec.SelectionAlignment = HorizontalAlignment.Center
            rtbMsgInp_1_Op_Rec.Text = "No"
            rtbMsgInp_1_Op_Rec.SelectionAlignment = HorizontalAlignment.Center
            If chkSing_Both_3.Checked = True Then
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                Curr_chkSing_Both_3 = True
            Else
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                Curr_chkSing_Both_3 = False
            End If
            UpdateGrid()

            ' Input 3 owns bits &H8 and &H4 of Msg_Recorded.
            If (RadioData.UserPrefs.Msg_Recorded And &H8) = &H8 Then
                RadioData.UserPrefs.Msg_Recorded = RadioData.UserPrefs.Msg_Recorded Xor &H8
            End If
            If (RadioData.UserPrefs.Msg_Recorded And &H4) = &H4 Then
                RadioData.UserPrefs.Msg_Recorded = RadioData.UserPrefs.Msg_Recorded Xor &H4
            End If

        Else
            chkSing_Both_3.Checked = Curr_chkSing_Both_3
        End If
        UpdateGrid()
    End Sub
    '/*****************************************************************************/
    ' November 14, 2012
    Private Sub chkSing_Both_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSing_Both_4.Click
        ' Input 4's handler is keyed to Datachanged4 and ChanIndex 4. Like input 1's handler, it
        ' calls UpdateGrid only on the OK path.
        Dim response As Integer
        Dim style As MsgBoxStyle

        style = vbCritical + vbOKCancel
        response = MsgBoxResult.Ok
        If Not Datachanged4 Then response = MsgBox("Selecting this will change the message allocation for Input 4. Any programmed messages" & vbNewLine & _
             "for Input 4 will have to be reprogrammed. Click ""OK"" to accept changes or ""Cancel"".", style, "Message Allocation Changed")
        If response = MsgBoxResult.Ok Then
            Datachanged4 = True
            ChanIndex = 4
            Load_Input_Data()
            rtbMsgInp_1_Cl_Rec.Text = "No"
            rtbMsgInp_1_Cl_Rec.SelectionAlignment = HorizontalAlignment.Center
            rtbMsgInp_1_Op_Rec.Text = "No"
            rtbMsgInp_1_Op_Rec.SelectionAlignment = HorizontalAlignment.Center
            If chkSing_Both_4.Checked = True Then
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                Curr_chkSing_Both_4 = True
            Else
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                rtbClosed_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                Curr_chkSing_Both_4 = False
            End If
            UpdateGrid()

            ' Input 4 owns the lowest two bits of Msg_Recorded, &H2 and &H1.
            If (RadioData.UserPrefs.Msg_Recorded And &H2) = &H2 Then
                RadioData.UserPrefs.Msg_Recorded = RadioData.UserPrefs.Msg_Recorded Xor &H2
            End If
            If (RadioData.UserPrefs.Msg_Recorded And &H1) = &H1 Then
                RadioData.UserPrefs.Msg_Recorded = RadioData.UserPrefs.Msg_Recorded Xor &H1
            End If
        Else
            chkSing_Both_4.Checked = Curr_chkSing_Both_4
        End If
    End Sub
    '/*****************************************************************************/
    ' November 14, 2012
    ' June 27, 2013
    Private Sub Update_Times(ByVal INDEX As Byte, ByVal Enab As Byte)
        ' Recomputes the open time for input INDEX (1 to 4) from that input's check box, then
        ' copies the editor's open-recorded, closed-recorded and open-time text into rows 24, 25
        ' and 29 of column INDEX - 1. Input 1 is always computed, while inputs 2 to 4 get a blank
        ' time when Enab is not 1. Any other INDEX changes nothing. The matching Curr_chkSing_Both
        ' flag is refreshed as well, so a later Cancel in a click handler restores this state.
        If INDEX = 1 Then
            If chkSing_Both_1.Checked = True Then
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                Curr_chkSing_Both_1 = True
            Else
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                Curr_chkSing_Both_1 = False
            End If
            ' Because the column is INDEX - 1, input 1 lands in column 0. Only the open time
            ' reaches row 29; rtbClosed_Time1 is not written to the grid.
            DataGridView1.Rows(24).Cells(INDEX - 1).Value = rtbMsgInp_1_Op_Rec.Text
            DataGridView1.Rows(25).Cells(INDEX - 1).Value = rtbMsgInp_1_Cl_Rec.Text
            DataGridView1.Rows(29).Cells(INDEX - 1).Value = rtbOpen_Time1.Text
        Else
            If INDEX = 2 Then
                If Enab = 1 Then
                    If chkSing_Both_2.Checked = True Then
                        rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                        Curr_chkSing_Both_2 = True
                    Else
                        rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                        Curr_chkSing_Both_2 = False
                    End If
                Else
                    ' When Enab is not 1 the time is left empty, and that empty text is what row
                    ' 29 receives.
                    rtbOpen_Time1.Text = ""
                End If
                DataGridView1.Rows(24).Cells(INDEX - 1).Value = rtbMsgInp_1_Op_Rec.Text
                DataGridView1.Rows(25).Cells(INDEX - 1).Value = rtbMsgInp_1_Cl_Rec.Text
                DataGridView1.Rows(29).Cells(INDEX - 1).Value = rtbOpen_Time1.Text
            Else
                If INDEX = 3 Then
                    If Enab = 1 Then
                        If chkSing_Both_3.Checked = True Then
                            rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                            Curr_chkSing_Both_3 = True
                        Else
                            rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                            Curr_chkSing_Both_3 = False
                        End If
                    Else
                        rtbOpen_Time1.Text = ""
                    End If
                    DataGridView1.Rows(24).Cells(INDEX - 1).Value = rtbMsgInp_1_Op_Rec.Text
                    DataGridView1.Rows(25).Cells(INDEX - 1).Value = rtbMsgInp_1_Cl_Rec.Text
                    DataGridView1.Rows(29).Cells(INDEX - 1).Value = rtbOpen_Time1.Text
                Else
                    If INDEX = 4 Then
                        If Enab = 1 Then
                            If chkSing_Both_4.Checked = True Then
                                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                                Curr_chkSing_Both_4 = True
                            Else
                                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                                Curr_chkSing_Both_4 = False
                            End If
                        Else
                            rtbOpen_Time1.Text = ""
                        End If
                        DataGridView1.Rows(24).Cells(INDEX - 1).Value = rtbMsgInp_1_Op_Rec.Text
                        DataGridView1.Rows(25).Cells(INDEX - 1).Value = rtbMsgInp_1_Cl_Rec.Text
                        DataGridView1.Rows(29).Cells(INDEX - 1).Value = rtbOpen_Time1.Text
                    End If
                End If
            End If
        End If
    End Sub
    '/*****************************************************************************/
    ' May 19, 2013
    ' June 28, 2013
    Private Sub Update_TimesPOS(ByVal INDEX As Byte, ByVal Enab As Byte)
        ' Does the same grid update as Update_Times, but the slot length follows the single
        ' rbGroupAB option instead of each input's check box. Unchecked gives 24 / input count and
        ' checked halves it. The number also goes into rtbGrpMsgLen without " Seconds": for
        ' example, 8 with three inputs, or 4 when rbGroupAB is checked. The Curr_chkSing_Both
        ' flags are not touched here.
        If INDEX = 1 Then
            If rbGroupAB.Checked = False Then
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                ' rtbGrpMsgLen receives the bare number, so any code that reads it back as a value
                ' does not have to strip a unit suffix.
                rtbGrpMsgLen.Text = 24 / (cmbNumInp.SelectedIndex + 1)
                rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
            Else
                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                rtbGrpMsgLen.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2
                rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
            End If
            DataGridView1.Rows(24).Cells(INDEX - 1).Value = rtbMsgInp_1_Op_Rec.Text
            DataGridView1.Rows(25).Cells(INDEX - 1).Value = rtbMsgInp_1_Cl_Rec.Text
            DataGridView1.Rows(29).Cells(INDEX - 1).Value = rtbOpen_Time1.Text
        Else
            If INDEX = 2 Then
                If Enab = 1 Then
                    If rbGroupAB.Checked = False Then
                        rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                        rtbGrpMsgLen.Text = 24 / (cmbNumInp.SelectedIndex + 1)
                        rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
                    Else
                        rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                        rtbGrpMsgLen.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2
                        rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
                    End If
                Else
                    ' With Enab not 1, only the open time is blanked; rtbGrpMsgLen keeps whatever
                    ' value it last held.
                    rtbOpen_Time1.Text = ""
                End If
                DataGridView1.Rows(24).Cells(INDEX - 1).Value = rtbMsgInp_1_Op_Rec.Text
                DataGridView1.Rows(25).Cells(INDEX - 1).Value = rtbMsgInp_1_Cl_Rec.Text
                DataGridView1.Rows(29).Cells(INDEX - 1).Value = rtbOpen_Time1.Text
            Else
                If INDEX = 3 Then
                    If Enab = 1 Then
                        If rbGroupAB.Checked = False Then
                            rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                            rtbGrpMsgLen.Text = 24 / (cmbNumInp.SelectedIndex + 1)
                            rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
                        Else
                            rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                            rtbGrpMsgLen.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2
                            rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
                        End If
                    Else
                        rtbOpen_Time1.Text = ""
                    End If
                    DataGridView1.Rows(24).Cells(INDEX - 1).Value = rtbMsgInp_1_Op_Rec.Text
                    DataGridView1.Rows(25).Cells(INDEX - 1).Value = rtbMsgInp_1_Cl_Rec.Text
                    DataGridView1.Rows(29).Cells(INDEX - 1).Value = rtbOpen_Time1.Text
                Else
                    ' An INDEX outside 1 to 4 falls through every test, and the grid is left
                    ' unchanged.
                    If INDEX = 4 Then
                        If Enab = 1 Then
                            If rbGroupAB.Checked = False Then
                                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) & " Seconds"
                                rtbGrpMsgLen.Text = 24 / (cmbNumInp.SelectedIndex + 1)
                                rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
                            Else
                                rtbOpen_Time1.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2 & " Seconds"
                                rtbGrpMsgLen.Text = 24 / (cmbNumInp.SelectedIndex + 1) / 2
                                rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
                            End If
                        Else
                            rtbOpen_Time1.Text = ""
                        End If
                        DataGridView1.Rows(24).Cells(INDEX - 1).Value = rtbMsgInp_1_Op_Rec.Text
                        DataGridView1.Rows(25).Cells(INDEX - 1).Value = rtbMsgInp_1_Cl_Rec.Text
                        DataGridView1.Rows(29).Cells(INDEX - 1).Value = rtbOpen_Time1.Text
                    End If
                End If
            End If
        End If
    End Sub
    '/*****************************************************************************/


End Class
