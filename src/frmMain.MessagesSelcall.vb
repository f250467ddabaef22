' Handles the message-allocation, message play/record, Selcall ID-code and text-entry controls of
' the main form. Choosing the number of inputs rewrites the message timing through Update_Times or
' Update_TimesPOS, clears the recorded flag and recolours the grid columns. Play and record
' handlers put a message number in usboutBuf(2). Play then sends command byte &H61 with DoUSBWrite
' followed by DoUSBRead, while record only shows RecMsg, which picks up the byte already in
' usboutBuf(2). Text boxes share one pattern: Enter saves OldValue, KeyPress filters keys and
' restores OldValue on Escape, and Enter or Leave validates and rounds the value.
Imports System.Threading
Imports System.Media
Imports SimpleUSB
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Drawing.Printing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmbNumInp_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumInp.SelectionChangeCommitted
        Dim iMsg As Integer 'OK - Cancel MsgBox variable
        ' OkCancel with Critical gives a two-button warning, so iMsg can only be Ok or Cancel when
        ' the prompt is shown.
        Dim Msg_Flags As MsgBoxStyle = MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical 'Type of message to be displayed in Msgbox presented to "USER"
        ' Starts as MsgBoxResult.Ok. When DataChanged is already True no prompt is shown and the
        ' change is applied as if OK was clicked.
        iMsg = MsgBoxResult.Ok
        ' The POS branch calls Update_TimesPOS and leaves the chkSing_Both check boxes alone; the
        ' other branch also enables or clears those boxes.
        If POSmodel Then 'is it the POS model?
            'Message to be displayed in Msgbox presented to "USER"
            If DataChanged = False Then
                ' The prompt appears only the first time data is changed, so later changes before
                ' programming go through without asking again.
                iMsg = MsgBox("Selecting this will change the message allocation. Any programmed Group Message" _
                        & vbCrLf & "will have to be re-recorded. Click ""OK"" to accept changes or ""Cancel"".", Msg_Flags, "Message Allocation Changed")
            End If
            If iMsg = MsgBoxResult.Ok Then 'User selected to change message allocation                   
                DataChanged = True
                ' Clearing Msg_Recorded and showing "No" for input 1 marks every stored recording
                ' as invalid, because the allocation it was recorded under no longer holds.
                RadioData.UserPrefs.Msg_Recorded = 0
                rtbMsgInp_1_Op_Rec.Text = "No" : rtbMsgInp_1_Cl_Rec.Text = "No"
                ' currentNumInp holds the last accepted index so that a later Cancel can restore
                ' it.
                currentNumInp = cmbNumInp.SelectedIndex
                ' SelectedIndex + 1 inputs get a time of 1 and the rest get 0. For example, index
                ' 2 sets inputs 1 to 3 to 1 and input 4 to 0.
                If cmbNumInp.SelectedIndex = 0 Then
                    Update_TimesPOS(1, 1)
                    Update_TimesPOS(2, 0)
                    Update_TimesPOS(3, 0)
                    Update_TimesPOS(4, 0)
                ElseIf cmbNumInp.SelectedIndex = 1 Then
                    Update_TimesPOS(1, 1)
                    Update_TimesPOS(2, 1)
                    Update_TimesPOS(3, 0)
                    Update_TimesPOS(4, 0)
                ElseIf cmbNumInp.SelectedIndex = 2 Then
                    Update_TimesPOS(1, 1)
                    Update_TimesPOS(2, 1)
                    Update_TimesPOS(3, 1)
                    Update_TimesPOS(4, 0)
                ElseIf cmbNumInp.SelectedIndex = 3 Then
                    Update_TimesPOS(1, 1)
                    Update_TimesPOS(2, 1)
                    Update_TimesPOS(3, 1)
                    Update_TimesPOS(4, 1)
                End If
            Else
                ' Setting SelectedIndex in code does not raise SelectionChangeCommitted again, so
                ' the restore does not re-enter this handler. The grid recolouring below then uses
                ' the restored index.
                cmbNumInp.SelectedIndex = currentNumInp 'reset table back to original value
            End If
        Else
            'Message to be displayed in Msgbox presented to "USER"
            If DataChanged = False Then
                iMsg = MsgBox("Selecting this will change the message allocation. Any programmed Input message" _
                        & vbCrLf & "will have to be re-recorded. Click ""OK"" to accept changes or ""Cancel"".", Msg_Flags, "Message Allocation Changed")
            End If
            If iMsg = MsgBoxResult.Ok Then 'User selected to change message allocation
                DataChanged = True
                RadioData.UserPrefs.Msg_Recorded = 0
                rtbMsgInp_1_Op_Rec.Text = "No" : rtbMsgInp_1_Cl_Rec.Text = "No"
                ' Same acceptance steps as the POS branch, but the check boxes for inputs that are
                ' turned off are also unchecked and disabled, so no stale setting remains for
                ' them.
                currentNumInp = cmbNumInp.SelectedIndex
                If cmbNumInp.SelectedIndex = 0 Then
                    ' Index 0 leaves only input 1 active, so the boxes for inputs 2 to 4 are
                    ' cleared and locked.
                    chkSing_Both_2.Checked = False
                    chkSing_Both_2.Enabled = False
                    chkSing_Both_3.Checked = False
                    chkSing_Both_3.Enabled = False
                    chkSing_Both_4.Checked = False
                    chkSing_Both_4.Enabled = False
                    Update_Times(1, 1)
                    Update_Times(2, 0)
                    Update_Times(3, 0)
                    Update_Times(4, 0)
                ElseIf cmbNumInp.SelectedIndex = 1 Then
                    ' Enabling a box that is becoming active leaves its checked state unchanged;
                    ' only the boxes for inactive inputs are forced to unchecked.
                    chkSing_Both_2.Enabled = True
                    chkSing_Both_3.Checked = False
                    chkSing_Both_3.Enabled = False
                    chkSing_Both_4.Checked = False
                    chkSing_Both_4.Enabled = False
                    Update_Times(1, 1)
                    Update_Times(2, 1)
                    Update_Times(3, 0)
                    Update_Times(4, 0)
                ElseIf cmbNumInp.SelectedIndex = 2 Then
                    chkSing_Both_2.Enabled = True
                    chkSing_Both_3.Enabled = True
                    chkSing_Both_4.Checked = False
                    chkSing_Both_4.Enabled = False
                    Update_Times(1, 1)
                    Update_Times(2, 1)
                    Update_Times(3, 1)
                    Update_Times(4, 0)
                ElseIf cmbNumInp.SelectedIndex = 3 Then
                    chkSing_Both_2.Enabled = True
                    chkSing_Both_3.Enabled = True
                    chkSing_Both_4.Enabled = True
                    Update_Times(1, 1)
                    Update_Times(2, 1)
                    Update_Times(3, 1)
                    Update_Times(4, 1)
                End If
            Else
                cmbNumInp.SelectedIndex = currentNumInp 'reset table back to original value
            End If
        End If
        'Setup/Program Screen - Update Cells Color
        For ii As Integer = 0 To DataGridView1.RowCount - 1
            If cmbNumInp.SelectedIndex = 0 Then
                DataGridView1(1, ii).Style.BackColor = Color.LightGray
                DataGridView1(2, ii).Style.BackColor = Color.LightGray
                DataGridView1(3, ii).Style.BackColor = Color.LightGray
            ElseIf cmbNumInp.SelectedIndex = 1 Then
                DataGridView1(1, ii).Style.BackColor = Color.White
                DataGridView1(2, ii).Style.BackColor = Color.LightGray
                DataGridView1(3, ii).Style.BackColor = Color.LightGray
            ElseIf cmbNumInp.SelectedIndex = 2 Then
                DataGridView1(1, ii).Style.BackColor = Color.White
                DataGridView1(2, ii).Style.BackColor = Color.White
                DataGridView1(3, ii).Style.BackColor = Color.LightGray
            ElseIf cmbNumInp.SelectedIndex = 3 Then
                DataGridView1(1, ii).Style.BackColor = Color.White
                DataGridView1(2, ii).Style.BackColor = Color.White
                DataGridView1(3, ii).Style.BackColor = Color.White
            End If
        Next ii
    End Sub

    ''' <summary>
    ''' Keeps the open-message buttons in step with the chosen time, so nothing can be played or
    ''' recorded for a slot set to index 0.
    ''' </summary>
    Private Sub cmbTimeBetweenMsgOP1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTimeBetweenMsgOP1.SelectedIndexChanged
        'Play and Record buttons are disabled if time between message = 0 (no active message)
        If cmbTimeBetweenMsgOP1.SelectedIndex = 0 Then
            cmdPlayOpen1.Enabled = False
            cmdRecordOpen1.Enabled = False
        Else
            cmdPlayOpen1.Enabled = True
            cmdRecordOpen1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the open-message handler, applied to the closed-message buttons.
    ''' </summary>
    Private Sub cmbTimeBetweenMsgCL1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTimeBetweenMsgCL1.SelectedIndexChanged
        'Play and Record buttons are disabled if time between message = 0 (no active message)
        If cmbTimeBetweenMsgCL1.SelectedIndex = 0 Then
            cmdPlayClosed1.Enabled = False
            cmdRecordClosed1.Enabled = False
        Else
            cmdPlayClosed1.Enabled = True
            cmdRecordClosed1.Enabled = True
        End If
    End Sub

    Private Sub cmdPlayOpen1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPlayOpen1.Click
        ' Any pending change blocks playback, because the radio still holds the old allocation
        ' until it is programmed.
        If (DataChanged = True) Or (Datachanged1 = True) Or _
           (Datachanged2 = True) Or (Datachanged3 = True) Or _
           (Datachanged4 = True) Then
            MsgBox("Message allocation has changed. The radio must be programmed before any messages can be played.", vbOKOnly, "Message Allocation Changed")
            Exit Sub
        End If
        'Messasge number sent = 0 (OPEN Group Monitor Message)
        If ChanIndex = 1 Then
            ' Open messages take even numbers: (ChanIndex - 1) * 2, so channel 3 gives 4. A
            ' ChanIndex outside 1 to 4 leaves usboutBuf(2) holding whatever was last stored there.
            usboutBuf(2) = &H0
        ElseIf ChanIndex = 2 Then
            usboutBuf(2) = &H2
        ElseIf ChanIndex = 3 Then
            usboutBuf(2) = &H4
        ElseIf ChanIndex = 4 Then
            usboutBuf(2) = &H6
        End If
        ' Byte 0 carries command &H61, which goes with the message number in byte 2. The read
        ' straight after the write collects the device's reply.
        usboutBuf(0) = &H61
        DoUSBWrite()
        DoUSBRead()
    End Sub

    Private Sub cmdPlayClosed1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPlayClosed1.Click
        If (DataChanged = True) Or (Datachanged1 = True) Or _
           (Datachanged2 = True) Or (Datachanged3 = True) Or _
           (Datachanged4 = True) Then
            MsgBox("Message allocation has changed. The radio must be programmed before any messages can be played.", vbOKOnly, "Message Allocation Changed")
            Exit Sub
        End If
        'Messasge number sent = 1 (CLOSED Group Monitor Message)
        If ChanIndex = 1 Then
            ' Closed messages take the odd number after the matching open one: (ChanIndex - 1) * 2
            ' + 1, so channel 4 gives 7.
            usboutBuf(2) = &H1
        ElseIf ChanIndex = 2 Then
            usboutBuf(2) = &H3
        ElseIf ChanIndex = 3 Then
            usboutBuf(2) = &H5
        ElseIf ChanIndex = 4 Then
            usboutBuf(2) = &H7
        End If
        usboutBuf(0) = &H61
        DoUSBWrite()
        DoUSBRead()
    End Sub

    ''' <summary>
    ''' Unlike cmdPlayOpen1, this handler does not check the DataChanged flags and always sends
    ''' message 0, whatever ChanIndex holds.
    ''' </summary>
    Private Sub cmdPlayOpen1_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPlayOpen1_2.Click
        'Messasge number sent = 0 (OPEN Group Monitor Message)
        usboutBuf(2) = &H0
        usboutBuf(0) = &H61
        DoUSBWrite()
        DoUSBRead()
    End Sub

    ''' <summary>
    ''' Always sends message 1, with no check of the DataChanged flags.
    ''' </summary>
    Private Sub cmdPlayClosed1_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPlayClosed1_2.Click
        'Messasge number sent = 1 (CLOSED Group Monitor Message)
        usboutBuf(2) = &H1
        usboutBuf(0) = &H61
        DoUSBWrite()
        DoUSBRead()
    End Sub

    ''' <summary>
    ''' Same gate and message numbering as cmdPlayOpen1. No USB traffic happens here; RecMsg reads
    ''' the number from usboutBuf(2), so the byte must be set before Show.
    ''' </summary>
    Private Sub cmdRecordOpen1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRecordOpen1.Click
        If (DataChanged = True) Or (Datachanged1 = True) Or _
           (Datachanged2 = True) Or (Datachanged3 = True) Or _
           (Datachanged4 = True) Then
            MsgBox("Message allocation has changed. The radio must be programmed before any messages can be programmed.", vbOKOnly, "Message Allocation Changed")
            Exit Sub
        End If
        'Messasge number = 0 (OPEN Group Monitor Message)
        If ChanIndex = 1 Then
            usboutBuf(2) = &H0
        ElseIf ChanIndex = 2 Then
            usboutBuf(2) = &H2
        ElseIf ChanIndex = 3 Then
            usboutBuf(2) = &H4
        ElseIf ChanIndex = 4 Then
            usboutBuf(2) = &H6
        End If
        ' RecMsg is shown modeless, so this handler returns at once while recording carries on in
        ' that form.
        RecMsg.Show()
    End Sub

    ''' <summary>
    ''' Same gate as cmdRecordOpen1, with the odd closed-message numbers 1, 3, 5 and 7 for channels
    ''' 1 to 4.
    ''' </summary>
    Private Sub cmdRecordClosed1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRecordClosed1.Click
        If (DataChanged = True) Or (Datachanged1 = True) Or _
           (Datachanged2 = True) Or (Datachanged3 = True) Or _
           (Datachanged4 = True) Then
            MsgBox("Message allocation has changed. The radio must be programmed before any messages can be programmed.", vbOKOnly, "Message Allocation Changed")
            Exit Sub
        End If
        'Messasge number = 1 (CLOSED Group Monitor Message)
        If ChanIndex = 1 Then
            usboutBuf(2) = &H1
        ElseIf ChanIndex = 2 Then
            usboutBuf(2) = &H3
        ElseIf ChanIndex = 3 Then
            usboutBuf(2) = &H5
        ElseIf ChanIndex = 4 Then
            usboutBuf(2) = &H7
        End If
        RecMsg.Show()
    End Sub

    ''' <summary>
    ''' Sets the fixed message 0 for RecMsg without the DataChanged check.
    ''' </summary>
    Private Sub cmdRecordOpen1_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRecordOpen1_2.Click
        'Messasge number = 0 (OPEN Group Monitor Message)
        usboutBuf(2) = &H0
        RecMsg.Show()
    End Sub

    ''' <summary>
    ''' Sets the fixed message 1 for RecMsg without the DataChanged check.
    ''' </summary>
    Private Sub cmdRecordClosed1_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRecordClosed1_2.Click
        'Messasge number = 1 (CLOSED Group Monitor Message)
        usboutBuf(2) = &H1
        RecMsg.Show()
    End Sub

    ''' <summary>
    ''' Switches the form to the Selcall page. ChanIndex 7 matches none of the 1 to 4 cases in the
    ''' channel-dependent play and record handlers.
    ''' </summary>
    Private Sub SelcallMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelcallMenuItem.Click
        ' The refresh repaints the form before the panels are swapped.
        Me.Refresh()
        ChanIndex = 7
        DisableMenus()
        MenuStrip1.Visible = False
        gbSelcall.Visible = True
        ' Expanded models use gbMain_2 as their main panel, so whichever panel is in use is
        ' hidden.
        If ExpandedModel Then
            gbMain_2.Visible = False
        Else
            gbMain.Visible = False
        End If
        ' The OK/Cancel panel is brought to the front so the Selcall group box cannot cover it,
        ' and OK gets focus so Enter confirms.
        tlpOK_Cancel.BringToFront()
        tlpOK_Cancel.Visible = True
        OK_Button.Focus()
    End Sub

    Private Sub rtbMsgDlyTX_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMsgDlyTX.Enter
        ' OldValue is shared with other boxes. Each Enter overwrites it, so Escape or a failed
        ' range check restores the value of the box that was entered most recently.
        OldValue = rtbMsgDlyTX.Text
    End Sub

    Private Sub rtbMsgDlyTX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbMsgDlyTX.KeyPress
        ' Digits and the decimal point pass unchanged, and backspace is allowed. Escape and Enter
        ' are handled below, and every other key is swallowed by setting KeyChar to Chr(0).
        If InStr("0123456789.", e.KeyChar) > 0 Then
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            e.KeyChar = Chr(0)
            rtbMsgDlyTX.Text = OldValue
            rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = Chr(0)
            ' Enter validates at once with the same rule as Leave, so the user sees the rounded
            ' value without leaving the box.
            If Range.CompareMinMax(rtbMsgDlyTX) Then
                If rbPS1s.Checked Then
                    ' CInt rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
                    rtbMsgDlyTX.Text = CInt(rtbMsgDlyTX.Text)
                Else
                    ' Snaps to quarter steps. For example, 1.3 * 4 = 5.2 becomes 5, giving 1.25;
                    ' 0.625 * 4 = 2.5 becomes 2 under half-to-even rounding, giving 0.5.
                    rtbMsgDlyTX.Text = CInt(CDbl(rtbMsgDlyTX.Text) * 4) / 4
                End If
                rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center
            Else
                rtbMsgDlyTX.Text = OldValue
                rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center
            End If
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub rtbMsgDlyTX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMsgDlyTX.Leave
        ' An out-of-range value is not kept. The text goes back to the value saved on Enter.
        If Range.CompareMinMax(rtbMsgDlyTX) Then
            If rbPS1s.Checked Then
                rtbMsgDlyTX.Text = CInt(rtbMsgDlyTX.Text)
            Else
                rtbMsgDlyTX.Text = CInt(CDbl(rtbMsgDlyTX.Text) * 4) / 4
            End If
        Else
            rtbMsgDlyTX.Text = OldValue
        End If
        rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbMsgDlyTX_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMsgDlyTX_2.Enter
        OldValue = rtbMsgDlyTX_2.Text
    End Sub

    ''' <summary>
    ''' Same key filter, range check and rounding as rtbMsgDlyTX, applied to the second delay box.
    ''' </summary>
    Private Sub rtbMsgDlyTX_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbMsgDlyTX_2.KeyPress
        If InStr("0123456789.", e.KeyChar) > 0 Then
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            e.KeyChar = Chr(0)
            rtbMsgDlyTX_2.Text = OldValue
            rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = Chr(0)
            If Range.CompareMinMax(rtbMsgDlyTX_2) Then
                ' Whole units when rbPS1s is checked, quarter steps otherwise, as in Leave.
                If rbPS1s.Checked Then
                    rtbMsgDlyTX_2.Text = CInt(rtbMsgDlyTX_2.Text)
                Else
                    rtbMsgDlyTX_2.Text = CInt(CDbl(rtbMsgDlyTX_2.Text) * 4) / 4
                End If
                rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center
            Else
                rtbMsgDlyTX_2.Text = OldValue
                rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center
            End If
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub rtbMsgDlyTX_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMsgDlyTX_2.Leave
        ' Same validation on Leave as rtbMsgDlyTX, so this box also ends up with either a rounded
        ' in-range value or its saved OldValue.
        If Range.CompareMinMax(rtbMsgDlyTX_2) Then
            If rbPS1s.Checked Then
                rtbMsgDlyTX_2.Text = CInt(rtbMsgDlyTX_2.Text)
            Else
                rtbMsgDlyTX_2.Text = CInt(CDbl(rtbMsgDlyTX_2.Text) * 4) / 4
            End If
        Else
            rtbMsgDlyTX_2.Text = OldValue
        End If
        rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbFinger_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbFinger.Enter
        ' Uses its own OldValueFinger, so Escape here is not affected by other boxes overwriting
        ' OldValue.
        OldValueFinger = rtbFinger.Text
    End Sub

    Private Sub rtbFinger_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbFinger.KeyPress
        ' Lower-case a to z (codes 97 to 122) are turned into upper case, and A to Z pass. There
        ' is no Else branch, so digits, spaces and other keys also pass unchanged.
        If ((e.KeyChar >= Chr(97)) And (e.KeyChar <= Chr(122))) Then
            e.KeyChar = UCase(e.KeyChar)
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            e.KeyChar = Chr(0)
            rtbFinger.Text = OldValueFinger
            rtbFinger.SelectionAlignment = HorizontalAlignment.Center
        ElseIf ((e.KeyChar >= Chr(65)) And (e.KeyChar <= Chr(90))) Then
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = Chr(0)
            ' Enter stores the trimmed text in RadioData.Hidden.FINGER without any range or length
            ' check.
            RadioData.Hidden.FINGER = Trim(rtbFinger.Text)
        End If
    End Sub

    Private Sub rtbFinger_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbFinger.Leave
        ' Leaving the box commits the trimmed text just as Enter does, so the value is saved even
        ' when Enter was never pressed.
        RadioData.Hidden.FINGER = Trim(rtbFinger.Text)
        OldValue = rtbFinger.Text
    End Sub

    Private Sub Load_Selcall_Data()
        ' Fills ID-code boxes 0 to 9 from table entries 0 to 9, and rtbIDCodeE from entry 14.
        ' Entries 10 to 13 are not shown on this page.
        rtbIDCode0.Text = CStr(RadioData.IDCodeTable.IDCODE(0))
        rtbIDCode0.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode1.Text = CStr(RadioData.IDCodeTable.IDCODE(1))
        rtbIDCode1.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode2.Text = CStr(RadioData.IDCodeTable.IDCODE(2))
        rtbIDCode2.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode3.Text = CStr(RadioData.IDCodeTable.IDCODE(3))
        rtbIDCode3.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode4.Text = CStr(RadioData.IDCodeTable.IDCODE(4))
        rtbIDCode4.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode5.Text = CStr(RadioData.IDCodeTable.IDCODE(5))
        rtbIDCode5.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode6.Text = CStr(RadioData.IDCodeTable.IDCODE(6))
        rtbIDCode6.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode7.Text = CStr(RadioData.IDCodeTable.IDCODE(7))
        rtbIDCode7.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode8.Text = CStr(RadioData.IDCodeTable.IDCODE(8))
        rtbIDCode8.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode9.Text = CStr(RadioData.IDCodeTable.IDCODE(9))
        rtbIDCode9.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCodeE.Text = CStr(RadioData.IDCodeTable.IDCODE(14))
        rtbIDCodeE.SelectionAlignment = HorizontalAlignment.Center
        ' 255 is shown as 8000 rather than Int(255 / 32 * 1000) = 7968.
        If RadioData.IDCodeTable.IDDelay = 255 Then
            rtbIDDelay.Text = "8000"
        Else
            ' Converts the stored count with value / 32 * 1000, truncated. For example, 10 gives
            ' Int(312.5) = 312.
            rtbIDDelay.Text = CStr(Int(RadioData.IDCodeTable.IDDelay / 32 * 1000))
            ' A stored value of 0 would show 0, so it is raised to 1, keeping the lowest displayed
            ' value at 1.
            If (CDbl((rtbIDDelay.Text)) <= 0) Then
                rtbIDDelay.Text = 1
            End If
        End If
        rtbIDDelay.SelectionAlignment = HorizontalAlignment.Center
        If RadioData.IDCodeTable.IDDuration = 255 Then
            rtbIDDuration.Text = "8000"
        Else
            ' Same conversion and lower limit as the delay. For example, a duration of 3 gives
            ' Int(93.75) = 93.
            rtbIDDuration.Text = CStr(Int(RadioData.IDCodeTable.IDDuration / 32 * 1000))
            If (CDbl((rtbIDDuration.Text)) <= 0) Then
                rtbIDDuration.Text = 1
            End If
        End If
        rtbIDDuration.SelectionAlignment = HorizontalAlignment.Center
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Fills only the text boxes, taking codes from IDCodeTableDef and delay and duration from
    ''' fixed values of 300 and 100. RadioData itself is not changed here.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        rtbIDCode0.Text = CStr(RadioData.IDCodeTableDef.IDCODE(0))
        rtbIDCode0.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode1.Text = CStr(RadioData.IDCodeTableDef.IDCODE(1))
        rtbIDCode1.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode2.Text = CStr(RadioData.IDCodeTableDef.IDCODE(2))
        rtbIDCode2.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode3.Text = CStr(RadioData.IDCodeTableDef.IDCODE(3))
        rtbIDCode3.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode4.Text = CStr(RadioData.IDCodeTableDef.IDCODE(4))
        rtbIDCode4.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode5.Text = CStr(RadioData.IDCodeTableDef.IDCODE(5))
        rtbIDCode5.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode6.Text = CStr(RadioData.IDCodeTableDef.IDCODE(6))
        rtbIDCode6.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode7.Text = CStr(RadioData.IDCodeTableDef.IDCODE(7))
        rtbIDCode7.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode8.Text = CStr(RadioData.IDCodeTableDef.IDCODE(8))
        rtbIDCode8.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode9.Text = CStr(RadioData.IDCodeTableDef.IDCODE(9))
        rtbIDCode9.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCodeE.Text = CStr(RadioData.IDCodeTableDef.IDCODE(14))
        rtbIDCodeE.SelectionAlignment = HorizontalAlignment.Center
        rtbIDDelay.Text = CStr(300)
        rtbIDDelay.SelectionAlignment = HorizontalAlignment.Center
        rtbIDDuration.Text = CStr(100)
        rtbIDDuration.SelectionAlignment = HorizontalAlignment.Center
        Me.Refresh()
    End Sub

    Private Sub rtbDTMF_1op_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDTMF_1op.Enter
        ' Centring is reapplied on Enter so the text stays centred while it is edited.
        OldValue = rtbDTMF_1op.Text
        rtbDTMF_1op.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbDTMF_1op_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDTMF_1op.KeyPress
        ' Only DTMF symbols pass: digits, * and # and upper-case A to D. Lower-case a to d (codes
        ' 97 to 100) are turned into upper case, and any other key except backspace, Escape and
        ' Enter is swallowed.
        If InStr("0123456789*#ABCD", e.KeyChar) > 0 Then
            'DTMF tones allowed only
        ElseIf ((e.KeyChar >= Chr(97)) And (e.KeyChar <= Chr(100))) Then
            e.KeyChar = UCase(e.KeyChar)
        ElseIf e.KeyChar = vbBack Then
            'Backspace allowed
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            e.KeyChar = Chr(0)
            rtbDTMF_1op.Text = OldValue
            rtbDTMF_1op.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            ' Enter is swallowed so the rich text box gets no new line. The text is only
            ' re-centred, with no further checks.
            e.KeyChar = Chr(0)
            rtbDTMF_1op.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub rtbDTMF_1cl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDTMF_1cl.Enter
        ' Overwrites the shared OldValue, so Escape in this box restores what it held when it
        ' gained focus.
        OldValue = rtbDTMF_1cl.Text
        rtbDTMF_1cl.SelectionAlignment = HorizontalAlignment.Center
    End Sub

End Class
