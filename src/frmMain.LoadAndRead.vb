' Opens the manuals, handles keyboard shortcuts, and sets up the form on load. It dumps a saved
' radio data file as hex text, and reads model, channel and alignment data from the radio over USB
' into RadioData. For firmware upgrades, CheckForBoot identifies the bootloader and starts
' LoadProgram. LoadProgram is a small state machine driven by BootState: state 0 parses an S19
' image into flash_image and writes the first page, and state 3 writes one further page per call
' through WriteFlashPage until the end address is reached. The module-level buffers inBuf,
' usboutBuf, usbinBuf, flash_image and Srec_image carry data between these routines.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub ViewHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewHelpToolStripMenuItem.Click
        OpenHelpFile()
    End Sub
    'this should be open help file for the correct model (expanded, non exp lite etc)
    Public Sub OpenHelpFile()
        ' LiteProg picks the Basic or the full manual. Expanded models prefer the RQA manual and
        ' fall back to the RENVERA one when it is not found.
        If LiteProg = True Then
            If ExpandedModel = True Then
                If My.Computer.FileSystem.FileExists(Application.StartupPath & "\RQA_Basic_Programmer.pdf") Then
                    Process.Start(Application.StartupPath & "\RQA_Basic_Programmer.pdf")
                Else
                    Process.Start(Application.StartupPath & "\RENVERA_Basic_Programmer.pdf")
                End If
            Else
                ' Non-expanded models always open the RENVERA manual of the chosen edition; only
                ' the RQA file is checked for existence before it is started.
                Process.Start(Application.StartupPath & "\RENVERA_Basic_Programmer.pdf")
            End If
        Else
            If ExpandedModel = True Then
                If My.Computer.FileSystem.FileExists(Application.StartupPath & "\RQA_programmer.pdf") Then
                    Process.Start(Application.StartupPath & "\RQA_programmer.pdf")
                Else
                    Process.Start(Application.StartupPath & "\RENVERA_programmer.pdf")
                End If
            Else
                Process.Start(Application.StartupPath & "\RENVERA_programmer.pdf")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Both user-manual menu items share this handler and open the same web page. Any exception
    ''' from starting it is swallowed, and the cursor is reset afterwards either way.
    ''' </summary>
    Private Sub tsmRENVERAUserManual_Click(sender As Object, e As EventArgs) Handles tsmRENVERAUserManual.Click, tsmRQAUserManual.Click
        Try
            Me.Cursor = Cursors.AppStarting
            Process.Start("https://www.ralredor.com/user-manuals")
        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    'Factory Upgrade menu code, pressed ALT-SHIFT-F12
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The upgrade shortcut needs Alt, Shift and F12 together and a connection label reading
        ' "Connected". F1 is tested on KeyValue, so it opens help whatever modifiers are held.
        ' Ctrl+C exports an .rdf file as hex text.
        If Label1.Text = "Connected" And e.Alt = True And e.KeyCode = Keys.F12 And e.Shift = True Then
            Me.Refresh()
            UpgradeJM60()
        ElseIf e.KeyValue = Keys.F1 Then
            OpenHelpFile()
        ElseIf e.Control = True And e.KeyCode = Keys.C Then
            Me.Refresh()
            SaveTextRDF()
        End If
    End Sub
    ''' <summary>
    ''' Loads a saved .rdf record into inBuf and then writes the first 1024 bytes of inBuf to a text
    ''' file as hex. If the open dialog is cancelled, inBuf keeps what it already held and that is
    ''' what gets written.
    ''' </summary>
    Public Sub SaveTextRDF()
        Dim FileNum As Short
        Dim TxtFileName As String
        Dim str1 As String
        Dim I As Short

        'don't need to read radio for this function, dialog to load file
        Static S_FDlg As New OpenFileDialog
        Me.Refresh()
        S_FDlg.Filter = "Radio Data Files (*.rdf)|*.rdf"
        S_FDlg.FilterIndex = 2
        ' The dialog is Static, so it lives across calls; the startup folder is assigned only
        ' while no initial directory has been set yet.
        If S_FDlg.InitialDirectory = "" Then S_FDlg.InitialDirectory = Application.StartupPath
        If S_FDlg.ShowDialog() = DialogResult.OK Then
            FileName = S_FDlg.FileName
            ' FreeFile returns an unused file number, and the whole SourceRadio2 structure is read
            ' from it in binary mode.
            FileNum = FreeFile()
            FileOpen(FileNum, FileName, OpenMode.Binary, OpenAccess.Read)
            ' A file shorter than the record gets no FileID, as in Open File.
            If LOF(FileNum) >= Len(SourceRadio2) Then FileGet(FileNum, SourceRadio2) Else SourceRadio2.FileID = ""
            FileClose(FileNum)
            ' Only a record whose FileID equals "RRCP5" is accepted. Any other value stops the
            ' export before the text file is asked for.
            If SourceRadio2.FileID = "RRCP5" Then
                ' The bounds are inclusive, so BufLen + 1 bytes are copied into inBuf.
                For I = 0 To SourceRadio2.BufLen
                    inBuf(I) = SourceRadio2.Buf(I)
                Next I
                RadioType = SourceRadio2.RadioType
                ModelName = SourceRadio2.ModelName
                ModelName = RTrim(ModelName)
                fwrev = SourceRadio2.fwrev
            Else
                MsgBox("This doesn't appear to be a valid Radio data file...Please try again.", vbOKOnly Or vbCritical, "Invalid Data File")
                Exit Sub
            End If
        End If
        TxtFileName = ""
        Static T_FDlg As New SaveFileDialog
        T_FDlg.Filter = "Text Files (*.txt)|*.txt"
        T_FDlg.FilterIndex = 2
        If T_FDlg.ShowDialog() = DialogResult.OK Then
            TxtFileName = T_FDlg.FileName
            Try
                ' The text file uses fixed file number 1 rather than FreeFile. Output mode creates
                ' the file or overwrites an existing one.
                FileOpen(1, TxtFileName, OpenMode.Output)
            Catch ex As Exception
                MsgBox("Can not access " + TxtFileName + " " + ex.Message)
                FileClose(1)
                Exit Sub
            End Try

            For I = 0 To 1023
                str1 = formattedHexInt(I, 3) + "  " + formattedHex(inBuf(I), 2)
                str1 = str1 + formattedHex(inBuf(I + 1), 2)
                str1 = str1 + formattedHex(inBuf(I + 2), 2)
                str1 = str1 + formattedHex(inBuf(I + 3), 2) + " "
                str1 = str1 + formattedHex(inBuf(I + 4), 2)
                str1 = str1 + formattedHex(inBuf(I + 5), 2)
                str1 = str1 + formattedHex(inBuf(I + 6), 2)
                str1 = str1 + formattedHex(inBuf(I + 7), 2) + " "
                str1 = str1 + formattedHex(inBuf(I + 8), 2)
                str1 = str1 + formattedHex(inBuf(I + 9), 2)
                str1 = str1 + formattedHex(inBuf(I + 10), 2)
                str1 = str1 + formattedHex(inBuf(I + 11), 2) + " "
                str1 = str1 + formattedHex(inBuf(I + 12), 2)
                str1 = str1 + formattedHex(inBuf(I + 13), 2)
                str1 = str1 + formattedHex(inBuf(I + 14), 2)
                str1 = str1 + formattedHex(inBuf(I + 15), 2) + vbCrLf
                ' Print adds no line end of its own, so the vbCrLf appended to str1 ends each
                ' line.
                Print(1, str1)
                I = I + 15
            Next
            FileClose(1)
        End If
    End Sub


    ''' <summary>
    ''' Registered in frmMain_Load, it shows the full text of any exception that reaches the
    ''' application domain unhandled.
    ''' </summary>
    Private Sub CatchUnhandledExceptions(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        MessageBox.Show(e.ExceptionObject.ToString)
    End Sub

    ''' <summary>
    ''' Prepares the form at startup. It makes sure AppPath exists, resets the flash and read flags,
    ''' and builds the title with the version. It hides the advanced menus for the Lite build, sizes
    ''' DestRadio's buffers, and finally opens the USB connection.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim revision As String
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf CatchUnhandledExceptions


        ' The Finally block is empty, so a failure while creating the folder still propagates out
        ' of Load.
        Try
            If Not Directory.Exists(AppPath) Then
                Directory.CreateDirectory(AppPath)
            End If
        Finally

        End Try

        revision = ""
        gbterminal.Visible = False
        gbAlign.Visible = False
        FlashDone = False
        RadioRead = False

        ' Help is enabled only when the RENVERA manual for the current edition exists. The RQA
        ' files are not checked here.
        If LiteProg = True Then
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\RENVERA_Basic_Programmer.pdf") Then
                ViewHelpToolStripMenuItem.Enabled = True
            End If
        Else
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\RENVERA_programmer.pdf") Then
                ViewHelpToolStripMenuItem.Enabled = True
            End If
        End If
        If My.Application.Info.Version.MinorRevision > 0 Then
            revision = Application.ProductVersion & " Beta"
        Else
            revision = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        End If
        If LiteProg Then

            ToolStripMenuItem4.Visible = False
            PTuneRadioToolStripMenuItem.Visible = False
            TerminalModeToolStripMenuItem.Visible = False
            UpgradeFirmwareToolStripMenuItem.Visible = False
            ToolStripMenuItem3.Visible = False
            Me.Text = "RENVERA-PCPS BASIC ver: " + revision
        Else
            Me.Text = "RENVERA-PCPS ver: " + revision
        End If
        BootState = 0
        RadioData.Initialize()
        ' VB array bounds are upper indices, so Buf gets 1025 elements (0 to 1024) and Future gets
        ' 13.
        DestRadio.Buf = New Byte(1024) {}
        DestRadio.Future = New Byte(12) {}

        ' The QC table and the radio list are set up before the USB connection is opened, which is
        ' the last startup step.
        Init_QCTable()

        LoadRadioList()
        USB1.OpenConnection()
    End Sub

    ''' <summary>
    ''' Turns one ASCII hex digit into its value: '0'-'9' give 0-9, and 'A'-'F' or 'a'-'f' give
    ''' 10-15. For example, &amp;H42 ('B') gives 11. Any other byte leaves val at its default of 0.
    ''' With no As clause, the result is returned as Object.
    ''' </summary>
    Private Function ConvertHex(ByVal sbyt As Byte)
        Dim val As Integer
        'Convert a single hex char to a value
        If (sbyt <= &H39 And sbyt >= &H30) Then
            val = sbyt - &H30
        ElseIf (sbyt <= &H46 And sbyt >= &H41) Then
            val = sbyt - &H41 + 10
        ElseIf (sbyt <= &H66 And sbyt >= &H61) Then
            val = sbyt - &H61 + 10
        End If
        Return val
    End Function


    ''' <summary>
    ''' Sends a start command with the page address, then 74 packets of 7 bytes taken from
    ''' flash_image. flash_image index 0 corresponds to address 32768, and each call also steps the
    ''' progress bar by one.
    ''' </summary>
    Private Sub WriteFlashPage()
        Dim i, j As Integer

        Timer_Flash.Enabled = True
        usboutBuf(0) = &HFD
        usboutBuf(1) = (BootAddr \ 256)
        usboutBuf(2) = (BootAddr And 255)
        DoUSBWrite()
        'send 512 flash data
        For i = 1 To 74
            For j = 1 To 7
                ' Each byte moves BootAddr on by one, so one call sends 74 × 7 = 518 bytes.
                usboutBuf(j) = flash_image(BootAddr - 32768)
                BootAddr = BootAddr + 1
            Next j
            usboutBuf(0) = &HFE
            ' A 12 ms pause comes before each data packet goes out.
            Threading.Thread.Sleep(12)
            DoUSBWrite()
        Next i
        ' The address is rounded down to a 512-byte boundary. For example, starting at 32768
        ' (&H8000), 518 bytes end at 33286 (&H8206), and masking gives 33280 (&H8200). The 6 extra
        ' bytes are therefore resent at the start of the next page.
        BootAddr = BootAddr And &HFE00
        ProgressBar1.Value = ProgressBar1.Value + 1

    End Sub
    ''' <summary>
    ''' Drives the upgrade through BootState. State 0 loads and parses the image and writes the
    ''' first page, then moves to state 3. Each later call in state 3 writes one further page.
    ''' States 1, 2 and 4 do nothing.
    ''' </summary>
    Private Sub LoadProgram()
        Dim i, j, tot_len, BootAddr2 As Integer

        Dim FDlg As New OpenFileDialog
        Dim S19_header As String

        Select Case BootState
            Case 0
                ' A file is asked for only while Srec_image's first byte is zero; otherwise the
                ' image that Upgrade Firmware has just read is parsed and flashed.
                If Srec_image(0) = 0 Then
                    DisableMenus()
                    FDlg.Filter = "Radio Data Files (*.s19)|*.s19"
                    FDlg.FilterIndex = 2
                    FDlg.InitialDirectory = Application.StartupPath
                    If FDlg.ShowDialog() = DialogResult.OK Then
                        FileName = FDlg.FileName
                        Using Reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileName)
                            S19_header = Reader.ReadLine
                        End Using
                        ' The first line of the file must name the radio type that matches
                        ' ExpandedModel. Any mismatch, or cancelling the dialog, clears
                        ' BootInProcess and re-enables the menus.
                        If S19_header = "RADIOTYPE=RENVERA151_451" And ExpandedModel = False Then
                            Srec_image = My.Computer.FileSystem.ReadAllBytes(FileName)
                        ElseIf S19_header = "RADIOTYPE=RQA151_451" And ExpandedModel = True Then
                            Srec_image = My.Computer.FileSystem.ReadAllBytes(FileName)
                            ' Only on the expanded path is command byte 4 sent before flashing
                            ' begins.
                            usboutBuf(0) = 4
                            DoUSBWrite()
                        Else
                            MsgBox("Cannot Upgrade Firmware!,wrong radio type or older hardware version", vbOKOnly Or vbCritical, "Cannot Upgrade Firmware!")
                            BootInProcess = False
                            EnableMenus()
                            Exit Sub
                        End If
                    Else
                        MsgBox("No Firmware Selected.", vbOKOnly Or vbCritical, "Cannot Upgrade Firmware!")
                        BootInProcess = False
                        EnableMenus()
                        Exit Sub 'clicked Cancel button
                    End If
                End If


                ' Addresses that no S1 record covers stay &HFF.
                For i = 0 To flash_image.Length - 1
                    flash_image(i) = &HFF
                Next


                ' Only records that begin right after a line feed are examined, so the first line,
                ' the RADIOTYPE header, is never parsed as a record. Of the record types, only S1
                ' is used.
                For i = 0 To Srec_image.Length - 2
                    If Srec_image(i) = &HA Then
                        i = i + 1
                        If (Srec_image(i) = &H53) And (Srec_image(i + 1) = &H31) Then
                            i = i + 2
                            ' The count field covers the 2 address bytes, the data and 1 checksum
                            ' byte, so count − 3 data bytes follow. For example, a count of &H13
                            ' (19) gives 16 data bytes.
                            tot_len = (ConvertHex(Srec_image(i)) * 16) + (ConvertHex(Srec_image(i + 1)))
                            i = i + 2
                            BootAddr2 = (ConvertHex(Srec_image(i)) * 16) + (ConvertHex(Srec_image(i + 1)))
                            i = i + 2
                            ' Two hex pairs make a 16-bit address, high byte first. For example,
                            ' "80" then "10" give &H8010 = 32784, which maps to flash_image(16).
                            BootAddr2 = (BootAddr2 * 256) + (ConvertHex(Srec_image(i)) * 16) + (ConvertHex(Srec_image(i + 1)))
                            i = i + 2
                            ' The loop stops before the checksum pair, which is never read;
                            ' scanning then resumes, looking for the next line feed.
                            For j = 1 To tot_len - 3
                                flash_image(BootAddr2 - 32768) = ((ConvertHex(Srec_image(i)) * 16) + (ConvertHex(Srec_image(i + 1))))
                                i = i + 2
                                BootAddr2 = BootAddr2 + 1
                            Next j
                        End If
                    End If
                Next

                ProgressBar1.Value = 0
                ProgressBar1.Maximum = 54
                ProgressBar1.Step = 5
                lblProg.Text = "Programming Flash"
                gbStatus.Visible = True
                gbStatus.BringToFront()

                ' Writing runs from 32768 up to 60416, that is (60416 − 32768) / 512 = 54 pages,
                ' which matches the progress maximum set above.
                BootAddr = 32768
                WriteFlashPage()
                BootState = 3
            Case 1

            Case 2

            Case 3
                WriteFlashPage()
                ' BootAddr reaches this address only after the last page, since each call advances
                ' it by exactly 512.
                If BootAddr = 60416 Then 'FA00
                    BootInProcess = False
                    BootState = 0
                    ' Resetting the image to a single zero byte means the next state-0 pass will
                    ' ask for a file again.
                    Srec_image = New Byte(0) {}
                    gbStatus.Visible = False
                    gbStatus.SendToBack()
                    FlashDone = True
                    Timer_Flash.Enabled = False
                    MsgBox("Finished Programming Firmware. Unplug USB cable, and disconnect the power. Then click OK", vbOKOnly, "Upgrading Firmware")
                    EnableMenus()
                End If
            Case 4

        End Select
    End Sub

    ''' <summary>
    ''' Asks the device for its bootloader identity with command &amp;HFC, unless an upgrade is
    ''' already running, in which case it only advances LoadProgram.
    ''' </summary>
    Private Sub CheckForBoot()

        If BootInProcess = False Then
            usboutBuf(0) = &HFC
            DoUSBWrite()
            DoUSBRead()
            ' One eight-byte reply marks a non-expanded model and another marks an expanded one.
            ' Either match sets ExpandedModel, marks the upgrade as in progress, and starts
            ' LoadProgram in state 0.
            If (usbinBuf(0) = &H0 And usbinBuf(1) = &H42 And usbinBuf(2) = &H4F And usbinBuf(3) = &H4F And usbinBuf(4) = &H54 And usbinBuf(5) = &H4C And usbinBuf(6) = &H44 And usbinBuf(7) = &H52) Then
                ExpandedModel = False
                BootInProcess = True
                LoadProgram()
            ElseIf (usbinBuf(0) = &H0 And usbinBuf(1) = &H62 And usbinBuf(2) = &H6F And usbinBuf(3) = &H6F And usbinBuf(4) = &H74 And usbinBuf(5) = &H6C And usbinBuf(6) = &H64 And usbinBuf(7) = &H72) Then
                ExpandedModel = True
                BootInProcess = True
                LoadProgram()
            ElseIf (usbinBuf(0) = &H0 And usbinBuf(1) <> &H42 And usbinBuf(2) <> &H4F And usbinBuf(3) <> &H4F And usbinBuf(4) <> &H54 And usbinBuf(5) <> &H4C And usbinBuf(6) <> &H44 And usbinBuf(7) <> &H52) Then
                FlashDone = True 'no radio attached
                MsgBox("USB Error. Unplug USB cable, and disconnect the power. Then click OK", vbOKOnly, "USB Error")
            Else
                'unknow state
            End If
        Else
            LoadProgram()
        End If


    End Sub

    ' Read radio data from Radio to memory SourceRadio.Buf
    Private Sub ReadRadio()
        ' Reads the model and then all data from the radio into inBuf, decodes it into RadioData,
        ' fills the form for the model, clears the change flags, and enables the menus that need a
        ' read radio.
        Dim str1 As String
        Dim dVer As Single
        Dim RType As Byte

        If Label1.Text <> "Connected" Then
            MsgBox("Radio is not Connected.", vbOKOnly, "Radio Not Connected")
            Exit Sub
        Else

            str1 = ""
            'closes case if radio is >5.8 is never read and renvera never uploaded
            If ListenForModel(RType, str1, dVer, MemMapId) And Not str1 = "Unrecognized" Then
                ' This step runs only when ListenForModel succeeds and str1 is not "Unrecognized";
                ' otherwise nothing on the form changes.
                ModelProperties()
                Load_Tool_Tips()
                'need to move this code
                ProgressBar1.Maximum = 129 '13 * 10 = 130
                ' A maximum of 129 with a step of 10 gives 13 steps before the bar is full.
                ProgressBar1.Step = 10
                lblProg.Text = "Reading Radio"

                ProgressBar1.Value = 0
                gbStatus.BringToFront()
                gbStatus.Visible = True 'Display the progress bar
                gbStatus.Refresh()
                ' The model's main group box is hidden while the read runs and shown again
                ' afterwards.
                If ExpandedModel = True Then
                    gbMain_2.Visible = False
                Else
                    gbMain.Visible = False
                End If
                Me.Refresh()
                If ListenForAllData() = True Then
                    LoadTableFreq()
                    If ExpandedModel = True Then
                        ' Expanded models use their own decoder, and ChanIndex is set to 1 before
                        ' their form data is loaded.
                        InBuftoExpRadioData(RadioData, inBuf)
                        ChanIndex = 1
                        LoadMainFormData2()
                    Else
                        InBuftoRadioData(RadioData, inBuf)
                        LoadMainFormData()
                    End If
                    ' A fresh read leaves no unsaved changes, so every change flag is cleared.
                    DataChanged = False
                    Datachanged1 = False
                    Datachanged2 = False
                    Datachanged3 = False
                    Datachanged4 = False
                    RadioRead = True
                    SaveFileToolStripMenuItem.Enabled = True
                    PrintToolStripMenuItem.Enabled = True
                    mfilePrintPreview.Enabled = True
                    ReadRadioToolStripMenuItem.Enabled = True
                    DebugToolStripMenuItem.Enabled = True
                    ProgramRadioToolStripMenuItem.Enabled = True
                    TerminalModeToolStripMenuItem.Enabled = True
                    UpgradeFirmwareToolStripMenuItem.Enabled = True
                    ProgramIDToolStripMenuItem.Enabled = True
                    SelcallMenuItem.Enabled = True
                    PTuneRadioToolStripMenuItem.Enabled = True
                    rtbCustID.Enabled = True
                    GroupBox1.Enabled = True
                End If
                ' The progress panel is removed, and the main panels are swapped, whether or not
                ' ListenForAllData succeeded.
                gbStatus.SendToBack()
                gbStatus.Visible = False

                If ExpandedModel = True Then
                    gbMain_2.Visible = True
                    gbMain.Visible = False
                Else
                    ' Non-expanded models show this notice after every read attempt that got past
                    ' the model check.
                    MsgBox("Before any messages can be recorded, the ""Message Configuration"" must be selected and programmed.", vbOKOnly + vbCritical, "Message Configuration")
                    gbMain.Visible = True
                    gbMain_2.Visible = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches the message controls between grouped messages for POS models and single-message
    ''' playback for the rest, and moves the label to match.
    ''' </summary>
    Private Sub SetUpForm()
        'Set new controls positions up here
        If POSmodel Then
            gbPlaySingMsg.Visible = False
            pnlMsgGroups.Visible = True
            lblNumInp.Text = "Number of messages" & vbNewLine & "per Group"
            lblNumInp.Location = New Drawing.Point(9, 17)
        Else
            gbPlaySingMsg.Visible = True
            pnlMsgGroups.Visible = False
            lblNumInp.Text = "Number of inputs"
            lblNumInp.Location = New Drawing.Point(9, 23)
        End If
    End Sub
    Private Sub ReadRadioAlign()
        Dim str1 As String
        Dim dVer As Single
        Dim RType As Byte

        If Label1.Text <> "Connected" Then
            MsgBox("Radio is not Connected.", vbOKOnly, "Radio Not Connected")
            Exit Sub
        Else
            ' Menus are enabled before any data is read. Program Radio and P Tune are enabled only
            ' if a full radio read has already happened.
            SaveFileToolStripMenuItem.Enabled = True
            PrintToolStripMenuItem.Enabled = True
            mfilePrintPreview.Enabled = True
            ReadRadioToolStripMenuItem.Enabled = True
            DebugToolStripMenuItem.Enabled = True
            If RadioRead = True Then
                ProgramRadioToolStripMenuItem.Enabled = True
            End If
            TerminalModeToolStripMenuItem.Enabled = True
            UpgradeFirmwareToolStripMenuItem.Enabled = True
            ProgramIDToolStripMenuItem.Enabled = True
            SelcallMenuItem.Enabled = True
            If RadioRead = True Then
                PTuneRadioToolStripMenuItem.Enabled = True
            End If
            rtbCustID.Enabled = True
            GroupBox1.Enabled = True
            str1 = ""
            'closes case if radio is >5.8 is never read and renvera never uploaded
            If ListenForModel(RType, str1, dVer, MemMapId) And Not str1 = "Unrecognized" Then
                ModelProperties()
                Load_Tool_Tips()
                'need to move this code
                ProgressBar1.Maximum = 129 '13 * 10 = 130
                ProgressBar1.Step = 10
                lblProg.Text = "Reading Radio"

                ProgressBar1.Value = 0
                gbStatus.BringToFront()
                gbStatus.Visible = True 'Display the progress bar
                gbStatus.Refresh()
                ' The channel check runs before the alignment data is read, so any correction it
                ' writes is already in place for that read.
                CheckCh5Freq()
                If ListenForAlignData() = True Then
                    LoadTableFreq()
                    ' On success, AlignBuf is decoded into RadioData and then shown through the
                    ' alignment and power loaders.
                    AlignbuftoAlignData(RadioData, AlignBuf)

                    Load_Alingment_Data()
                    Load_Power_Data()
                End If
                gbStatus.SendToBack()
                gbStatus.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads two bytes from each of two locations using command 3. When the results differ, it
    ''' writes the second pair into locations &amp;H34 and &amp;H35.
    ''' </summary>
    Private Sub CheckCh5Freq()
        Dim str1, str2 As String

        Array.Clear(usboutBuf, 0, 8)
        usboutBuf(0) = &H3
        ' Each hex digit of the location goes into its own byte. For example, "0034" gives the
        ' bytes 0, 0, 3 and 4.
        For i = 1 To 4
            usboutBuf(i) = Convert.ToInt32(Mid("0034", i, 1), 16)
        Next
        DoUSBWrite()
        Array.Clear(usbinBuf, 0, 8)
        DoUSBRead()
        ' The first two reply bytes become a four-character hex string, so the two reads can be
        ' compared as strings.
        str1 = formattedHex(usbinBuf(0), 2)
        str1 = str1 + formattedHex(usbinBuf(1), 2)
        Array.Clear(usboutBuf, 0, 8)
        usboutBuf(0) = &H3
        For i = 1 To 4
            usboutBuf(i) = Convert.ToInt32(Mid("005A", i, 1), 16)
        Next
        DoUSBWrite()
        Array.Clear(usbinBuf, 0, 8)
        DoUSBRead()
        str2 = formattedHex(usbinBuf(0), 2)
        str2 = str2 + formattedHex(usbinBuf(1), 2)
        If str1 <> str2 Then
            'reprogram ch5 table
            usboutBuf(0) = &H2
            ' Each SendChar call is followed by a read of the reply before the next one is sent.
            ' The first call sends the first two hex characters of str2, and the second call sends
            ' the last two.
            SendChar(&H34, Mid(str2, 1, 2))
            DoUSBRead()
            SendChar(&H35, Mid(str2, 3, 2))
            DoUSBRead()
        End If
    End Sub
    Public Sub Init_ID_table()
        'Initialize ID-Codes, Stored as 67 values // Could be different for different models //
        RadioData.IDCodeTable.IDDelay = 10
        ' Only entries 0 through 14 of IDCODE are assigned here, along with the delay of 10 and
        ' the duration of 3; any other entries are left as they were.
        RadioData.IDCodeTable.IDDuration = 3
        RadioData.IDCodeTable.IDCODE(0) = 1981.0F
        RadioData.IDCodeTable.IDCODE(1) = 1124.0F
        RadioData.IDCodeTable.IDCODE(2) = 1197.0F
        RadioData.IDCodeTable.IDCODE(3) = 1275.0F
        RadioData.IDCodeTable.IDCODE(4) = 1358.0F
        RadioData.IDCodeTable.IDCODE(5) = 1446.0F
        RadioData.IDCodeTable.IDCODE(6) = 1540.0F
        RadioData.IDCodeTable.IDCODE(7) = 1640.0F
        RadioData.IDCodeTable.IDCODE(8) = 1747.0F
        RadioData.IDCodeTable.IDCODE(9) = 1860.0F
        RadioData.IDCodeTable.IDCODE(10) = 1055.0F
        RadioData.IDCodeTable.IDCODE(11) = 930.0F
        ' for Motorola
        RadioData.IDCodeTable.IDCODE(12) = 2247.0F
        RadioData.IDCodeTable.IDCODE(13) = 991.0F
        RadioData.IDCodeTable.IDCODE(14) = 2110.0F

    End Sub

End Class
