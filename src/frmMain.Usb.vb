' Manages the USB link to the radio for the main form and fills the transmit frequency lists.
' WndProc reopens the connection on device-change messages. The connect and disconnect handlers
' then enable or disable the menus according to the shared flags FlashDone, BootInProcess and
' RadioRead. The write and read helpers move 8-byte blocks through the shared usboutBuf and
' usbinBuf buffers, and Timer1 serves as a watchdog around each read.
Imports System.Threading
Imports System.Drawing.Printing
Imports SimpleUSB
Imports System

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private WithEvents printButton As Button
    Private WithEvents DialogsPrintDocument As PrintDocument

    ''' <summary>
    ''' Any device-change message except DBT_DEVNODES_CHANGED (wParam 7) drops and reopens the USB
    ''' connection. The one-second sleep blocks this thread before reopening.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg
            Case WM_DEVICECHANGE
                Select Case m.WParam.ToInt32
                    Case DBT_DEVNODES_CHANGED
                    Case Else
                        USB1.CloseConnection()
                        Thread.Sleep(1000)
                        USB1.OpenConnection()
                End Select
        End Select
        ' The base handler runs for every message, including after a reconnect, so default window
        ' processing still happens.
        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' Sends 8 bytes of usboutBuf to endpoint 3, so callers must fill usboutBuf before calling.
    ''' </summary>
    Public Sub DoUSBWrite()
        Thread.Sleep(1)
        USB1.WriteData(3, usboutBuf, 8)
    End Sub

    ''' <summary>
    ''' Same as DoUSBWrite, but it targets endpoint 1.
    ''' </summary>
    Public Sub DoUSBWrite1()
        Thread.Sleep(1)
        USB1.WriteData(1, usboutBuf, 8)
    End Sub

    ''' <summary>
    ''' Reads 8 bytes from endpoint 4 into usbinBuf, and callers read usbinBuf once this returns.
    ''' </summary>
    Public Sub DoUSBRead()
        Thread.Sleep(1)
        'timer just catches error if transaction is lost
        Timer1.Enabled = True
        USB1.ReadBulkEndpoint(4, usbinBuf, 8)
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The timer stops itself first, so a stalled read gives one message.
        Timer1.Enabled = False
        ' Setting FlashDone makes the next onDeviceConnect hide the main group box instead of
        ' re-enabling the menus.
        FlashDone = True
        MsgBox("USB Error. Unplug USB cable, and disconnect the power. Then click OK", MsgBoxStyle.OkOnly, "USB Error")
    End Sub

    Private Sub Timer_Flash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Flash.Tick

        ' Timer_Flash disables itself, and onDeviceConnect also stops it when BootInProcess is
        ' True, so this message shows only if that never happens before the tick.
        Timer_Flash.Enabled = False
        MsgBox("USB Error. Unplug USB cable, wait 5 seconds, and then reconnect the USB cable. Then click OK", MsgBoxStyle.OkOnly, "USB Error")
    End Sub

    Private Sub SimpleUSB1_onDeviceConnect() Handles USB1.onDeviceConnect

        Label1.Text = "Connected"
        Label1.Refresh()

        ' BootInProcess is tested right after CheckForBoot, so the value that call leaves decides
        ' what follows.
        CheckForBoot()
        If BootInProcess = True Then
            Timer_Flash.Enabled = False
        End If
        ' There are three outcomes. If FlashDone is set, it is cleared and gbMain_2 or gbMain is
        ' hidden, depending on ExpandedModel. If not booting, menus are enabled. While booting,
        ' nothing changes.
        If FlashDone = True Then
            FlashDone = False
            If Common_Globals.ExpandedModel Then
                gbMain_2.Visible = False
            Else
                gbMain.Visible = False
            End If

        Else

            If BootInProcess = False Then
                ' In terminal mode only that menu item is re-enabled. Otherwise Program and PTune
                ' are enabled only after RadioRead is True.
                If TerminalModeToolStripMenuItem.Checked Then
                    TerminalModeToolStripMenuItem.Enabled = True
                Else
                    TerminalModeToolStripMenuItem.Enabled = True
                    ReadRadioToolStripMenuItem.Enabled = True
                    DebugToolStripMenuItem.Enabled = True
                    If RadioRead = True Then
                        ProgramRadioToolStripMenuItem.Enabled = True
                    End If
                    UpgradeFirmwareToolStripMenuItem.Enabled = True
                    If RadioRead = True Then
                        PTuneRadioToolStripMenuItem.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub SimpleUSB1_onDeviceDisconnect() Handles USB1.onDeviceDisconnect

        Label1.Text = "DisConnected"
        ' While BootInProcess is True, the menus keep their current state.
        If BootInProcess = False Then
            ReadRadioToolStripMenuItem.Enabled = False
            DebugToolStripMenuItem.Enabled = False
            ProgramRadioToolStripMenuItem.Enabled = False
            TerminalModeToolStripMenuItem.Enabled = False
            UpgradeFirmwareToolStripMenuItem.Enabled = False
            PTuneRadioToolStripMenuItem.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each combo gets "None" at index 0 and then N_Table_Freqs entries, so combo index i maps to
    ''' table entry i-1. For example, index 3 shows FreqTable(2) with BWTable(2).
    ''' </summary>
    Private Sub LoadTableFreq()

        Dim index As Integer

        ' The lists are cleared first so that repeated calls do not append duplicate entries.
        cmbTxFrqTable1.Items.Clear()
        cmbTxFrqTable1_2.Items.Clear()
        cmbTxFrqTable1_3.Items.Clear()
        cmbTxFrqTablePwr.Items.Clear()

        cmbTxFrqTable1.Items.Add("None")
        cmbTxFrqTable1_2.Items.Add("None")
        cmbTxFrqTable1_3.Items.Add("None")
        cmbTxFrqTablePwr.Items.Add("None")

        If VHFmodel = True Then
            For index = 1 To N_Table_Freqs
                cmbTxFrqTable1.Items.Add(dot_star_tag(Structures.RadioData.FreqTable(index - 1), Structures.RadioData.BWTable(index - 1)))
                cmbTxFrqTable1_2.Items.Add(dot_star_tag(Structures.RadioData.FreqTable(index - 1), Structures.RadioData.BWTable(index - 1)))
                cmbTxFrqTable1_3.Items.Add(dot_star_tag(Structures.RadioData.FreqTable(index - 1), Structures.RadioData.BWTable(index - 1)))
                cmbTxFrqTablePwr.Items.Add(dot_star_tag(Structures.RadioData.FreqTable(index - 1), Structures.RadioData.BWTable(index - 1)))
            Next index
        Else
            ' For non-VHF models each entry gets its 1-based number prefixed, for example "3  "
            ' followed by the tag of FreqTable(2).
            For index = 1 To N_Table_Freqs
                cmbTxFrqTable1.Items.Add(index & "  " & dot_star_tag(Structures.RadioData.FreqTable(index - 1), Structures.RadioData.BWTable(index - 1)))
                cmbTxFrqTable1_2.Items.Add(index & "  " & dot_star_tag(Structures.RadioData.FreqTable(index - 1), Structures.RadioData.BWTable(index - 1)))
                cmbTxFrqTable1_3.Items.Add(index & "  " & dot_star_tag(Structures.RadioData.FreqTable(index - 1), Structures.RadioData.BWTable(index - 1)))
                cmbTxFrqTablePwr.Items.Add(index & "  " & dot_star_tag(Structures.RadioData.FreqTable(index - 1), Structures.RadioData.BWTable(index - 1)))
            Next index
        End If
    End Sub


End Class
