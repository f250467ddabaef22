' Event handlers for the main form that check typed input in a hysteresis box, switch which DTMF,
' Selcall or "none" ANI fields are shown and editable in several groups, and drive the device's
' voice messages over USB. Play buttons put a message number in usboutBuf(2) and command 97 in
' usboutBuf(0), then call DoUSBWrite followed by DoUSBRead. Record buttons put command 96 and the
' message number in the same shared buffer and then open the modal RecMsg dialog. Location buttons
' take their message number from the digits at the end of the clicked control's name. The Print
' menu saves the file for the active model and prints only if that save succeeds.
Imports System.Threading.Thread
Imports System.Convert
Imports System.Math
Imports SimpleUSB.SimpleUSB

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Key filter: digits and '.' pass through unchanged. Backspace passes too. Escape puts back
    ''' OldValue. Enter runs CompareMinMax and puts back OldValue if that returns False. Any other
    ''' key is swallowed by setting KeyChar to vbNullChar. Several dots can be typed, because only
    ''' single characters are checked here.
    ''' </summary>
    Private Sub rtbHyst1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbHyst1.KeyPress

        ' InStr is 1-based and returns 0 when the character is absent, so this block runs only for
        ' characters outside the allowed set.
        If InStr("0123456789" & ".", e.KeyChar) <= 0 Then 'allowed characters
            If e.KeyChar = vbBack Then Exit Sub 'allow backspace
            If e.KeyChar = ChrW(27) Then       'escape
                ' Clearing KeyChar stops the Escape key from being passed on to the box as a typed
                ' character.
                e.KeyChar = vbNullChar
                rtbHyst1.Text = OldValue 'return text to previous value
                ' Alignment is set again after the Text is replaced, so the restored value stays
                ' centred.
                rtbHyst1.SelectionAlignment = HorizontalAlignment.Center
            ElseIf e.KeyChar = vbCr Then        'value entered
                ' Clearing KeyChar stops Enter from inserting a line break into the RichTextBox
                ' before the range check runs.
                e.KeyChar = vbNullChar
                If (CompareMinMax(rtbHyst1) = False) Then       'number out of range
                    rtbHyst1.Text = OldValue 'return text to previous value
                    rtbHyst1.SelectionAlignment = HorizontalAlignment.Center
                End If
            Else
                ' Letters and other symbols are dropped here rather than rejected later, so the
                ' box only ever gets digits and dots from the keyboard.
                e.KeyChar = vbNullChar 'Disable the pressed key
            End If
        End If


    End Sub

    ''' <summary>
    ''' The same range check runs when focus leaves, so a value typed without pressing Enter is
    ''' still checked. A value confirmed with Enter is checked a second time on leaving.
    ''' </summary>
    Private Sub rtbHyst1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHyst1.Leave

        If (CompareMinMax(rtbHyst1) = False) Then       'number out of range
            rtbHyst1.Text = OldValue 'return text to previous value
            rtbHyst1.SelectionAlignment = HorizontalAlignment.Center
        End If

    End Sub


    ''' <summary>
    ''' DTMF selected for group 1: the Selcall open/close boxes and their labels are hidden and
    ''' disabled, and the DTMF pair is shown and enabled. rbSelcall1_Click does the exact mirror
    ''' image.
    ''' </summary>
    Private Sub rbDTMF1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDTMF1.Click
        rtbSelcall_1op.Visible = False : lblSelcall_1op.Visible = False
        rtbSelcall_1cl.Visible = False : lblSelcall_1cl.Visible = False
        rtbSelcall_1op.Enabled = False : rtbSelcall_1cl.Enabled = False
        rtbDTMF_1op.Enabled = True : rtbDTMF_1cl.Enabled = True
        rtbDTMF_1op.Visible = True : lblDTMF_1op.Visible = True
        rtbDTMF_1cl.Visible = True : lblDTMF_1cl.Visible = True
    End Sub

    Private Sub rbSelcall1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSelcall1.Click
        rtbSelcall_1op.Visible = True : lblSelcall_1op.Visible = True
        rtbSelcall_1cl.Visible = True : lblSelcall_1cl.Visible = True
        rtbSelcall_1op.Enabled = True : rtbSelcall_1cl.Enabled = True
        rtbDTMF_1op.Enabled = False : rtbDTMF_1cl.Enabled = False
        rtbDTMF_1op.Visible = False : lblDTMF_1op.Visible = False
        rtbDTMF_1cl.Visible = False : lblDTMF_1cl.Visible = False
    End Sub

    ''' <summary>
    ''' "None" only disables both pairs. Whichever pair was last shown stays visible, but it can no
    ''' longer be edited.
    ''' </summary>
    Private Sub rbANINone1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbANINone1.Click
        rtbSelcall_1op.Enabled = False : rtbSelcall_1cl.Enabled = False
        rtbDTMF_1op.Enabled = False : rtbDTMF_1cl.Enabled = False
    End Sub

    ''' <summary>
    ''' The second group uses panels instead of single boxes. Each of the three handlers leaves
    ''' exactly one of the three panels visible. The DTMF and Selcall choices also move focus into
    ''' their entry box.
    ''' </summary>
    Private Sub rbDTMF1_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDTMF1_2.Click
        pnlANINone1_2.Visible = False : pnllSelcall_1cl_2.Visible = False
        pnlDTMF_1cl_2.Visible = True
        rtbDTMF_1cl_2.Focus()
    End Sub

    Private Sub rbSelcall1_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSelcall1_2.Click
        pnlANINone1_2.Visible = False : pnllSelcall_1cl_2.Visible = True
        pnlDTMF_1cl_2.Visible = False
        rtbSelcall_1cl_2.Focus()
    End Sub

    Private Sub rbANINone1_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbANINone1_2.Click
        pnlANINone1_2.Visible = True : pnllSelcall_1cl_2.Visible = False
        pnlDTMF_1cl_2.Visible = False
    End Sub


    ''' <summary>
    ''' The ESC group follows the same one-panel-visible pattern as the second group, with focus
    ''' moved into the chosen entry box.
    ''' </summary>
    Private Sub rbDTMF_ESC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDTMF_ESC.Click
        pnlANINoneESC.Visible = False : pnllSelcall_ESC.Visible = False
        pnlDTMF_ESC.Visible = True
        rtbDTMF_ESC.Focus()
    End Sub

    Private Sub rbSelcall_ESC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSelcall_ESC.Click
        pnlANINoneESC.Visible = False : pnllSelcall_ESC.Visible = True
        pnlDTMF_ESC.Visible = False
        rtbSelcall_ESC.Focus()
    End Sub

    Private Sub rbANINoneESC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbANINoneESC.Click
        pnlANINoneESC.Visible = True : pnllSelcall_ESC.Visible = False
        pnlDTMF_ESC.Visible = False
    End Sub

    ''' <summary>
    ''' This also handles Enter on rtbDTMF_Power itself, so putting focus straight into the DTMF box
    ''' switches the group to DTMF as well.
    ''' </summary>
    Private Sub rbDTMFPower_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDTMFPower.Enter, rtbDTMF_Power.Enter
        rtbSelcall_Power.Visible = False : lblSelcall_Power.Visible = False
        rtbSelcall_Power.Enabled = False
        rtbDTMF_Power.Enabled = True
        rtbDTMF_Power.Visible = True : lblDTMF_Power.Visible = True
        rtbDTMF_Power.Focus()
    End Sub

    Private Sub rbSelcallPower_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSelcallPower.Enter
        rtbDTMF_Power.Enabled = False : rtbDTMF_Power.Visible = False
        lblDTMF_Power.Visible = False
        rtbSelcall_Power.Visible = True : lblSelcall_Power.Visible = True
        rtbSelcall_Power.Enabled = True
        rtbSelcall_Power.Focus()
    End Sub

    ''' <summary>
    ''' As with group 1, "None" disables both boxes but leaves their visibility as it was.
    ''' </summary>
    Private Sub rbANINonePower_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbANINonePower.Click
        rtbSelcall_Power.Enabled = False : rtbDTMF_Power.Enabled = False
    End Sub

    ''' <summary>
    ''' The warning is only informational. The message is sent even when the checkbox is clear.
    ''' </summary>
    Private Sub cmdPlayLoBat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayLoBat.Click
        'play the low battery message

        If chkLBFAFB.Checked = False Then MsgBox("The ""Low battery fail alarm enable"" must be checked on the main form to enable the message.", MsgBoxStyle.OkOnly, "Warning")
        ' Refresh repaints the form, so a closed warning box is cleared from the screen before the
        ' USB exchange blocks the UI thread.
        Refresh()       'refresh the screen
        ' 8 is the low battery message number. The power fail handlers send 9.
        usboutBuf(2) = 8
        ' Byte 0 holds the command (97 = play) and byte 2 the message number. Both are set before
        ' DoUSBWrite sends the buffer, and DoUSBRead then collects the device's reply.
        usboutBuf(0) = 97
        DoUSBWrite()
        DoUSBRead()

    End Sub

    Private Sub cmdPlayPwrFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayPwrFail.Click
        'play the power fail message

        If chkEPFAFB.Checked = False Then MsgBox("The ""External power fail alarm enable"" must be checked on the main form to enable the message.", MsgBoxStyle.OkOnly, "Warning")
        ' Same sequence as the low-battery play, with message 9 and a warning tied to the external
        ' power fail checkbox.
        Refresh()       'refresh the screen
        usboutBuf(2) = 9
        usboutBuf(0) = 97
        DoUSBWrite()
        DoUSBRead()

    End Sub

    ''' <summary>
    ''' The _2 play and record buttons repeat the first set with the same message numbers, but
    ''' without any checkbox warning.
    ''' </summary>
    Private Sub cmdPlayLoBat_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayLoBat_2.Click
        'play the low battery message

        Refresh()               'refresh the screen
        usboutBuf(2) = 8
        usboutBuf(0) = 97
        DoUSBWrite()
        DoUSBRead()

    End Sub

    Private Sub cmdPlayPwrFail_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayPwrFail_2.Click
        'play the power fail message

        Refresh()       'refresh the screen
        usboutBuf(2) = 9
        usboutBuf(0) = 97
        DoUSBWrite()
        DoUSBRead()

    End Sub

    Private Sub cmdRecLoBat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecLoBat.Click


        'select msg 8 for the message number
        usboutBuf(0) = 96            'first on the USB read register
        ' The record handlers set command 96 and the message number in usboutBuf before opening
        ' the modal RecMsg dialog. The buffer therefore holds these values for as long as the
        ' dialog is shown.
        If chkLBFAFB.Checked = False Then MsgBox("The ""Low battery fail alarm enable"" must be checked on the main form to enable the message.", MsgBoxStyle.OkOnly, "Warning")
        usboutBuf(2) = 8     'message to check (0x08)
        RecMsg.ShowDialog()
        ' The dialog is disposed once it closes, because ShowDialog does not dispose a form on
        ' close.
        RecMsg.Dispose()


    End Sub

    Private Sub cmdRecPwrFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecPwrFail.Click


        'select msg 9 for the message number
        usboutBuf(0) = 96            'first on the USB read register
        If chkEPFAFB.Checked = False Then MsgBox("The ""External power fail alarm enable"" must be checked on the main form to enable the message.", MsgBoxStyle.OkOnly, "Warning")
        usboutBuf(2) = 9     'message to check (0x09)
        RecMsg.ShowDialog()
        RecMsg.Dispose()


    End Sub

    Private Sub cmdRecLoBat_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecLoBat_2.Click

        'select msg 8 for the message number
        usboutBuf(0) = 96            'first on the USB read register
        usboutBuf(2) = 8     'message to check (0x08)
        RecMsg.ShowDialog()
        RecMsg.Dispose()

    End Sub

    Private Sub cmdRecPwrFail_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecPwrFail_2.Click

        'select msg 9 for the message number
        usboutBuf(0) = 96            'first on the USB read register
        usboutBuf(2) = 9     'message to check (0x09)
        RecMsg.ShowDialog()
        RecMsg.Dispose()

    End Sub

    ''' <summary>
    ''' Mid from the 11th character drops the 10-character "cmdPlayLoc" prefix. For example,
    ''' "cmdPlayLoc12" gives "12", which maps to &amp;H15. Location n maps to &amp;H9 + n, so
    ''' locations 1 to 15 use &amp;HA to &amp;H18. "cmdPlayCleared" gives "ared", which falls
    ''' through to Case Else and uses &amp;H19. sender.name is late-bound on an Object.
    ''' </summary>
    Private Sub cmdLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayLoc1.Click, cmdPlayLoc12.Click, cmdPlayLoc13.Click, cmdPlayLoc14.Click, cmdPlayLoc15.Click, cmdPlayCleared.Click, cmdPlayLoc7.Click, cmdPlayLoc6.Click, cmdPlayLoc5.Click, cmdPlayLoc4.Click, cmdPlayLoc11.Click, cmdPlayLoc10.Click, cmdPlayLoc9.Click, cmdPlayLoc8.Click, cmdPlayLoc3.Click, cmdPlayLoc2.Click

        If chkEnLocMsg.Checked = False Then MsgBox("The ""Play Location Message"" must be checked on the main form to enable the message.", MsgBoxStyle.OkOnly, "Warning")
        Refresh()                                               'show message immediately
        Dim SendNum As String = Mid(sender.name, 11)            'convert control name to number
        Select Case SendNum                                     'update the message number

            Case "1" : usboutBuf(2) = &HA
            Case "2" : usboutBuf(2) = &HB
            Case "3" : usboutBuf(2) = &HC
            Case "4" : usboutBuf(2) = &HD
            Case "5" : usboutBuf(2) = &HE
            Case "6" : usboutBuf(2) = &HF
            Case "7" : usboutBuf(2) = &H10
            Case "8" : usboutBuf(2) = &H11
            Case "9" : usboutBuf(2) = &H12
            Case "10" : usboutBuf(2) = &H13
            Case "11" : usboutBuf(2) = &H14
            Case "12" : usboutBuf(2) = &H15
            Case "13" : usboutBuf(2) = &H16
            Case "14" : usboutBuf(2) = &H17
            Case "15" : usboutBuf(2) = &H18
            ' Case Else catches the Cleared button, and also any control name whose tail is not a
            ' number from 1 to 15.
            Case Else : usboutBuf(2) = &H19

        End Select

        ' The command byte is written after the message number. Both only need to be set before
        ' DoUSBWrite.
        usboutBuf(0) = 97

        DoUSBWrite()
        DoUSBRead()

    End Sub

    ''' <summary>
    ''' The record buttons use a 9-character "cmdRecLoc" prefix, so Mid starts at character 10.
    ''' "cmdRecLoc7" gives "7", which maps to &amp;H10, and "cmdRecCleared" gives "ared", which maps
    ''' to &amp;H19. The mapping table matches the play handler, so each location plays and records
    ''' the same message number.
    ''' </summary>
    Private Sub cmdRecLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecLoc1.Click, cmdRecLoc12.Click, cmdRecLoc13.Click, cmdRecLoc14.Click, cmdRecLoc15.Click, cmdRecCleared.Click, cmdRecLoc7.Click, cmdRecLoc6.Click, cmdRecLoc5.Click, cmdRecLoc4.Click, cmdRecLoc11.Click, cmdRecLoc10.Click, cmdRecLoc9.Click, cmdRecLoc8.Click, cmdRecLoc3.Click, cmdRecLoc2.Click

        usboutBuf(0) = 96
        If chkEnLocMsg.Checked = False Then MsgBox("The ""Play Location Message"" must be checked on the main form to enable the message.", MsgBoxStyle.OkOnly, "Warning")
        Dim SendNum As String = Mid(sender.name, 10)            'convert control name to number
        Select Case SendNum                                     'update the message number

            Case "1" : usboutBuf(2) = &HA
            Case "2" : usboutBuf(2) = &HB
            Case "3" : usboutBuf(2) = &HC
            Case "4" : usboutBuf(2) = &HD
            Case "5" : usboutBuf(2) = &HE
            Case "6" : usboutBuf(2) = &HF
            Case "7" : usboutBuf(2) = &H10
            Case "8" : usboutBuf(2) = &H11
            Case "9" : usboutBuf(2) = &H12
            Case "10" : usboutBuf(2) = &H13
            Case "11" : usboutBuf(2) = &H14
            Case "12" : usboutBuf(2) = &H15
            Case "13" : usboutBuf(2) = &H16
            Case "14" : usboutBuf(2) = &H17
            Case "15" : usboutBuf(2) = &H18
            Case Else : usboutBuf(2) = &H19

        End Select

        'Read the message
        RecMsg.ShowDialog()
        ' As with the other record buttons, the dialog is disposed after it closes.
        RecMsg.Dispose()

    End Sub

    Private Sub rbLatchOpen1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLatchOpen1.Click

        ' Both latched modes enable the press-and-hold option. rbLatchNone1_Click turns it off
        ' again.
        chkPressNHoldRes.Enabled = True   'used only in latched PIT type

    End Sub

    Private Sub rbLatchClosed1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLatchClosed1.Click

        chkPressNHoldRes.Enabled = True   'used only in latched PIT type

    End Sub

    Private Sub rbLatchNone1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLatchNone1.Click

        ' Without a latch mode, press-and-hold is both disabled and unchecked, so no stale tick is
        ' left behind. The two debounce combos are enabled again.
        chkPressNHoldRes.Enabled = False
        chkPressNHoldRes.Checked = False
        cmbDebounceTimeOp1.Enabled = True
        cmbDebounceTimeCl1.Enabled = True

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click

        ' This holds the result of whichever save routine runs next.
        Dim OKprint As Boolean              'a function value

        ' ExpandedModel is tested before RQAmodel, so the expanded save wins if both flags are
        ' set. RENVERA is the default when neither is set.
        If ExpandedModel Then
            OKprint = Save_Print_File_ExpModel()       ' Save the program and print it  - Expanded model
        ElseIf RQAmodel Then
            OKprint = Save_Print_File_RQA()     ' Save the program and print it  - RQA
        Else
            OKprint = Save_Print_File_RENVERA()       ' Save the program and print it - RENVERA
        End If

        ' If the save routine returns False, nothing is printed.
        If OKprint Then
            Print_RadioData()               'do the printing
        End If

    End Sub


End Class
