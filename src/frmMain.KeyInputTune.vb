Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Process Key Input"

    ''' <summary>
    ''' When user enters a DTMF digit this Sub makes sure the digit is a
    ''' valid DTMF digit (1234567890ABCD*#).  If not the digit is ignored.
    ''' </summary>
    Private Sub rtbDTMF_1cl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDTMF_1cl.KeyPress

        'Make sure the key pressed is a digit, * or #, otherwise
        'ignore it.
        If InStr("0123456789*#ABCD", CStr(e.KeyChar)) > 0 Then
            ' Allowed characters pass through unchanged. InStr follows Option Compare; under the
            ' default binary compare, lowercase a to d miss here and are upper-cased below.
            Exit Sub
        End If

        'Make sure character is upper case
        If e.KeyChar >= Convert.ToChar("a") And e.KeyChar <= Convert.ToChar("d") Then
            ' Changing KeyChar in place makes the control insert the upper-case letter, so the
            ' field never holds lowercase a to d.
            e.KeyChar = UCase(e.KeyChar)
            Exit Sub
        End If

        'If Delete key or Back Space key is pressed
        'allow the action to proceed.  This allows 
        'modification of the field.
        Select Case CStr(e.KeyChar)
            ' Backspace is the only control key let through. Delete does not raise KeyPress, so it
            ' needs no case here.
            Case vbBack
                Exit Sub
            Case Chr(Keys.Escape)    'Dont change the input
                ' OldValue is one variable shared by all these boxes and set by each box's Enter
                ' handler, so Escape restores the text as it was when focus last arrived.
                e.KeyChar = vbNullChar
                rtbDTMF_1cl.Text = OldValue
                ' Alignment is set again after the text is replaced, so the restored value stays
                ' centred.
                rtbDTMF_1cl.SelectionAlignment = HorizontalAlignment.Center
            Case Chr(Keys.Enter)    'The enter key puts the cursor on line 2 so ignore it
                e.KeyChar = vbNullChar
                rtbDTMF_1cl.SelectionAlignment = HorizontalAlignment.Center
            Case Else   'Ignore anything that is invalid
                e.KeyChar = vbNullChar
        End Select

    End Sub

    ''' <summary>
    ''' Stores the text for Escape to restore. The box entered last owns OldValue.
    ''' </summary>
    Private Sub rtbDTMF_1cl_2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbDTMF_1cl_2.Enter

        OldValue = rtbDTMF_1cl_2.Text
        rtbDTMF_1cl_2.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' When user enters a DTMF digit this Sub makes sure the digit is a
    ''' valid DTMF digit (1234567890ABCD*#).  If not the digit is ignored.
    ''' </summary>
    Private Sub rtbDTMF_1cl_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDTMF_1cl_2.KeyPress

        'Make sure the key pressed is a digit, *, or #, otherwise
        'ignore it.
        If InStr("0123456789*#ABCD", CStr(e.KeyChar)) > 0 Then
            Exit Sub
        End If

        'Make sure character is upper case
        If e.KeyChar >= Convert.ToChar("a") And e.KeyChar <= Convert.ToChar("d") Then
            e.KeyChar = UCase(e.KeyChar)
            Exit Sub
        End If

        'If Delete key or Back Space key is pressed
        'allow the action to proceed.  This allows 
        'modification of the field.
        Select Case CStr(e.KeyChar)
            Case vbBack
                Exit Sub
            Case Chr(Keys.Escape)    'Dont change the input
                e.KeyChar = vbNullChar
                rtbDTMF_1cl_2.Text = OldValue
                rtbDTMF_1cl_2.SelectionAlignment = HorizontalAlignment.Center
            Case Chr(Keys.Enter)    'The enter key puts the cursor on line 2 so ignore it
                e.KeyChar = vbNullChar
                rtbDTMF_1cl_2.SelectionAlignment = HorizontalAlignment.Center
            Case Else   'Ignore anything that is invalid
                e.KeyChar = vbNullChar
        End Select

    End Sub

    Private Sub rtbDTMF_ESC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbDTMF_ESC.Enter

        OldValue = rtbDTMF_ESC.Text
        rtbDTMF_ESC.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' Same DTMF filter as rtbDTMF_1cl_KeyPress, with the same upper-casing and Escape handling.
    ''' </summary>
    Private Sub rtbDTMF_ESC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDTMF_ESC.KeyPress

        'Make sure the key pressed is a digit, *, or #, otherwise
        'ignore it.
        If InStr("0123456789*#ABCD", CStr(e.KeyChar)) > 0 Then
            Exit Sub
        End If

        'Make sure character is upper case
        If e.KeyChar >= Convert.ToChar("a") And e.KeyChar <= Convert.ToChar("d") Then
            e.KeyChar = UCase(e.KeyChar)
            Exit Sub
        End If

        'If Delete key or Back Space key is pressed
        'allow the action to proceed.  This allows 
        'modification of the field.
        Select Case CStr(e.KeyChar)
            Case vbBack
                Exit Sub
            Case Chr(Keys.Escape)    'Dont change the input
                e.KeyChar = vbNullChar
                rtbDTMF_ESC.Text = OldValue
                rtbDTMF_ESC.SelectionAlignment = HorizontalAlignment.Center
            Case Chr(Keys.Enter)    'The enter key puts the cursor on line 2 so ignore it
                e.KeyChar = vbNullChar
                rtbDTMF_ESC.SelectionAlignment = HorizontalAlignment.Center
            Case Else   'Ignore anything that is invalid
                e.KeyChar = vbNullChar
        End Select

    End Sub

    Private Sub rtbDTMF_Power_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbDTMF_Power.Enter

        OldValue = rtbDTMF_Power.Text
        rtbDTMF_Power.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' When user enters a DTMF digit this Sub makes sure the digit is a
    ''' valid DTMF digit (1234567890ABCD*#).  If not the digit is ignored.
    ''' </summary>
    Private Sub rtbDTMF_Power_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDTMF_Power.KeyPress

        'Make sure the key pressed is a digit, ESC, * or #, otherwise
        'ignore it.
        If InStr("0123456789*#ABCD", CStr(e.KeyChar)) > 0 Then
            Exit Sub
        End If

        'Make sure character is upper case
        If e.KeyChar >= Convert.ToChar("a") And e.KeyChar <= Convert.ToChar("d") Then
            e.KeyChar = UCase(e.KeyChar)
            Exit Sub
        End If

        'If Delete key or Back Space key is pressed
        'allow the action to proceed.  This allows 
        'modification of the field.
        Select Case CStr(e.KeyChar)
            Case vbBack
                Exit Sub
            Case Chr(Keys.Escape)    'Dont change the input
                e.KeyChar = vbNullChar
                rtbDTMF_Power.Text = OldValue
                rtbDTMF_Power.SelectionAlignment = HorizontalAlignment.Center
            ' This Select has no Enter case, so Enter also lands in Case Else and is dropped.
            Case Else   'Ignore anything that is invalid
                e.KeyChar = vbNullChar
                ' sender.text is late-bound and needs Option Strict Off. sender is this same box,
                ' so the assignment writes back the text it already holds.
                rtbDTMF_Power.Text = sender.text
                rtbDTMF_Power.SelectionAlignment = HorizontalAlignment.Center
        End Select

    End Sub

    Private Sub rtbSelcall_1op_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbSelcall_1op.Enter

        OldValue = rtbSelcall_1op.Text
        rtbSelcall_1op.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' When user enters a digit this Sub makes sure the digit is a
    ''' valid Select Call digit (0-9).  If not the digit is ignored.
    ''' </summary>
    Private Sub rtbSelcall_1op_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSelcall_1op.KeyPress

        'Make sure the key pressed is a digit, otherwise
        'ignore it.

        If InStr("0123456789", CStr(e.KeyChar)) > 0 Then
            ' Select Call boxes accept only the digits 0 to 9; letters, * and # fall through to
            ' Case Else.
            Exit Sub
        End If
        'If Delete key or Back Space key is pressed
        'allow the action to proceed.  This allows 
        'modification of the field.
        Select Case CStr(e.KeyChar)
            Case vbBack
                Exit Sub
            Case Chr(Keys.Escape)     'Dont change the input
                e.KeyChar = vbNullChar
                rtbSelcall_1op.Text = OldValue
                rtbSelcall_1op.SelectionAlignment = HorizontalAlignment.Center
            Case Chr(Keys.Enter)    'The enter key puts the cursor on line 2 so ignore it
                e.KeyChar = vbNullChar
                rtbSelcall_1op.SelectionAlignment = HorizontalAlignment.Center
            Case Else   'Ignore anything that is invalid
                e.KeyChar = vbNullChar
        End Select

    End Sub

    Private Sub rtbSelcall_1cl_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbSelcall_1cl.Enter

        OldValue = rtbSelcall_1cl.Text
        rtbSelcall_1cl.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' When user enters a digit this Sub makes sure the digit is a
    ''' valid Select Call digit (0-9).  If not the digit is ignored.
    ''' </summary>
    Private Sub rtbSelcall_1cl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSelcall_1cl.KeyPress

        'Make sure the key pressed is a digit, otherwise
        'ignore it.
        If InStr("0123456789", CStr(e.KeyChar)) > 0 Then
            Exit Sub
        End If
        'If Delete key or Back Space key is pressed
        'allow the action to proceed.  This allows 
        'modification of the field.
        Select Case CStr(e.KeyChar)
            Case vbBack
                Exit Sub
            Case Chr(Keys.Escape)     'Dont change the input
                e.KeyChar = vbNullChar
                rtbSelcall_1cl.Text = OldValue
                rtbSelcall_1cl.SelectionAlignment = HorizontalAlignment.Center
            Case Chr(Keys.Enter)    'The enter key puts the cursor on line 2 so ignore it
                e.KeyChar = vbNullChar
                rtbSelcall_1cl.SelectionAlignment = HorizontalAlignment.Center
            Case Else   'Ignore anything that is invalid
                e.KeyChar = vbNullChar
        End Select

    End Sub

    Private Sub rtbSelcall_1cl_2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbSelcall_1cl_2.Enter

        OldValue = rtbSelcall_1cl_2.Text
        rtbSelcall_1cl_2.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' When user enters a digit this Sub makes sure the digit is a
    ''' valid Select Call digit (0-9).  If not the digit is ignored.
    ''' </summary>
    Private Sub rtbSelcall_1cl_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSelcall_1cl_2.KeyPress

        'Make sure the key pressed is a digit, otherwise
        'ignore it.
        If InStr("0123456789", CStr(e.KeyChar)) > 0 Then
            Exit Sub
        End If
        'If Delete key or Back Space key is pressed
        'allow the action to proceed.  This allows 
        'modification of the field.
        Select Case CStr(e.KeyChar)
            Case vbBack
                Exit Sub
            Case Chr(Keys.Escape)     'Dont change the input
                e.KeyChar = vbNullChar
                rtbSelcall_1cl_2.Text = OldValue
                rtbSelcall_1cl_2.SelectionAlignment = HorizontalAlignment.Center
            Case Chr(Keys.Enter)    'The enter key puts the cursor on line 2 so ignore it
                e.KeyChar = vbNullChar
                rtbSelcall_1cl_2.SelectionAlignment = HorizontalAlignment.Center
            Case Else   'Ignore anything that is invalid
                e.KeyChar = vbNullChar
        End Select

    End Sub

    Private Sub rtbSelcall_ESC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbSelcall_ESC.Enter

        OldValue = rtbSelcall_ESC.Text
        rtbSelcall_ESC.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' When user enters a digit this Sub makes sure the digit is a
    ''' valid Select Call digit (0-9).  If not the digit is ignored.
    ''' </summary>
    Private Sub rtbSelcall_ESC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSelcall_ESC.KeyPress

        'Make sure the key pressed is a digit, otherwise
        'ignore it.
        If InStr("0123456789", CStr(e.KeyChar)) > 0 Then
            Exit Sub
        End If
        'If Delete key or Back Space key is pressed
        'allow the action to proceed.  This allows 
        'modification of the field.
        Select Case CStr(e.KeyChar)
            Case vbBack
                Exit Sub
            Case Chr(Keys.Escape)     'Dont change the input
                e.KeyChar = vbNullChar
                rtbSelcall_ESC.Text = OldValue
                rtbSelcall_ESC.SelectionAlignment = HorizontalAlignment.Center
            Case Chr(Keys.Enter)    'The enter key puts the cursor on line 2 so ignore it
                e.KeyChar = vbNullChar
                rtbSelcall_ESC.SelectionAlignment = HorizontalAlignment.Center
            Case Else   'Ignore anything that is invalid
                e.KeyChar = vbNullChar
        End Select

    End Sub

    Private Sub rtbSelcall_Power_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbSelcall_Power.Enter

        OldValue = rtbSelcall_Power.Text
        rtbSelcall_Power.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' When user enters a digit this Sub makes sure the digit is a
    ''' valid Select Call digit (0-9).  If not the digit is ignored.
    ''' </summary>
    Private Sub rtbSelcall_Power_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSelcall_Power.KeyPress

        'Make sure the key pressed is a digit, otherwise
        'ignore it.
        If InStr("0123456789", CStr(e.KeyChar)) > 0 Then
            Exit Sub
        End If
        'If Delete key or Back Space key is pressed
        'allow the action to proceed.  This allows 
        'modification of the field.
        Select Case CStr(e.KeyChar)
            Case vbBack
                Exit Sub
            Case Chr(Keys.Escape)     'Dont change the input
                e.KeyChar = vbNullChar
                rtbSelcall_Power.Text = OldValue
                rtbSelcall_Power.SelectionAlignment = HorizontalAlignment.Center
            Case Chr(Keys.Enter)    'The enter key puts the cursor on line 2 so ignore it
                e.KeyChar = vbNullChar
                rtbSelcall_Power.SelectionAlignment = HorizontalAlignment.Center
                ' As in rtbDTMF_Power_KeyPress, this writes the box's own text back to it.
                rtbSelcall_Power.Text = sender.text
            Case Else   'Ignore anything that is invalid
                e.KeyChar = vbNullChar
        End Select

    End Sub

#End Region

#Region " Process Tune Button Clicks "

    Private Sub cmdFrequency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFrequency.Click

        ' Tune records which alignment screen is up, 1 to 6; cmdExit_Click sets it back to 0.
        Tune = 1
        gbAlignFrequency.BringToFront()
        ' gbScroll is brought forward after the screen so it stays on top of it.
        gbScroll.BringToFront()


    End Sub

    Private Sub cmdBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBalance.Click

        Tune = 2
        gbAlignBalance.BringToFront()
        gbScroll.BringToFront()


    End Sub

    Private Sub cmdVoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoice.Click

        Tune = 3
        gbAlignVoice.BringToFront()
        gbScroll.BringToFront()

    End Sub

    Private Sub cmdTone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTone.Click

        Tune = 4
        gbAligntone.BringToFront()
        gbScroll.BringToFront()


    End Sub

    Private Sub cmdDTMF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDTMF.Click

        Tune = 5
        gbAlignDTMF.BringToFront()
        gbScroll.BringToFront()


    End Sub

    Private Sub cmdPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPower.Click

        Tune = 6
        gbAlignPower.BringToFront()
        gbScroll.BringToFront()


    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click

        Tune = 0
        gbAlign.Visible = False
        PTuneRadioToolStripMenuItem.Checked = False

        'If radio not Read don't turn on Main Screen
        If (RadioRead = True) Then        'Read the radio
            'Show the correct Main Form
            If (ExpandedModel) Then
                ' The main panel comes back only after a radio read; ExpandedModel selects
                ' gbMain_2 over gbMain.
                gbMain_2.Visible = True
            Else
                gbMain.Visible = True
            End If
        End If

        'Turn on Menus
        EnableMenus()

    End Sub

    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click

        ' Me.Close raises FormClosing, so quitting from the menu still reaches the USB write in
        ' frmMain_FormClosing.
        Me.Close()

    End Sub

    Private Sub chkPressNHoldRes_Click(sender As System.Object, e As System.EventArgs) Handles chkPressNHoldRes.Click

        Dim MsResult As Integer

        If (chkPressNHoldRes.Checked = True) Then
            'Make sure debounce time is 100 milliseconds
            If Not (cmbDebounceTimeOp1.SelectedIndex = 0) Or Not (cmbDebounceTimeCl1.SelectedIndex = 0) Then
                'Tell user we need to set this to 100 milliseconds
                MsResult = MsgBox("Input operation must be set to Normal for a Press and Hold Reset. Click OK to accept changes or Cancel.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Input Operation Error")
                If (MsResult = MsgBoxResult.Ok) Then
                    cmbDebounceTimeOp1.SelectedIndex = 0
                    cmbDebounceTimeCl1.SelectedIndex = 0
                Else
                    ' On Cancel the box is unchecked and the Sub exits before DisplayLbls, so the
                    ' labels keep their previous state.
                    chkPressNHoldRes.Checked = False
                    Exit Sub
                End If
            End If
            'Make sure its a KeyFob or Switch
            If (rbKeyfob1.Checked = True) Then
                ' A key fob with Press and Hold Reset is forced to latch open only, matching the
                ' rule in rbKeyfob1_CheckedChanged.
                chkLatchClosed1.Checked = False
                chkLatchClosed1.Visible = False
                chkLatchOpen1.Enabled = False
                chkLatchOpen1.Checked = True
            End If
            ' Debounce stays locked while Press and Hold Reset is on, so it cannot be moved off
            ' Normal.
            cmbDebounceTimeOp1.Enabled = False
            cmbDebounceTimeCl1.Enabled = False
        Else
            If (rbKeyfob1.Checked = True) Then
                chkLatchClosed1.Visible = True
                chkLatchClosed1.Enabled = True
                chkLatchOpen1.Enabled = True
            End If
            cmbDebounceTimeOp1.Enabled = True
            cmbDebounceTimeCl1.Enabled = True
        End If

        DisplayLbls()

    End Sub
    Private Sub rbContactClo1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbContactClo1.CheckedChanged

        gbAnalogSet1.Enabled = False
        chkPressNHoldRes.Visible = True
        ' Choosing contact closure always clears Press and Hold Reset and sets latching to none.
        If (rbContactClo1.Checked = True) Then
            rbLatchNone1.Checked = True
            chkPressNHoldRes.Enabled = False
            chkPressNHoldRes.Checked = False
            cmbDebounceTimeOp1.Enabled = True
            cmbDebounceTimeCl1.Enabled = True
        End If
        ' chkPressNHoldRes is enabled only when a latch-open or latch-closed option is selected.
        ' This runs whether or not contact closure is the checked option.
        If rbLatchOpen1.Checked Or rbLatchClosed1.Checked Then
            chkPressNHoldRes.Enabled = True
        Else
            chkPressNHoldRes.Enabled = False
        End If
        'Set Latch Radio Buttons and hide Checkboxes
        rbLatchNone1.Visible = True
        rbLatchClosed1.Visible = True
        rbLatchOpen1.Visible = True
        chkLatchClosed1.Visible = False
        chkLatchOpen1.Visible = False
        DisplayLbls()

    End Sub

    Private Sub rbAnalog1_Click(sender As System.Object, e As System.EventArgs) Handles rbAnalog1.Click

        Dim MsResult As Integer

        If (chkPressNHoldRes.Checked = True) Then
            'Tell user we cannot set analog to Press and Hold Reset
            MsResult = MsgBox("Press and Hold Reset can not be used on an Analog Input. Click OK to accept changes or Cancel.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Input Type Error")
            ' OK keeps the analog choice; the code after the If clears Press and Hold Reset.
            If (MsResult = MsgBoxResult.Ok) Then
            Else
                ' Cancel always falls back to contact closure, not to the type chosen before.
                ' Setting rbContactClo1.Checked raises its CheckedChanged, which resets the latch
                ' options.
                rbContactClo1.Checked = True
                rbAnalog1.Checked = False
                Exit Sub
            End If
        End If
        gbAnalogSet1.Enabled = True
        chkPressNHoldRes.Visible = False : chkPressNHoldRes.Checked = False
        cmbDebounceTimeOp1.Enabled = True
        cmbDebounceTimeCl1.Enabled = True
        'Set Latch Radio Buttons and show Checkboxes
        rbLatchNone1.Visible = False
        rbLatchClosed1.Visible = False
        rbLatchOpen1.Visible = False
        chkLatchClosed1.Visible = True
        chkLatchOpen1.Visible = True
        DisplayLbls()

    End Sub

    Private Sub rbTermAlm1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTermAlm1.CheckedChanged

        Dim MsResult As Integer

        ' CheckedChanged also fires when this option is cleared, so this prompt and the settings
        ' after it can also run when moving away from terminated alarm.
        If (chkPressNHoldRes.Checked = True) Then
            'Tell user we cannot set a terminated alarm to Press and Hold Reset
            MsResult = MsgBox("Press and Hold Reset can not be used on a Terminated Alarm Input. Click OK to accept changes or Cancel.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Input Type Error")
            If (MsResult = MsgBoxResult.Ok) Then
            Else
                ' Cancel falls back to contact closure, as in rbAnalog1_Click.
                rbContactClo1.Checked = True
                rbTermAlm1.Checked = False
                Exit Sub
            End If
        End If
        If (rbTermAlm1.Checked = True) Then
            rbLatchNone1.Checked = True
        End If
        gbAnalogSet1.Enabled = True
        chkPressNHoldRes.Visible = False : chkPressNHoldRes.Checked = False
        cmbDebounceTimeOp1.Enabled = True
        cmbDebounceTimeCl1.Enabled = True
        'Set Latch Radio Buttons and hide Checkboxes
        rbLatchNone1.Visible = True
        rbLatchClosed1.Visible = True
        rbLatchOpen1.Visible = True
        chkLatchClosed1.Visible = False
        chkLatchOpen1.Visible = False
        DisplayLbls()

    End Sub

    Private Sub rbKeyfob1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbKeyfob1.CheckedChanged

        If (rbKeyfob1.Checked = True) Then
            gbAnalogSet1.Enabled = False
            rbLatchNone1.Checked = False
            rbLatchNone1.Visible = False
            ' Press and Hold Reset is offered on a key fob input only from firmware 32.11.
            If (fwrev >= 32.11) Then
                chkPressNHoldRes.Enabled = True
            Else
                chkPressNHoldRes.Enabled = False
            End If
            chkPressNHoldRes.Visible = True
            cmbDebounceTimeOp1.Enabled = True
            cmbDebounceTimeCl1.Enabled = True
            chkLatchOpen1.Enabled = True
            chkLatchOpen1.Visible = True
            rbLatchClosed1.Checked = False
            rbLatchClosed1.Visible = False
            rbLatchOpen1.Visible = False
            ' With Press and Hold Reset on, a key fob may only latch open, so latch-closed is
            ' cleared and hidden.
            If (chkPressNHoldRes.Checked = True) Then
                chkLatchClosed1.Enabled = False
                chkLatchClosed1.Visible = False
                chkLatchClosed1.Checked = False
            Else
                chkLatchClosed1.Enabled = True
                chkLatchClosed1.Visible = True
            End If
            DisplayLbls()
        Else
            rbLatchOpen1.Enabled = True     'Don't display, get screwed up when reading file.
            rbLatchClosed1.Enabled = True   'Don't display, get screwed up when reading file.
        End If


    End Sub

    Private Sub frmMain_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If (gbAlign.Visible = True) Then
            ' Runs only while gbAlign is visible, so closing from the main screen does no USB
            ' write.
            usboutBuf(0) = &H0
            Call DoUSBWrite()
        End If

    End Sub

    Private Sub cmdResetTune_Click(sender As System.Object, e As System.EventArgs) Handles cmdResetTune.Click

        Dim MsResult As Integer
        Dim model As String
        ' This fwrev hides the form-level fwrev. A value stored in it here is never seen by the
        ' firmware checks in the other handlers.
        Dim fwrev As Single
        Dim address As Byte

        'Make sure the user actually wants to reset the tune values to the factory values.
        MsResult = MsgBox("Are you sure you want to reset all radio alignment values to the factory settings?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Reset to Factory Alignment")
        ' Closing the box with its close button also returns Cancel, so that backs out too.
        If (MsResult = MsgBoxResult.Cancel) Then
            Exit Sub
        End If

        'Get the current data to get the correct model of radio connected.
        Me.Refresh()

        model = ""                          'This is the correct model read from the radio by ListenForModel.  Return Value
        If ((Comm.ListenForModel(address, model, fwrev, MemMapId)) And (model <> "Unrecognized")) Then
            ModelProperties()
            Load_Tool_Tips()
            '==================================================================================
            '            Reading the Radio.  Set up Progress Meter
            '==================================================================================
            ProgressBar1.Maximum = 129
            ProgressBar1.Step = 10
            lblProg.Text = "Reading Radio"
            ProgressBar1.Value = 0
            gbStatus.BringToFront()
            gbStatus.Visible = True
            gbStatus.Refresh()

            ' Alignment data is restored only when the model was recognised and the alignment read
            ' succeeded. On every other path the Sub only hides the status panel.
            If (Comm.ListenForAlignData) Then
                LoadTableFreq()
                Comm.AlignbuftoAlignData(RadioData, AlignBuf)
                Restore_Alingment_Data()
            End If
        End If


        ' The status panel is hidden on every path, including an unrecognised model or a failed
        ' alignment read.
        gbStatus.SendToBack()
        gbStatus.Visible = False

    End Sub
    Public Sub chkTXAlertTone1_Click(sender As System.Object, e As System.EventArgs) Handles chkTXAlertTone1.Click


        ' CType to Byte is checked. A ChanIndex of 0 gives -1 and throws OverflowException, so
        ' this handler needs ChanIndex from 1 to 256.
        Dim Chan As Byte = CType(ChanIndex - 1, Byte)


        ' The alert tone panel is shown only from firmware 32.13. On older firmware it stays
        ' hidden whatever the check box says.
        If (fwrev >= 32.13) Then
            pnlAlertTone.Visible = True

            If (chkTXAlertTone1.Checked) Then
                pnlAlertTone.Enabled = True
            Else
                pnlAlertTone.Enabled = False
            End If

        Else
            pnlAlertTone.Visible = False

        End If

    End Sub
    Public Sub chkTXAlertTone1_2_Click(sender As System.Object, e As System.EventArgs) Handles chkTXAlertTone1_2.Click


        ' Needs ChanIndex from 1 to 256, or the Byte conversion throws.
        Dim Chan As Byte = CType(ChanIndex - 1, Byte)


        ' Unlike chkTXAlertTone1, this panel is shown without a firmware check.
        pnlAlertTone_2.Visible = True

        If (chkTXAlertTone1_2.Checked) Then
            pnlAlertTone_2.Enabled = True

            ' Short alert tone is offered only when EscalatePlus is set. Otherwise it is cleared
            ' as well as disabled, so a setting the user cannot change is never left on.
            If (EscalatePlus) Then
                chkShortAlertTone1_2.Enabled = True
            Else
                chkShortAlertTone1_2.Enabled = False
                chkShortAlertTone1_2.Checked = False
            End If
        Else
            pnlAlertTone_2.Enabled = False
            ' Turning the alert tone off also clears the short alert tone.
            chkShortAlertTone1_2.Enabled = False
            chkShortAlertTone1_2.Checked = False
        End If

    End Sub
    Public Sub chkTXAlertTonePwr_Click(sender As System.Object, e As System.EventArgs) Handles chkTXAlertTonePwr.Click


        ' Needs ChanIndex from 1 to 256, or the Byte conversion throws.
        Dim Chan As Byte = CType(ChanIndex - 1, Byte)


        ' Same firmware 32.13 rule as chkTXAlertTone1_Click.
        If (fwrev >= 32.13) Then
            pnlAlertTonePwr.Visible = True
            If (chkTXAlertTonePwr.Checked) Then
                pnlAlertTonePwr.Enabled = True
            Else
                pnlAlertTonePwr.Enabled = False
            End If

        Else
            pnlAlertTonePwr.Visible = False
        End If


    End Sub

    Private Sub ViewAboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ViewAboutToolStripMenuItem.Click

        AboutBox1.ShowDialog()

    End Sub

    Private Sub rtbIDDelay_Enter(sender As System.Object, e As System.EventArgs) Handles rtbIDDelay.Enter

        OldValue = rtbIDDelay.Text
        ' Selecting all on entry means typing replaces the whole value rather than adding to it.
        rtbIDDelay.Focus()
        rtbIDDelay.SelectAll()

    End Sub
    Private Sub rtbIDDelay_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbIDDelay.KeyPress

        If (InStr("0123456789", CStr(e.KeyChar)) > 0) Then
            'passs on the match
        Else
            Select Case CStr(e.KeyChar)
                Case vbBack
                    Exit Sub
                Case Chr(Keys.Escape)    'Dont change the input
                    e.KeyChar = vbNullChar
                    rtbIDDelay.Text = OldValue
                Case Chr(Keys.Enter)    'Make sure new input is in range and scale it.
                    e.KeyChar = vbNullChar
                    ' Enter runs the same range check and snapping as leaving the field, without
                    ' the user having to tab away.
                    rtbIDDelay_Leave(sender, New EventArgs())
                Case Else   'Ignore anything that is invalid
                    e.KeyChar = vbNullChar
            End Select
        End If

    End Sub
    Private Sub rtbIDDelay_Leave(sender As System.Object, e As System.EventArgs) Handles rtbIDDelay.Leave

        Dim tempInt As Integer

        ' When the range check fails, the previous value is restored and focus is put back on this
        ' field.
        If Not (Range.CompareMinMax(rtbIDDelay)) Then
            rtbIDDelay.Text = OldValue
            rtbIDDelay.Focus()
            rtbIDDelay.Select(0, rtbIDDelay.Text.Length)   'Leave in  case we change min and max and don't want user knowing
        Else
            ' Converts the entered milliseconds to whole 1/32-second steps, rounded to the nearest
            ' step. For example, 100 ms gives 3.2, so 3 steps; 1000 ms gives exactly 32 steps.
            tempInt = CType((((CType(rtbIDDelay.Text, Double)) / 1000) * (32)), Integer)
            ' Entries of 7985 ms and up round to more than 255 steps. They are not scaled back;
            ' the text is set to "8000" instead.
            If (tempInt > 255) Then
                rtbIDDelay.Text = "8000"
            ElseIf (tempInt <= 0) Then
                rtbIDDelay.Text = CStr(1)
            Else
                ' Shows the snapped value back in milliseconds, truncated, so the field shows what
                ' the step count really gives. For example, 3 steps is 93.75 ms and displays as
                ' 93.
                rtbIDDelay.Text = CStr(Int((tempInt * 1000) / 32))
            End If
        End If
        rtbIDDelay.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Private Sub rtbIDDuration_Enter(sender As System.Object, e As System.EventArgs) Handles rtbIDDuration.Enter

        OldValue = rtbIDDuration.Text
        rtbIDDuration.Focus()
        rtbIDDuration.SelectAll()

    End Sub
    Private Sub rtbIDDuration_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbIDDuration.KeyPress

        If (InStr("0123456789", CStr(e.KeyChar)) > 0) Then
            'passs on the match
        Else
            Select Case CStr(e.KeyChar)
                Case vbBack
                    Exit Sub
                Case Chr(Keys.Escape)    'Dont change the input
                    e.KeyChar = vbNullChar
                    rtbIDDuration.Text = OldValue
                Case Chr(Keys.Enter)    'Make sure new input is in range and scale it.
                    e.KeyChar = vbNullChar
                    ' Enter runs the same check and snapping as leaving the field.
                    rtbIDDuration_Leave(sender, New EventArgs())
                Case Else   'Ignore anything that is invalid
                    e.KeyChar = vbNullChar
            End Select
        End If

    End Sub
    Private Sub rtbIDDuration_Leave(sender As System.Object, e As System.EventArgs) Handles rtbIDDuration.Leave
        Dim tempInt As Integer

        If Not (Range.CompareMinMax(rtbIDDuration)) Then
            rtbIDDuration.Text = OldValue
            rtbIDDuration.Focus()
            rtbIDDuration.Select(0, rtbIDDuration.Text.Length)   'Leave in  case we change min and max and don't want user knowing
        Else
            ' Same 1/32-second snapping as rtbIDDelay_Leave. 250 ms gives 8 steps and stays 250;
            ' 300 ms gives 9.6, so 10 steps, and is shown as 312.
            tempInt = CType((((CType(rtbIDDuration.Text, Double)) / 1000) * (32)), Integer)
            If (tempInt > 255) Then
                rtbIDDuration.Text = "8000"
            ElseIf (tempInt <= 0) Then
                rtbIDDuration.Text = CStr(1)
            Else
                rtbIDDuration.Text = CStr(Int((tempInt * 1000) / 32))
            End If
        End If
        rtbIDDuration.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    Private Sub rtbCustID_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCustID.KeyPress
        ' This box takes any character; only Escape and Enter are handled.
        If (e.KeyChar = Chr(Keys.Escape)) Then
            e.KeyChar = vbNullChar
            rtbCustID.Text = OldValue
            rtbCustID.SelectAll()
        ElseIf e.KeyChar = vbCr Then
            ' Enter is swallowed so the box keeps a single line.
            e.KeyChar = vbNullChar
        End If
    End Sub

    Private Sub rtbCustID_Enter(sender As System.Object, e As System.EventArgs) Handles rtbCustID.Enter
        OldValue = rtbCustID.Text
    End Sub

    Private Sub rtbCustID_Leave(sender As System.Object, e As System.EventArgs) Handles rtbCustID.Leave
        OldValue = ""
    End Sub

    Private Sub rtbHyst1_Enter(sender As System.Object, e As System.EventArgs) Handles rtbHyst1.Enter
        OldValue = rtbHyst1.Text
    End Sub

#End Region
End Class
