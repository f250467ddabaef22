' Handles the main form's configuration editing: filtering keys in a set-point box, refreshing the
' alignment frequency display, laying out the summary grid, opening a group-box editor for a grid
' column or the Program ID view, and committing edits when OK is clicked. The shared field
' ChanIndex links these steps. DataGridView1_DoubleClick sets it to 1–5 and
' ProgramIDToolStripMenuItem_Click sets it to 6. OK_Button_Click then reads it to choose which
' commit routine runs and which panel to hide. Each editor opens with DisableMenus and a hidden
' MenuStrip1, and only OK_Button_Click calls EnableMenus and shows the menu strip again.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting e.KeyChar to Chr(0) cancels the keystroke. Keys.Space, Escape, Back and Enter have
    ''' the same codes as their ASCII characters (32, 27, 8, 13), so comparing them with KeyChar
    ''' works. The Back branch is empty so that backspace passes through unchanged. Enter is also
    ''' passed through, after validation.
    ''' </summary>
    Private Sub rtbLoAnaSetPt1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbLoAnaSetPt1.KeyPress

        If e.KeyChar = Chr(Keys.Space) Then 'Eat the space bar
            e.KeyChar = Chr(0)
        ElseIf e.KeyChar = Chr(Keys.Escape) Then 'User pressed Escape, restore old value
            e.KeyChar = Chr(0)
            ' Assigning Text to a RichTextBox replaces its content, so centering is applied again
            ' after every restore to keep the value centered.
            rtbLoAnaSetPt1.Text = OldValue
            rtbLoAnaSetPt1.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = Chr(Keys.Back) Then 'Process backspace like you'd expect

        ElseIf e.KeyChar = Chr(Keys.Enter) Then 'User pressed enter
            ' Only the Boolean result of Range.CompareMinMax is used here. When it is False, the
            ' box returns to OldValue; when it is True, the typed text stays as it is.
            If Not Range.CompareMinMax(rtbLoAnaSetPt1) Then 'Restore old value if values is not in range
                rtbLoAnaSetPt1.Text = OldValue
                rtbLoAnaSetPt1.SelectionAlignment = HorizontalAlignment.Center
            End If
        ElseIf InStr("0123456789.", e.KeyChar) <= 0 Then  'Only allow numerals(Needed to deny some DECIMAL symbols)
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Repeats the Enter check so that leaving the box by Tab or mouse cannot keep an out-of-range
    ''' value.
    ''' </summary>
    Private Sub rtbLoAnaSetPt1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbLoAnaSetPt1.Leave
        If Not Range.CompareMinMax(rtbLoAnaSetPt1) Then 'Restore old value if values is not in range
            rtbLoAnaSetPt1.Text = OldValue
            rtbLoAnaSetPt1.SelectionAlignment = HorizontalAlignment.Center
        End If
    End Sub
    

    ''' <summary>
    ''' CheckedChanged fires both for the button being checked and for the one being unchecked, so
    ''' switching options runs two of these handlers. Each writes the same ALGNFREQ text, so the end
    ''' result does not change.
    ''' </summary>
    Private Sub rbAlignFreq_Checked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAlignFreq.CheckedChanged
        Me.txtAlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rbAlignHiPwr_Checked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAlignHiPwr.CheckedChanged
        Me.txtAlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rbAlignLowPwr_Checked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAlignLowPwr.CheckedChanged
        Me.txtAlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rbAlignBal_Checked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAlignBal.CheckedChanged
        Me.txtAlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rbAlignNarQCDev_Checked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAlignNarQCDev.CheckedChanged
        Me.txtAlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same refresh as the other alignment option handlers: both alignment frequency boxes show
    ''' ALGNFREQ, and the RichTextBox is re-centered after its Text is replaced.
    ''' </summary>
    Private Sub rbAdj_N_Voice_Dev_Checked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAdj_N_Voice_Dev.CheckedChanged
        Me.txtAlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        Me.rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Resets address to -1 and EEString to empty before anything new arrives, then puts the caret
    ''' at the end of rtbTerminal. Only the first byte of usboutBuf is set; this handler does not
    ''' send it.
    ''' </summary>
    Private Sub rbReadPot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbReadPot.Click
        address = -1
        EEString = ""
        rtbTerminal.Focus()
        ' Select with a length of 0 places the caret after the last character with nothing
        ' selected.
        rtbTerminal.Select(rtbTerminal.Text.Length, 0)
        usboutBuf(0) = 152
    End Sub

    ''' <summary>
    ''' Writes one flash page per click. When BootAddr equals 60416 afterwards, BootInProcess is
    ''' cleared and BootState returns to 0.
    ''' </summary>
    Private Sub NextPagebtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        WriteFlashPage()
        If BootAddr = 60416 Then
            BootInProcess = False
            BootState = 0
        End If
    End Sub
   
    ''' <summary>
    ''' Opens the Program ID view. ChanIndex 6 is the value that OK_Button_Click matches to hide
    ''' gbProgID again.
    ''' </summary>
    Private Sub ProgramIDToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgramIDToolStripMenuItem.Click

        Me.Refresh()

        'Set ChanIndex to a value NOT equal to 0-3 (RX OPTIONS), 4 (POWER OPTIONS), to use the magic in UpdateGrid() sub
        DisableMenus()
        MenuStrip1.Visible = False
        ChanIndex = 6 'Switch to power options
        gbProgID.Visible = True
        gbProgID.BringToFront()
        ' Hides whichever main panel the model uses. OK_Button_Click later shows the same one
        ' (gbMain_2 or gbMain) on the same ExpandedModel test.
        If ExpandedModel Then
            gbMain_2.Visible = False
        Else
            gbMain.Visible = False
        End If

        'Display Firmware Version
        lblFWRev.Text = "Firmware Version:  " & FormatNumber(fwrev, 2)
        'Display Max Frequency
        lblMaxFreq.Text = "Maximum Frequency:  " & freqToStr(RadioData.ReadOnlys.RADFRQH) + " MHz"
        'Display Min Frequency
        lblMinFreq.Text = "Minimum Frequency:  " & freqToStr(RadioData.ReadOnlys.RADFRQL) + " MHz"
        'Display Date of Manufacture
        lblEEDOM.Text = "Date of Manufacture:  20" & RadioData.ReadOnlys.EEDOMYR & " week " & RadioData.ReadOnlys.EEDOMWK
        'Display Alignment Frequency
        lblAlignFreq.Text = "Alignment Frequency:  " + freqToStr(RadioData.ReadOnlys.ALGNFREQ) + " MHz"

        'Display Serial Number
        If RadioData.ReadOnlys.SERIALN_2 <> "" Then
            ' When SERIALN_2 is empty, the case number is taken from SERIALN instead. Mid is
            ' 1-based, so it takes characters 6 to 10. A string shorter than 10 characters gives
            ' fewer characters, or an empty string if it is shorter than 6.
            lblSERIALN.Text = "Case Serial Number:  " & RadioData.ReadOnlys.SERIALN_2
            lblBoardSerNum.Text = "Board Serial Number:  " & RadioData.ReadOnlys.Board_SERIALN
            lblBoardSerNum.Visible = True
        Else
            lblSERIALN.Text = "Case Serial Number:  " & Mid(RadioData.ReadOnlys.SERIALN, 6, 5)
        End If
        ' This check runs after the serial block. An empty Board_SERIALN always hides the board
        ' label, even if the branch above made it visible. When SERIALN_2 is empty but
        ' Board_SERIALN is not, neither block sets the label, so it keeps its previous visibility.
        If RadioData.ReadOnlys.Board_SERIALN <> "" Then
            'nop
        Else
            lblBoardSerNum.Visible = False
        End If

        'Display FCC ID
        If CAN_GMRS Or CAN Then
            ' CAN_GMRS is tested first, so it wins over CAN and adds the trailing "G". In the MURS
            ' and default branches, FCCID is split into its first two characters, a dash, and the
            ' next three. For example, "12345" becomes "12-345" after the prefix.
            If CAN_GMRS Then
                lblFCCID.Text = "IC ID:  1084A-RIT" & RadioData.ReadOnlys.FCCID & "G"
            Else
                lblFCCID.Text = "IC ID:  1084A-RIT" & RadioData.ReadOnlys.FCCID
            End If
        ElseIf MURS Then
            lblFCCID.Text = "FCC ID:  AIERIT" & Mid(RadioData.ReadOnlys.FCCID, 1, 2) & "-" & Mid(RadioData.ReadOnlys.FCCID, 3, 3) & "M"
        Else
            lblFCCID.Text = "FCC ID:  AIERIT" & Mid(RadioData.ReadOnlys.FCCID, 1, 2) & "-" & Mid(RadioData.ReadOnlys.FCCID, 3, 3)
        End If

        'Display Program USB Cable Fingerprint
        rtbFinger.Text = RadioData.Hidden.FINGER
        ' Taken right after loading, so OldValueFinger holds the fingerprint as it was before any
        ' edit in this view.
        OldValueFinger = rtbFinger.Text
        rtbFinger.SelectionAlignment = HorizontalAlignment.Center


        'Display Date Radio was Last Reprogrammed
        Try
            ' EEDLFW is added, as a number of days, to the OLE Automation value of the base date.
            ' For example, a base of 40000.0 plus 10 gives 40010.0, ten days later. Any exception
            ' from FrmtBasedate, the arithmetic or FromOADate (which rejects out-of-range values)
            ' falls through to "Not Available".
            Dim d1 As Date = FrmtBasedate()
            lblDLFW.Text = "Date Last Re-Programmed: " & DateTime.FromOADate(RadioData.Hidden.EEDLFW + d1.ToOADate)
        Catch ex As Exception
            lblDLFW.Text = "Date Last Re-Programmed: Not Available"
        End Try

        ' The OK/Cancel panel is shown and focused on OK, so pressing Enter confirms this view
        ' through OK_Button_Click.
        tlpOK_Cancel.Visible = True
        tlpOK_Cancel.BringToFront()
        OK_Button.Focus()

    End Sub

    ''' <summary>
    ''' The polarity checkbox is usable only for entries beyond index 51. For any lower index, it is
    ''' unchecked before being disabled so that a checked state cannot stay hidden behind a disabled
    ''' control.
    ''' </summary>
    Private Sub cmbTxScc1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTxScc1.SelectedIndexChanged
        If cmbTxScc1.SelectedIndex > 51 Then
            chkQCEncodePol1.Enabled = True
        Else
            chkQCEncodePol1.Checked = False
            chkQCEncodePol1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same rule as cmbTxScc1, applied to the power-options tone list and its own polarity
    ''' checkbox.
    ''' </summary>
    Private Sub cmbTxSccPwr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTxSccPwr.SelectedIndexChanged
        If cmbTxSccPwr.SelectedIndex > 51 Then
            chkQCEncodePolPwr.Enabled = True
        Else
            chkQCEncodePolPwr.Checked = False
            chkQCEncodePolPwr.Enabled = False
        End If
    End Sub

    'Modifies the gridview to look pretty
    Public Sub SetupGrid()
        'Initialize the grid
        DataGridView1.Visible = True
        'Setup default RowCount to Radio Operations
        DataGridView1.RowCount = 30
        ' Row 13 is hidden on every call and never gets a header. The visible rows are therefore
        ' 0–12 and 14–29.
        DataGridView1.Rows.Item(13).Visible = False

        ' All 30 headers are rewritten at the start of every call. This means RQA or POS renames
        ' from an earlier call never survive into a later layout.
        DataGridView1.Rows.Item(0).HeaderCell.Value = lblTX_Freq.Text & " " & lblMHz.Text
        DataGridView1.Rows.Item(1).HeaderCell.Value = lblQC.Text
        DataGridView1.Rows.Item(2).HeaderCell.Value = "DQC Invert"
        DataGridView1.Rows.Item(3).HeaderCell.Value = "Selcall ID Open"
        DataGridView1.Rows.Item(4).HeaderCell.Value = "Selcall ID Closed"
        DataGridView1.Rows.Item(5).HeaderCell.Value = "DTMF Open"
        DataGridView1.Rows.Item(6).HeaderCell.Value = "DTMF Closed"
        DataGridView1.Rows.Item(7).HeaderCell.Value = "Companding"
        DataGridView1.Rows.Item(8).HeaderCell.Value = "TX Alert Tone"
        DataGridView1.Rows.Item(9).HeaderCell.Value = "Input Type"
        DataGridView1.Rows.Item(10).HeaderCell.Value = "Analog Set High (VDC)"
        DataGridView1.Rows.Item(11).HeaderCell.Value = "Analog Set Low (VDC)"
        DataGridView1.Rows.Item(12).HeaderCell.Value = "Hysteresis (VDC)"
        DataGridView1.Rows.Item(14).HeaderCell.Value = "Dwell/Holdoff Time Open"
        DataGridView1.Rows.Item(15).HeaderCell.Value = "Dwell/Holdoff Time Closed"
        DataGridView1.Rows.Item(16).HeaderCell.Value = "Latching"
        DataGridView1.Rows.Item(17).HeaderCell.Value = "Press and Hold Reset"
        DataGridView1.Rows.Item(18).HeaderCell.Value = "Play Message On Transmission: Open"
        DataGridView1.Rows.Item(19).HeaderCell.Value = "Play Message On Transmission: Closed"
        DataGridView1.Rows.Item(20).HeaderCell.Value = lblNumMsgTxs.Text & ": Open"
        DataGridView1.Rows.Item(21).HeaderCell.Value = lblNumMsgTxs.Text & ": Closed"
        DataGridView1.Rows.Item(22).HeaderCell.Value = lblTimeBetnTxs.Text & ": Open"
        DataGridView1.Rows.Item(23).HeaderCell.Value = lblTimeBetnTxs.Text & ": Closed"
        DataGridView1.Rows.Item(24).HeaderCell.Value = "Open Message Recorded"
        DataGridView1.Rows.Item(25).HeaderCell.Value = "Closed Message Recorded"
        DataGridView1.Rows.Item(26).HeaderCell.Value = "Low Battery Message Recorded"
        DataGridView1.Rows.Item(27).HeaderCell.Value = "Power Fail Message Recorded"
        DataGridView1.Rows.Item(28).HeaderCell.Value = "Location Message Recorded"
        DataGridView1.Rows.Item(29).HeaderCell.Value = "Message Time for each Condition"

        ' RQA layout keeps only columns 0 and 4 and hides the input-type, analog, hysteresis,
        ' latching and power-fail rows. The other branch sets all of these visible again, undoing
        ' an earlier RQA setup. Column header texts are set only in the non-RQA branch; in RQA
        ' mode they keep whatever text they already had.
        If RQAmodel Then
            'Remove (Set Invisible) CC1, CC2, CC3, Input Type, Analog High, Analog Low, Hysteresis
            'Rename some rows
            DataGridView1.Columns.Item(1).Visible = False
            DataGridView1.Columns.Item(2).Visible = False
            DataGridView1.Columns.Item(3).Visible = False

            DataGridView1.Rows.Item(9).Visible = False
            DataGridView1.Rows.Item(10).Visible = False
            DataGridView1.Rows.Item(11).Visible = False
            DataGridView1.Rows.Item(12).Visible = False

            DataGridView1.Rows.Item(16).Visible = False
            DataGridView1.Rows.Item(27).Visible = False

            DataGridView1.Rows.Item(14).HeaderCell.Value = "Holdoff Time Open"
            DataGridView1.Rows.Item(15).HeaderCell.Value = "Holdoff Time Closed"
            DataGridView1.Rows.Item(18).HeaderCell.Value = "Play Message On Transmission: Reset"
            DataGridView1.Rows.Item(19).HeaderCell.Value = "Play Message On Transmission: Assist"
            DataGridView1.Rows.Item(20).HeaderCell.Value = lblNumMsgTxs.Text & ": Reset"
            DataGridView1.Rows.Item(21).HeaderCell.Value = lblNumMsgTxs.Text & ": Assist"
            DataGridView1.Rows.Item(22).HeaderCell.Value = lblTimeBetnTxs.Text & ": Reset"
            DataGridView1.Rows.Item(23).HeaderCell.Value = lblTimeBetnTxs.Text & ": Assist"
            DataGridView1.Rows.Item(24).HeaderCell.Value = "Reset Message Recorded"
            DataGridView1.Rows.Item(25).HeaderCell.Value = "Assist Message Recorded"
            DataGridView1.Rows.Item(29).HeaderCell.Value = "Message Time"
        Else
            DataGridView1.Columns.Item(1).Visible = True
            DataGridView1.Columns.Item(2).Visible = True
            DataGridView1.Columns.Item(3).Visible = True

            DataGridView1.Rows.Item(9).Visible = True
            DataGridView1.Rows.Item(10).Visible = True
            DataGridView1.Rows.Item(11).Visible = True
            DataGridView1.Rows.Item(12).Visible = True

            DataGridView1.Rows.Item(16).Visible = True
            DataGridView1.Rows.Item(27).Visible = True
            ' POS models rename the input columns to messages and relabel the Open/Closed row
            ' pairs as Group A/Group B. DataGridView1_DoubleClick copies these column headers into
            ' the editor titles.
            If POSmodel Then
                col_Input_1.HeaderText = "Message 1"
                col_Input_2.HeaderText = "Message 2"
                col_Input_3.HeaderText = "Message 3"
                col_Input_4.HeaderText = "Message 4"
                col_Pwr_Opt.HeaderText = "Option Messages"
                'Rename some rows
                DataGridView1.Rows.Item(3).HeaderCell.Value = "Selcall ID Group A"
                DataGridView1.Rows.Item(4).HeaderCell.Value = "Selcall ID Group B"
                DataGridView1.Rows.Item(5).HeaderCell.Value = "DTMF Group A"
                DataGridView1.Rows.Item(6).HeaderCell.Value = "DTMF Group B"
                DataGridView1.Rows.Item(14).HeaderCell.Value = "Dwell/Holdoff Time Group A"
                DataGridView1.Rows.Item(15).HeaderCell.Value = "Dwell/Holdoff Time Group B"
                DataGridView1.Rows.Item(18).HeaderCell.Value = "Play Message On Transmission: Group A"
                DataGridView1.Rows.Item(19).HeaderCell.Value = "Play Message On Transmission: Group B"
                DataGridView1.Rows.Item(20).HeaderCell.Value = lblNumMsgTxs.Text & ": Group A"
                DataGridView1.Rows.Item(21).HeaderCell.Value = lblNumMsgTxs.Text & ": Group B"
                DataGridView1.Rows.Item(22).HeaderCell.Value = lblTimeBetnTxs.Text & ": Group A"
                DataGridView1.Rows.Item(23).HeaderCell.Value = lblTimeBetnTxs.Text & ": Group B"
                DataGridView1.Rows.Item(24).HeaderCell.Value = "Group A Message Recorded"
                DataGridView1.Rows.Item(25).HeaderCell.Value = "Group B Message Recorded"
            Else
                col_Input_1.HeaderText = "Input 1"
                col_Input_2.HeaderText = "Input 2"
                col_Input_3.HeaderText = "Input 3"
                col_Input_4.HeaderText = "Input 4"
                col_Pwr_Opt.HeaderText = "Power Options"
            End If

        End If

       
    End Sub
    ''' <summary>
    ''' PreviewKeyDown runs before the grid handles the key itself. Tab on column 4, the last
    ''' column, moves focus out to rtbCustID. Enter opens the editor for the current cell through
    ''' the double-click handler, which does not use its EventArgs.
    ''' </summary>
    Private Sub DataGridView1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles DataGridView1.PreviewKeyDown
        If e.KeyCode = Keys.Tab Then
            If DataGridView1.CurrentCell.ColumnIndex = 4 Then  'User is on the last column
                rtbCustID.Focus()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            DataGridView1_DoubleClick(sender, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' ChanIndex is the column index plus one. Input columns 0–3 give 1–4 and the power column 4
    ''' gives 5, which matches the ranges OK_Button_Click tests.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick

        Dim I As Byte

        DisableMenus()

        MenuStrip1.Visible = False

        'Need to change ChanIndex Values from 0-2 (1-3) due to COL_POWER which is for power options
        ChanIndex = DataGridView1.CurrentCell.ColumnIndex + 1
        I = DataGridView1.CurrentCell.ColumnIndex

        ' The power editor takes its title from col_Pwr_Opt, so a POS rename set in SetupGrid also
        ' appears here.
        If ChanIndex = 5 Then
            lblPowOptions.Text = col_Pwr_Opt.HeaderText
            Load_Power_Data()
            gbPower.Visible = True
            gbMain.Visible = False
            tlpOK_Cancel.Visible = True
            If POSmodel Then
                lblLoc1.Text = "Location 1"
                pnlLoc1.Visible = True
                pnlLoc2.Visible = True
            Else
                lblLoc1.Text = "Location"
                pnlLoc1.Visible = False
                pnlLoc2.Visible = False
            End If
        Else
            'User selected an Input Column
            If I = 0 Then
                lblInputNum.Text = col_Input_1.HeaderText
                Load_Input_Data()
                gbInput1.Visible = True
                ' All four input columns reuse the single gbInput1 editor at the same position;
                ' only lblInputNum shows which input is being edited.
                gbInput1.Location = New Point(2, 54)
                gbMain.Visible = False
                tlpOK_Cancel.Visible = True

            ElseIf I = 1 And cmbNumInp.SelectedIndex >= 1 Then
                lblInputNum.Text = col_Input_2.HeaderText
                Load_Input_Data()
                gbInput1.Visible = True
                gbInput1.Location = New Point(2, 54)
                gbMain.Visible = False
                tlpOK_Cancel.Visible = True

            ElseIf I = 2 And cmbNumInp.SelectedIndex >= 2 Then
                lblInputNum.Text = col_Input_3.HeaderText
                Load_Input_Data()
                gbInput1.Visible = True
                gbInput1.Location = New Point(2, 54)
                gbMain.Visible = False
                tlpOK_Cancel.Visible = True

            ElseIf I = 3 And cmbNumInp.SelectedIndex >= 3 Then
                lblInputNum.Text = col_Input_4.HeaderText
                Load_Input_Data()
                gbInput1.Visible = True
                gbInput1.Location = New Point(2, 54)
                gbMain.Visible = False
                tlpOK_Cancel.Visible = True
            Else
                ' For an input column beyond the configured count, only MenuStrip1 comes back.
                ' DisableMenus is not reversed here and ChanIndex keeps the value just assigned.
                MenuStrip1.Visible = True
            End If
        End If
        ' Runs on every path, including the Else branch where tlpOK_Cancel was not made visible.
        tlpOK_Cancel.BringToFront()
        OK_Button.Focus()


    End Sub
    ''' <summary>
    ''' Commits the editor selected by ChanIndex. ComitExpandData, ComitInputData and ComitPowerData
    ''' return a Boolean, and the editor group box is hidden only when that result is True. The menu
    ''' strip is shown and the OK panel hidden at the end regardless of the commit result.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Make all User Inputs disabled again and reset some default enable/disable settings on the GUI using EnableMenus
        EnableMenus()
        If ExpandedModel Then
            gbMain_2.Visible = True
            If ChanIndex >= 1 And ChanIndex <= 4 Then
                ' The expanded branch has no case for ChanIndex 5; power options are committed
                ' only in the non-expanded branch.
                If ComitExpandData() Then
                    gbInput1.Visible = False
                End If
            ElseIf ChanIndex = 6 Then 'Program USB Cable fingerprint
                gbProgID.Visible = False
            ElseIf ChanIndex = 7 Then
                ' Each ID code box is converted with CType to Single. Text that is not numeric
                ' throws InvalidCastException before any later field is written. Entries 10–13 are
                ' not assigned here, and entry 14 comes from rtbIDCodeE.
                RadioData.IDCodeTable.IDCODE(0) = CType(Me.rtbIDCode0.Text, Single)
                RadioData.IDCodeTable.IDCODE(1) = CType(Me.rtbIDCode1.Text, Single)
                RadioData.IDCodeTable.IDCODE(2) = CType(Me.rtbIDCode2.Text, Single)
                RadioData.IDCodeTable.IDCODE(3) = CType(Me.rtbIDCode3.Text, Single)
                RadioData.IDCodeTable.IDCODE(4) = CType(Me.rtbIDCode4.Text, Single)
                RadioData.IDCodeTable.IDCODE(5) = CType(Me.rtbIDCode5.Text, Single)
                RadioData.IDCodeTable.IDCODE(6) = CType(Me.rtbIDCode6.Text, Single)
                RadioData.IDCodeTable.IDCODE(7) = CType(Me.rtbIDCode7.Text, Single)
                RadioData.IDCodeTable.IDCODE(8) = CType(Me.rtbIDCode8.Text, Single)
                RadioData.IDCodeTable.IDCODE(9) = CType(Me.rtbIDCode9.Text, Single)
                'cmbIDCodeE contained ENTER value
                RadioData.IDCodeTable.IDCODE(14) = CType(rtbIDCodeE.Text, Single)
                'Begin Handle IDDelay
                If CDbl(rtbIDDelay.Text) > 7984.0# Then
                    RadioData.IDCodeTable.IDDelay = 255&
                Else
                    RadioData.IDCodeTable.IDDelay = (CDbl(rtbIDDelay.Text) / 1000) * 32
                    If RadioData.IDCodeTable.IDDelay <= 0 Then
                        RadioData.IDCodeTable.IDDelay = 1
                    End If
                End If
                'End Handle IDDelay
                'Begin Handle IDDuration
                If CDbl(rtbIDDuration.Text) > 7984.0# Then
                    RadioData.IDCodeTable.IDDuration = 255&
                Else
                    RadioData.IDCodeTable.IDDuration = (CDbl(rtbIDDuration.Text) / 1000) * 32
                    If RadioData.IDCodeTable.IDDuration <= 0 Then
                        RadioData.IDCodeTable.IDDuration = 1
                    End If
                End If
                'End Handle IDDuration
                gbSelcall.Visible = False
            End If
            ' Every expanded commit ends on the radio-operation view with ChanIndex 1, which is
            ' the first value of the input range that OK_Button_Click tests, and
            ' Load_Expanded_Data repopulates it.
            ChanIndex = 1
            gbFreq_2.Text = "Radio Operation"
            Load_Expanded_Data()
        Else
            gbMain.Visible = True
            If ChanIndex >= 1 And ChanIndex <= 4 Then
                ' After a successful input commit, both open and closed Selcall fields are cleared
                ' when rbSelcall1 is unchecked, and both DTMF fields when rbDTMF1 is unchecked.
                ' UpdateGrid then redraws the summary from the committed data.
                If ComitInputData() Then
                    gbInput1.Visible = False
                    If Not rbSelcall1.Checked Then
                        rtbSelcall_1op.Text = ""
                    End If
                    If Not rbSelcall1.Checked Then
                        rtbSelcall_1cl.Text = ""
                    End If
                    If Not rbDTMF1.Checked Then
                        rtbDTMF_1op.Text = ""
                    End If
                    If Not rbDTMF1.Checked Then
                        rtbDTMF_1cl.Text = ""
                    End If
                    UpdateGrid()
                End If
            ElseIf ChanIndex = 5 Then
                ' Same pattern for power options: the Selcall and DTMF strings of whichever
                ' signalling type is not selected are cleared before the grid is refreshed.
                If ComitPowerData() Then
                    gbPower.Visible = False
                    If Not rbSelcallPower.Checked Then
                        rtbSelcall_Power.Text = ""
                    End If
                    If Not rbDTMFPower.Checked Then
                        rtbDTMF_Power.Text = ""
                    End If
                    UpdateGrid()
                End If
            ElseIf ChanIndex = 6 Then 'Program USB Cable fingerprint
                gbProgID.Visible = False
            ElseIf ChanIndex = 7 Then
                ' Same ID code conversion, IDDelay and IDDuration scaling as in the expanded
                ' branch. These fields can throw on non-numeric text in the same way.
                RadioData.IDCodeTable.IDCODE(0) = CType(Me.rtbIDCode0.Text, Single)
                RadioData.IDCodeTable.IDCODE(1) = CType(Me.rtbIDCode1.Text, Single)
                RadioData.IDCodeTable.IDCODE(2) = CType(Me.rtbIDCode2.Text, Single)
                RadioData.IDCodeTable.IDCODE(3) = CType(Me.rtbIDCode3.Text, Single)
                RadioData.IDCodeTable.IDCODE(4) = CType(Me.rtbIDCode4.Text, Single)
                RadioData.IDCodeTable.IDCODE(5) = CType(Me.rtbIDCode5.Text, Single)
                RadioData.IDCodeTable.IDCODE(6) = CType(Me.rtbIDCode6.Text, Single)
                RadioData.IDCodeTable.IDCODE(7) = CType(Me.rtbIDCode7.Text, Single)
                RadioData.IDCodeTable.IDCODE(8) = CType(Me.rtbIDCode8.Text, Single)
                RadioData.IDCodeTable.IDCODE(9) = CType(Me.rtbIDCode9.Text, Single)
                'cmbIDCodeE contained ENTER value
                RadioData.IDCodeTable.IDCODE(14) = CType(rtbIDCodeE.Text, Single)
                'Begin Handle IDDelay
                If CDbl(rtbIDDelay.Text) > 7984.0# Then
                    RadioData.IDCodeTable.IDDelay = 255&
                Else
                    RadioData.IDCodeTable.IDDelay = (CDbl(rtbIDDelay.Text) / 1000) * 32
                    If RadioData.IDCodeTable.IDDelay <= 0 Then
                        RadioData.IDCodeTable.IDDelay = 1
                    End If
                End If
                'End Handle IDDelay
                'Begin Handle IDDuration
                If CDbl(rtbIDDuration.Text) > 7984.0# Then
                    RadioData.IDCodeTable.IDDuration = 255&
                Else
                    RadioData.IDCodeTable.IDDuration = (CDbl(rtbIDDuration.Text) / 1000) * 32
                    If RadioData.IDCodeTable.IDDuration <= 0 Then
                        RadioData.IDCodeTable.IDDuration = 1
                    End If
                End If
                'End Handle IDDuration
                gbSelcall.Visible = False
            End If

        End If
        MenuStrip1.Visible = True
        tlpOK_Cancel.Visible = False

    End Sub

End Class
