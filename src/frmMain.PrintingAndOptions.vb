Option Explicit On

Imports System.IO

Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub Print_RadioData()
        Dim MyFreeFileNum As Integer
        Dim DialogResult As DialogResult

        'Sets the Print Document object to the print dialog box's printdocument property.
        DialogsPrintDocument = New System.Drawing.Printing.PrintDocument
        With PrintDialog1
            .AllowCurrentPage = False
            .AllowPrintToFile = False
            .AllowSelection = False
            .AllowSomePages = False
            .Document = DialogsPrintDocument
            .PrinterSettings.DefaultPageSettings.Margins.Top = 25
            .PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
            .PrinterSettings.DefaultPageSettings.Margins.Left = 0
            .PrinterSettings.DefaultPageSettings.Margins.Right = 25
        End With

        MyFileName = AppPath & "\Print.txt"

        ' Sets the printer settings so it can be used in the print subroutine.
        DialogsPrintDocument.PrinterSettings = PrintDialog1.PrinterSettings

        ' The page handler consumes this string as it prints, so it has to be rebuilt from the
        ' file before every print.
        strPrintRecord = "" 'Clears the print string

        DialogResult = PrintDialog1.ShowDialog     ' Call the print dialog object and displays it.

        If DialogResult = Windows.Forms.DialogResult.OK Then
            ' This code simply opens the disk file and reads
            ' it one item at a time until the "END" marker.

            MyFreeFileNum = FreeFile()
            ' Print.txt in AppPath must already exist.
            FileOpen(MyFreeFileNum, MyFileName, OpenMode.Input)

            Input(MyFreeFileNum, strPrintTestData)

            ' The item read before the loop is always appended. After that, the loop stops at the
            ' first "END" item and does not append it. The file needs that marker, or Input runs
            ' past the end of the file and raises an error.
            Do
                strPrintRecord = strPrintRecord & strPrintTestData & vbNewLine
                Input(MyFreeFileNum, strPrintTestData)

            Loop Until strPrintTestData = "END"

            FileClose(MyFreeFileNum)

            'Does the actual printing
            DialogsPrintDocument.Print()

        End If

    End Sub


    Private Sub mfilePrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mfilePrintPreview.Click
        'Saves the print file and opens it
        Dim OKprint As Boolean

        ' ExpandedModel takes precedence over RQAmodel. Any other case uses the RENVERA layout.
        If ExpandedModel = True Then
            OKprint = Save_Print_File_ExpModel()
        ElseIf RQAmodel = True Then
            OKprint = Save_Print_File_RQA()
        Else
            OKprint = Save_Print_File_RENVERA()
        End If

        ' The file is opened only if the save routine returned True. Process.Start opens it in the
        ' program associated with .txt files.
        If OKprint = True Then
            Process.Start(AppPath & "\print.txt")

        End If

    End Sub

    Private Sub DialogsPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DialogsPrintDocument.PrintPage
        ' This prints each line.  Basically, it
        ' uses the method MeasureString to determine where
        ' the line of text will fit within the rectangle.
        ' The variables linesfilled and charsfilled will
        ' store the lines and letters, respectively, that fit.
        Dim fnt As Font
        Dim linesfilled As Integer
        Dim charsfilled As Integer
        Dim layoutrect As RectangleF
        Dim layoutarea As SizeF
        Dim printtext As String

        ' Courier New has a fixed pitch, so the columns of the settings file line up on paper.
        fnt = New System.Drawing.Font("courier new", 8)
        layoutrect = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        ' The height is one line short of the margin box, so the text measured to fit never
        ' includes a partly clipped last line when it is drawn into the full rectangle.
        layoutarea = New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - fnt.GetHeight(e.Graphics))

        'strPrintRecord=Whole text of data in the file
        ' linesfilled=lines of data that can fit on the page.
        ' charsfilled=chars of data that can fit on the page.
        Dim oFormat As New StringFormat()
        ' The same StringFormat is used for measuring and drawing, so the characters drawn are the
        ' ones counted in charsfilled.
        oFormat.Trimming = StringTrimming.Word

        e.Graphics.MeasureString(strPrintRecord, fnt, layoutarea, oFormat, charsfilled, linesfilled)
        printtext = strPrintRecord.Substring(0, charsfilled)

        e.Graphics.DrawString(printtext, fnt, Brushes.Black, layoutrect, oFormat)
        If charsfilled < strPrintRecord.Length Then
            ' The printed characters are removed from strPrintRecord, so each PrintPage call
            ' starts where the last page ended and the string is empty once printing is done.
            strPrintRecord = strPrintRecord.Remove(0, charsfilled)

            ' If the HasMorePages member is set to True, then
            ' the PrintPage event will be called again.
            e.HasMorePages = True

        Else
            ' All characters in strPrintRecord have been printed.
            e.HasMorePages = False

        End If

    End Sub


    Private Sub chkLatchClosed1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLatchClosed1.Click
        If chkLatchClosed1.Checked = True Then
            rbLatchNone1.Checked = False
            ' Press-and-hold reset is offered only when a latch is set and fwrev is at least
            ' 32.11.
            If fwrev >= 32.11 Then
                chkPressNHoldRes.Enabled = True
            Else
                chkPressNHoldRes.Enabled = False
            End If
        ElseIf chkLatchOpen1.Checked = True Then
            rbLatchNone1.Checked = False
            If fwrev >= 32.11 Then
                chkPressNHoldRes.Enabled = True
            Else
                chkPressNHoldRes.Enabled = False
            End If
        Else
            rbLatchNone1.Checked = True
            If rbKeyfob1.Checked <> True Then
                chkPressNHoldRes.Enabled = False
                chkPressNHoldRes.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors chkLatchClosed1_Click with the two latches swapped. Keep both handlers in step.
    ''' </summary>
    Private Sub chkLatchOpen1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLatchOpen1.Click
        If chkLatchOpen1.Checked = True Then
            rbLatchNone1.Checked = False
            If fwrev >= 32.11 Then
                chkPressNHoldRes.Enabled = True
            Else
                chkPressNHoldRes.Enabled = False
            End If
        ElseIf chkLatchClosed1.Checked = True Then
            rbLatchNone1.Checked = False
            If fwrev >= 32.11 Then
                chkPressNHoldRes.Enabled = True
            Else
                chkPressNHoldRes.Enabled = False
            End If
        Else
            rbLatchNone1.Checked = True
            If rbKeyfob1.Checked <> True Then
                chkPressNHoldRes.Enabled = False
                chkPressNHoldRes.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' chkAppPwrBattMsg stays enabled while either chkLBFAFB or chkEPFAFB is checked. It is
    ''' disabled and cleared only when both are off.
    ''' </summary>
    Private Sub chkLBFAFB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLBFAFB.Click
        'Checks to see if "Low Battery First Activation" checkbox is checked
        If chkLBFAFB.Checked = True Then
            chkAppPwrBattMsg.Enabled = True
        ElseIf chkEPFAFB.Checked = True Then
            ' do nothing here!
        Else
            chkAppPwrBattMsg.Enabled = False
            chkAppPwrBattMsg.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as chkLBFAFB_Click, seen from the other checkbox.
    ''' </summary>
    Private Sub chkEPFAFB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEPFAFB.Click
        If chkEPFAFB.Checked = True Then
            chkAppPwrBattMsg.Enabled = True
        ElseIf chkLBFAFB.Checked = True Then
            ' do nothing here!
        Else
            chkAppPwrBattMsg.Enabled = False
            chkAppPwrBattMsg.Checked = False
        End If
    End Sub

    Private Sub rbPS1s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPS1s.Click
        ' With inputs polled every second, the lowest value allowed in the delay box rises to 1 to
        ' match.
        rtbMsgDlyTX.Tag = "V|1|5|"
        'Since this radio button checks inputs every second, you
        'need to check the "Message Delay on TX" and display a message box
        If Val(rtbMsgDlyTX.Text) < 1 Then
            MsgBox("With inputs checked every second, the Message delay on TX can not be less than 1 SEC." & vbNewLine & "Message delay on TX is being set to 1 SEC", , "Message delay on TX Error")
            rtbMsgDlyTX.Text = "1"
            rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center
        End If
    End Sub

    Private Sub rbPS250ms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPS250ms.Click
        ' 250 ms polling lowers the minimum to .25. A delay already entered is not changed.
        rtbMsgDlyTX.Tag = "V|.25|5|"
    End Sub


    Private Sub My_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbClosed_Time1.KeyDown, _
            rtbCustID.KeyDown, rtbDTMF_1cl.KeyDown, rtbDTMF_1op.KeyDown, rtbDTMF_ESC.KeyDown, rtbIDDelay.KeyDown, rtbIDDuration.KeyDown, _
            rtbMsgDlyTX.KeyDown, rtbMsgInp_1_Op_Rec.KeyDown, rtbOpen_Time1.KeyDown, rtbSelcall_1cl.KeyDown, rtbSelcall_1op.KeyDown, rtbSelcall_ESC.KeyDown, _
            rtbTerminal.KeyDown, rtbTxFreq1.KeyDown, rtbMsgInp_1_Cl_Rec.KeyDown, _
            rtbFinger.KeyDown, rtbHiAnaSetPt1.KeyDown, rtbHyst1.KeyDown, rtbLoAnaSetPt1.KeyDown, _
            rtbClosed_Time1_2.KeyDown, rtbDTMF_1cl_2.KeyDown, rtbTxFreq1_2.KeyDown, _
            rtbOpen_Time1_2.KeyDown, rtbSelcall_1cl_2.KeyDown, rtb_LoBat_Time_2.KeyDown, rtb_PwrFail_Time_2.KeyDown, rtbTxFreq1_3.KeyDown, _
            rtbTxFreqPwr.KeyDown, rtbDTMF_Power.KeyDown, rtbSelcall_Power.KeyDown, _
            rtbIDCode0.KeyDown, rtbIDCode1.KeyDown, rtbIDCode2.KeyDown, rtbIDCode3.KeyDown, rtbIDCode4.KeyDown, rtbIDCode5.KeyDown, rtbIDCode6.KeyDown, rtbIDCode7.KeyDown, rtbIDCode8.KeyDown, rtbIDCode9.KeyDown, rtbIDCodeE.KeyDown

        ' Enter is swallowed in all these boxes so a RichTextBox never gets a second line.
        If e.KeyCode <> Keys.Enter Then
            ' other keys pass through; the enter key is handled here so it does not insert a new line.
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub rtbIDCode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles rtbIDCodeE.Enter, rtbIDCode4.Enter, rtbIDCode5.Enter, rtbIDCode6.Enter, rtbIDCode7.Enter, rtbIDCode8.Enter, rtbIDCode9.Enter, rtbIDCode0.Enter, rtbIDCode1.Enter, rtbIDCode2.Enter, rtbIDCode3.Enter
        OldValue = sender.Text ' save the current value
    End Sub

    Private Sub rtbIDCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles rtbIDCodeE.KeyPress, rtbIDCode4.KeyPress, rtbIDCode5.KeyPress, rtbIDCode6.KeyPress, rtbIDCode7.KeyPress, rtbIDCode8.KeyPress, rtbIDCode9.KeyPress, rtbIDCode0.KeyPress, rtbIDCode1.KeyPress, rtbIDCode2.KeyPress, rtbIDCode3.KeyPress
        ' Only digits, Backspace, Escape and Enter get through. Clearing KeyChar keeps any other
        ' key out of the box.
        If (InStr("0123456789", e.KeyChar) > 0) Then
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf (e.KeyChar = Chr(Keys.Back)) Then 'Let them back up even if beyond the end range
        ElseIf (e.KeyChar = Chr(Keys.Escape)) Then 'Let them erase the data + revert to prior value
            e.KeyChar = ""
            sender.Text = OldValue
            sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf (e.KeyChar = Chr(Keys.Enter)) Then 'Let them Enter when a proper value
            e.KeyChar = ""
            ' Enter keeps the new text only if Range.RangeCheck accepts it. Otherwise the value
            ' from when the box was entered comes back.
            If (Range.RangeCheck(sender) = False) Then
                sender.Text = OldValue
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = ""
        End If
    End Sub

    Private Sub rtbIDCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles rtbIDCodeE.Leave, rtbIDCode4.Leave, rtbIDCode5.Leave, rtbIDCode6.Leave, rtbIDCode7.Leave, rtbIDCode8.Leave, rtbIDCode9.Leave, rtbIDCode0.Leave, rtbIDCode1.Leave, rtbIDCode2.Leave, rtbIDCode3.Leave
        ' Text that arrives without KeyPress, such as a paste, is checked here, so leaving a box
        ' keeps only a value that passes RangeCheck.
        If (Range.RangeCheck(sender) = False) Then 'Do entry range check here
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rbGroupA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGroupA.Click

        Dim Message, Title As String
        Dim style As MsgBoxStyle
        Dim ChanCount As Integer
        Dim intResponse As Integer

        Message = "Selecting this will change the message allocation for Group A. Any programmed messages" & vbNewLine & "for Group A will have to be reprogrammed. Click ""OK"" to accept changes or ""Cancel""."   ' Set prompt.
        Title = "Message Allocation Changed"   ' Set title.

        ' Display message and title.
        style = vbOKCancel + MsgBoxStyle.Critical
        intResponse = MsgBoxResult.Ok
        ' After the first accepted allocation change, Datachanged2 stays True and later group
        ' changes apply without asking again.
        If Datachanged2 <> True Then
            intResponse = MsgBox(Message, style, Title)
        End If

        'If the person presses okay, do the following to make the change reflected in the textboxes and grid.  If they press Cancel, the selection will revert to saved value in check box.
        If intResponse = MsgBoxResult.Ok Then
            Datachanged2 = True
            Call Load_Input_Data() 'Reload data when it was changed!

            rtbMsgInp_1_Cl_Rec.Text = "No"
            rtbMsgInp_1_Cl_Rec.SelectionAlignment = HorizontalAlignment.Center
            rtbMsgInp_1_Op_Rec.Text = "No"

            rtbMsgInp_1_Op_Rec.SelectionAlignment = HorizontalAlignment.Center
            ' Group A has 24 seconds of message time split evenly across the inputs. For example,
            ' cmbNumInp index 2 (3 inputs) gives 8 seconds each. The division is floating point,
            ' so 5 inputs gives 4.8.
            rtbOpen_Time1.Text = (24 / (cmbNumInp.SelectedIndex + 1)) & " Seconds"
            rtbClosed_Time1.Text = (24 / (cmbNumInp.SelectedIndex + 1)) & " Seconds"
            rtbGrpMsgLen.Text = (24 / (cmbNumInp.SelectedIndex + 1))
            rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
            ' Curr_chkSing_Both_2 is False for a single group and True only after Group A and B is
            ' accepted.
            Curr_chkSing_Both_2 = False     ' Changed to false, indicates a Group A message allocation
            ' Clear the close (0x20) and open (0x10) recorded flags, because recordings made under
            ' the old allocation no longer fit. Xor is applied only when the bit is set, so it
            ' always clears and never sets.
            If (Structures.RadioData.UserPrefs.Msg_Recorded And 32) = 32 Then
                Structures.RadioData.UserPrefs.Msg_Recorded = Structures.RadioData.UserPrefs.Msg_Recorded Xor 32             '0x20 (CLOSE codeG RECORDED)
            End If
            If (Structures.RadioData.UserPrefs.Msg_Recorded And 16) = 16 Then
                Structures.RadioData.UserPrefs.Msg_Recorded = Structures.RadioData.UserPrefs.Msg_Recorded Xor 16             '0x10 (OPEN code RECORDED)
            End If
        Else    ' User pressed cancel, restore value in control
            ' On Cancel, the group goes back to the one in RadioData (bits &H1 and &H2): the question
            ' is asked only while no group change has been accepted.
            rbGroupA.Checked = (Structures.RadioData.UserPrefs.Inp_Msgs And 3) = 1
            rbGroupB.Checked = (Structures.RadioData.UserPrefs.Inp_Msgs And 3) = 2
            rbGroupAB.Checked = (Structures.RadioData.UserPrefs.Inp_Msgs And 3) = 3
        End If
        ' This runs on Cancel too. Each input is loaded and copied into its grid column, with
        ' ChanIndex going 1 to SelectedIndex + 1.
        For ChanCount = 0 To cmbNumInp.SelectedIndex
            ChanIndex = ChanCount + 1
            Load_Input_Data()
            UpdateGrid()
        Next ChanCount

    End Sub

    Private Sub rbGroupB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGroupB.Click

        Dim Message, Title As String
        Dim style As MsgBoxStyle
        Dim ChanCount As Integer
        Dim intResponse As Integer

        Message = "Selecting this will change the message allocation for Group B. Any programmed messages" & vbNewLine & "for Group B will have to be reprogrammed. Click ""OK"" to accept changes or ""Cancel""."   ' Set prompt.
        Title = "Message Allocation Changed"   ' Set title.

        ' Display message and title.
        style = vbOKCancel + MsgBoxStyle.Critical
        intResponse = MsgBoxResult.Ok
        If Datachanged2 <> True Then
            intResponse = MsgBox(Message, style, Title)
        End If

        'If the person presses Okay, do the following to make the change reflected in the textbox and grid.  If they press Cancel, the selection will revert to save value in check box.
        If intResponse = MsgBoxResult.Ok Then
            Datachanged2 = True
            Call Load_Input_Data() 'Reload data when it was changed!

            rtbMsgInp_1_Cl_Rec.Text = "No"
            rtbMsgInp_1_Cl_Rec.SelectionAlignment = HorizontalAlignment.Center
            rtbMsgInp_1_Op_Rec.Text = "No"

            rtbMsgInp_1_Op_Rec.SelectionAlignment = HorizontalAlignment.Center
            rtbOpen_Time1.Text = (24 / (cmbNumInp.SelectedIndex + 1)) & " Seconds"
            rtbClosed_Time1.Text = (24 / (cmbNumInp.SelectedIndex + 1)) & " Seconds"
            rtbGrpMsgLen.Text = (24 / (cmbNumInp.SelectedIndex + 1))
            rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
            Curr_chkSing_Both_2 = False

            If (Structures.RadioData.UserPrefs.Msg_Recorded And 32) = 32 Then
                Structures.RadioData.UserPrefs.Msg_Recorded = Structures.RadioData.UserPrefs.Msg_Recorded Xor 32             '0x20 (CLOSE codeG RECORDED)
            End If
            If (Structures.RadioData.UserPrefs.Msg_Recorded And 16) = 16 Then
                Structures.RadioData.UserPrefs.Msg_Recorded = Structures.RadioData.UserPrefs.Msg_Recorded Xor 16             '0x10 (OPEN code RECORDED)
            End If
        Else    ' User pressed cancel, restore value in control
            rbGroupA.Checked = (Structures.RadioData.UserPrefs.Inp_Msgs And 3) = 1
            rbGroupB.Checked = (Structures.RadioData.UserPrefs.Inp_Msgs And 3) = 2
            rbGroupAB.Checked = (Structures.RadioData.UserPrefs.Inp_Msgs And 3) = 3
        End If
        For ChanCount = 0 To cmbNumInp.SelectedIndex
            ChanIndex = ChanCount + 1
            Load_Input_Data()
            UpdateGrid()
        Next ChanCount
    End Sub

    Private Sub rbGroupAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGroupAB.Click

        Dim Message, Title As String
        Dim style As MsgBoxStyle
        Dim ChanCount As Integer
        Dim intResponse As Integer

        Message = "Selecting this will change the message allocation for Group A and B. Any programmed messages" & vbNewLine & "for Group A and B will have to be reprogrammed. Click ""OK"" to accept changes or ""Cancel""."   ' Set prompt.
        Title = "Message Allocation Changed"   ' Set title.

        ' Display message and title.
        style = vbOKCancel + MsgBoxStyle.Critical
        intResponse = MsgBoxResult.Ok
        If Datachanged2 <> True Then
            intResponse = MsgBox(Message, style, Title)
        End If
        'If the person presses Okay, do the following to make the change reflected in the textbox and grid.  If they press Cancel.  Selection will revert to save value in check box.
        If intResponse = MsgBoxResult.Ok Then
            Datachanged2 = True   ' Set when Message Group changed.
            Call Load_Input_Data() 'Reload data when it was changed!

            rtbMsgInp_1_Cl_Rec.Text = "No"
            rtbMsgInp_1_Cl_Rec.SelectionAlignment = HorizontalAlignment.Center
            rtbMsgInp_1_Op_Rec.Text = "No"

            rtbMsgInp_1_Op_Rec.SelectionAlignment = HorizontalAlignment.Center
            ' With Group A and B, each input's share is halved. For example, index 2 (3 inputs)
            ' gives 24 / 3 / 2 = 4 seconds.
            rtbOpen_Time1.Text = (24 / (cmbNumInp.SelectedIndex + 1) / 2) & " Seconds"
            rtbClosed_Time1.Text = (24 / (cmbNumInp.SelectedIndex + 1) / 2) & " Seconds"
            rtbGrpMsgLen.Text = (24 / (cmbNumInp.SelectedIndex + 1) / 2)
            rtbGrpMsgLen.SelectionAlignment = HorizontalAlignment.Center
            Curr_chkSing_Both_2 = True     ' Changed to true, indicates a Group A and B message allocation
            If (Structures.RadioData.UserPrefs.Msg_Recorded And 32) = 32 Then
                Structures.RadioData.UserPrefs.Msg_Recorded = Structures.RadioData.UserPrefs.Msg_Recorded Xor 32             '0x20 (CLOSE codeG RECORDED)
            End If
            If (Structures.RadioData.UserPrefs.Msg_Recorded And 16) = 16 Then
                Structures.RadioData.UserPrefs.Msg_Recorded = Structures.RadioData.UserPrefs.Msg_Recorded Xor 16             '0x10 (OPEN code RECORDED)
            End If
        Else    ' User pressed cancel, restore value in control
            rbGroupA.Checked = (Structures.RadioData.UserPrefs.Inp_Msgs And 3) = 1
            rbGroupB.Checked = (Structures.RadioData.UserPrefs.Inp_Msgs And 3) = 2
            rbGroupAB.Checked = (Structures.RadioData.UserPrefs.Inp_Msgs And 3) = 3
        End If


        For ChanCount = 0 To cmbNumInp.SelectedIndex
            ChanIndex = ChanCount + 1
            Load_Input_Data()
            UpdateGrid()
        Next ChanCount
    End Sub

    Private Sub DebugToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebugToolStripMenuItem.Click
        gbMain.Visible = False
        gbDebug.Visible = True
    End Sub


    Private Sub chkEscalateEn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEscalateEn.CheckedChanged
        If sender.checked Then
            gbEscalateChannel.Enabled = True
            pnlANISecondChannel.Enabled = True
        Else
            gbEscalateChannel.Enabled = False
            pnlANISecondChannel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Index 0 turns escalation off and unchecks chkEscalateEn. Any other index enables the
    ''' controls, and then gbEscalateChannel follows chkEscalateEn.
    ''' </summary>
    Private Sub cmbEscMsgOn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEscMsgOn.SelectedIndexChanged
        If sender.SelectedIndex = 0 Then
            lblTimeBetweenMsgESC.Enabled = False
            cmbTimeBetweenMsgESC.Enabled = False
            pnlANISecondChannel.Enabled = False
            gbEscalateChannel.Enabled = False
            chkEscalateEn.Enabled = False
            ' Unchecking raises chkEscalateEn_CheckedChanged, which disables the group and panel
            ' again.
            chkEscalateEn.Checked = False
        Else
            lblTimeBetweenMsgESC.Enabled = True
            cmbTimeBetweenMsgESC.Enabled = True
            pnlANISecondChannel.Enabled = True
            gbEscalateChannel.Enabled = True
            chkEscalateEn.Enabled = True
            If chkEscalateEn.Checked = True Then
                gbEscalateChannel.Enabled = True
            Else
                gbEscalateChannel.Enabled = False
            End If
        End If
    End Sub


End Class
