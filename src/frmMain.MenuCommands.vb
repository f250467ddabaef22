' Implements the main form's menu handlers for reading, programming, opening, saving and upgrading
' radio data, plus a helper that turns a frequency and a bandwidth flag into a display label. Open
' and save move a fixed binary record tagged "RRCP5" between disk and the in-memory buffers.
' Program and upgrade first ask the connected radio for its model and firmware before sending
' anything. Form edits must be committed with ComitData or ComitExpandData, chosen by
' ExpandedModel, before they are programmed or saved. Programming, saving and upgrading bracket
' their work with DisableMenus and EnableMenus, while the terminal toggle enables and disables the
' same menu items by hand.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports SimpleUSB

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the text from Structures.FormatFreq, extended by a table of fixed frequencies that
    ''' add a two-digit number, a label and a width word; bw = 0 selects Wide and any nonzero value
    ''' selects Narrow. The ElseIf chain is tested top to bottom and the first equal frequency wins.
    ''' The compare is exact Single equality, so the input must equal the Single literal to pick its
    ''' entry, or it falls to the final Else. For example, 154.57 with bw 0 gives "02  &lt;freq&gt;
    ''' Blue Dot  Wide", and with bw 1 gives "23  &lt;freq&gt;  MURS  Narrow".
    ''' </summary>
    Function dot_star_tag(ByVal frequency As Single, ByVal bw As Byte) As String
        Dim sFreq As String
        sFreq = Structures.FormatFreq(frequency)
        If frequency = 151.625F Then
            ' A single-line If with no Else: for these first five frequencies a bw of 0 leaves
            ' sFreq as the bare formatted frequency, with no number and no width word.
            If bw Then sFreq = "03" + "  " + sFreq + "  " + "Red Dot" + "  " + "Narrow"
        ElseIf frequency = 151.82F Then
            If bw Then sFreq = "19" + "  " + sFreq + "  " + "MURS" + "  " + "Narrow"
        ElseIf frequency = 151.88F Then
            If bw Then sFreq = "20" + "  " + sFreq + "  " + "MURS" + "  " + "Narrow"
        ElseIf frequency = 151.94F Then
            If bw Then sFreq = "21" + "  " + sFreq + "  " + "MURS" + "  " + "Narrow"
        ElseIf frequency = 151.955F Then
            If bw Then sFreq = "04" + "  " + sFreq + "  " + "Purple Dot" + "  " + "Narrow"
        ElseIf frequency = 154.57F Then
            ' Here the width flag picks the number and the label as well as the width word, so one
            ' frequency maps to two different entries.
            If bw = 0 Then sFreq = "02" + "  " + sFreq + "  " + "Blue Dot" + "  " + "Wide" Else sFreq = "23" + "  " + sFreq + "  " + "MURS" + "  " + "Narrow"
        ElseIf frequency = 154.6F Then
            If bw = 0 Then sFreq = "01" + "  " + sFreq + "  " + "Green Dot" + "  " + "Wide" Else sFreq = "22" + "  " + sFreq + "  " + "MURS" + "  " + "Narrow"
        ElseIf frequency = 151.925F Then
            ' From here to 151.055 the number depends only on the frequency, and bw changes just
            ' the trailing word.
            If bw = 0 Then sFreq = "05" + "  " + sFreq + "  " + "Wide" Else sFreq = "05" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 154.54F Then
            If bw = 0 Then sFreq = "06" + "  " + sFreq + "  " + "Wide" Else sFreq = "06" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 154.515F Then
            If bw = 0 Then sFreq = "07" + "  " + sFreq + "  " + "Wide" Else sFreq = "07" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 154.655F Then
            If bw = 0 Then sFreq = "08" + "  " + sFreq + "  " + "Wide" Else sFreq = "08" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.685F Then
            If bw = 0 Then sFreq = "09" + "  " + sFreq + "  " + "Wide" Else sFreq = "09" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.715F Then
            If bw = 0 Then sFreq = "10" + "  " + sFreq + "  " + "Wide" Else sFreq = "10" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.775F Then
            If bw = 0 Then sFreq = "11" + "  " + sFreq + "  " + "Wide" Else sFreq = "11" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.805F Then
            If bw = 0 Then sFreq = "12" + "  " + sFreq + "  " + "Wide" Else sFreq = "12" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.835F Then
            If bw = 0 Then sFreq = "13" + "  " + sFreq + "  " + "Wide" Else sFreq = "13" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.895F Then
            If bw = 0 Then sFreq = "14" + "  " + sFreq + "  " + "Wide" Else sFreq = "14" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 154.49F Then
            If bw = 0 Then sFreq = "15" + "  " + sFreq + "  " + "Wide" Else sFreq = "15" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.655F Then
            If bw = 0 Then sFreq = "16" + "  " + sFreq + "  " + "Wide" Else sFreq = "16" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.745F Then
            If bw = 0 Then sFreq = "17" + "  " + sFreq + "  " + "Wide" Else sFreq = "17" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.865F Then
            If bw = 0 Then sFreq = "18" + "  " + sFreq + "  " + "Wide" Else sFreq = "18" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.7F Then
            If bw = 0 Then sFreq = "24" + "  " + sFreq + "  " + "Wide" Else sFreq = "24" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.76F Then
            If bw = 0 Then sFreq = "25" + "  " + sFreq + "  " + "Wide" Else sFreq = "25" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 152.7F Then
            If bw = 0 Then sFreq = "26" + "  " + sFreq + "  " + "Wide" Else sFreq = "26" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 152.885F Then
            If bw = 0 Then sFreq = "27" + "  " + sFreq + "  " + "Wide" Else sFreq = "27" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 152.915F Then
            If bw = 0 Then sFreq = "28" + "  " + sFreq + "  " + "Wide" Else sFreq = "28" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 152.945F Then
            If bw = 0 Then sFreq = "29" + "  " + sFreq + "  " + "Wide" Else sFreq = "29" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.5125F Then
            If bw = 0 Then sFreq = "30" + "  " + sFreq + "  " + "Wide" Else sFreq = "30" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 154.5275F Then
            If bw = 0 Then sFreq = "31" + "  " + sFreq + "  " + "Wide" Else sFreq = "31" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 153.005F Then
            If bw = 0 Then sFreq = "32" + "  " + sFreq + "  " + "Wide" Else sFreq = "32" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 158.4F Then
            If bw = 0 Then sFreq = "33" + "  " + sFreq + "  " + "Wide" Else sFreq = "33" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 158.4075F Then
            If bw = 0 Then sFreq = "34" + "  " + sFreq + "  " + "Wide" Else sFreq = "34" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 151.055F Then
            ' CAN changes the number for this one frequency: "01" when set and "35" otherwise,
            ' with the same width suffix either way.
            If CAN Then
                If bw = 0 Then sFreq = "01" + "  " + sFreq + "  " + "Wide" Else sFreq = "01" + "  " + sFreq + "  " + "Narrow"
            Else
                If bw = 0 Then sFreq = "35" + "  " + sFreq + "  " + "Wide" Else sFreq = "35" + "  " + sFreq + "  " + "Narrow"
            End If
        ElseIf frequency = 151.115F Then
            ' These numbers repeat ones used above ("01", "02"), so the number alone does not
            ' identify a frequency.
            If bw = 0 Then sFreq = "02" + "  " + sFreq + "  " + "Wide" Else sFreq = "02" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 154.1F Then
            If bw = 0 Then sFreq = "01" + "  " + sFreq + "  " + "Wide" Else sFreq = "01" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 158.94F Then
            If bw = 0 Then sFreq = "02" + "  " + sFreq + "  " + "Wide" Else sFreq = "02" + "  " + sFreq + "  " + "Narrow"
        ElseIf frequency = 462.5625F Then
            ' In this GMRS/FRS group the label is added only when CAN_GMRS is set; when it is
            ' clear, the bare formatted frequency is returned with no width word at all.
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS/FRS"
        ElseIf frequency = 462.5875F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS/FRS"
        ElseIf frequency = 462.6125F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS/FRS"
        ElseIf frequency = 462.6375F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS/FRS"
        ElseIf frequency = 462.6625F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS/FRS"
        ElseIf frequency = 462.6875F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS/FRS"
        ElseIf frequency = 462.7125F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS/FRS"
        ElseIf frequency = 467.5625F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "FRS"
        ElseIf frequency = 467.5875F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "FRS"
        ElseIf frequency = 467.6125F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "FRS"
        ElseIf frequency = 467.6375F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "FRS"
        ElseIf frequency = 467.6625F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "FRS"
        ElseIf frequency = 467.6875F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "FRS"
        ElseIf frequency = 467.7125F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "FRS"
        ElseIf frequency = 462.55F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS" ' GMRS Can only model
        ElseIf frequency = 462.575F Then
            ' The trailing underscore continues the single-line If, so its Else holds a nested If.
            ' With CAN_GMRS clear, this frequency gets a dot label plus Wide or Narrow from bw
            ' instead of "GMRS".
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS" _
            Else If bw = 0 Then sFreq = sFreq + "  " + "White Dot Wide" Else sFreq = sFreq + "  " + "White Dot Narrow"
        ElseIf frequency = 462.6F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS"
        ElseIf frequency = 462.625F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS" _
            Else If bw = 0 Then sFreq = sFreq + "  " + "Black Dot Wide" Else sFreq = sFreq + "  " + "Black Dot Narrow"
        ElseIf frequency = 462.65F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS"
        ElseIf frequency = 462.675F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS" _
            Else If bw = 0 Then sFreq = sFreq + "  " + "Orange Dot Wide" Else sFreq = sFreq + "  " + "Orange Dot Narrow"
        ElseIf frequency = 462.725F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS"
        ElseIf frequency = 462.7F Then
            If CAN_GMRS Then sFreq = sFreq + "  " + "GMRS"
        ElseIf frequency = 464.5F Then
            ' The empty Then branch means that with CAN_GMRS set this frequency is returned bare;
            ' only with it clear does a label and width word follow.
            If CAN_GMRS Then
            ElseIf bw = 0 Then
                sFreq = sFreq + "  " + "Brown Dot Wide"
            Else
                sFreq = sFreq + "  " + "Brown Dot Narrow"
            End If
        ElseIf frequency = 464.55F Then
            If CAN_GMRS Then
            ElseIf bw = 0 Then
                sFreq = sFreq + "  " + "Yellow Dot Wide"
            Else
                sFreq = sFreq + "  " + "Yellow Dot Narrow"
            End If
        ElseIf frequency = 467.85F Then
            If CAN_GMRS Then
            ElseIf bw = 0 Then
                sFreq = sFreq + "  " + "Silver Star Wide"
            Else
                sFreq = sFreq + "  " + "Silver Star Narrow"
            End If
        ElseIf frequency = 467.875F Then
            If CAN_GMRS Then
            ElseIf bw = 0 Then
                sFreq = sFreq + "  " + "Gold Star Wide"
            Else
                sFreq = sFreq + "  " + "Gold Star Narrow"
            End If
        ElseIf frequency = 467.9F Then
            If CAN_GMRS Then
            ElseIf bw = 0 Then
                sFreq = sFreq + "  " + "Red Star Wide"
            Else
                sFreq = sFreq + "  " + "Red Star Narrow"
            End If
        ElseIf frequency = 467.925F Then
            If CAN_GMRS Then
            ElseIf bw = 0 Then
                sFreq = sFreq + "  " + "Blue Star Wide"
            Else
                sFreq = sFreq + "  " + "Blue Star Narrow"
            End If
        ElseIf frequency = 467.7625F Then
            If CAN_GMRS Then
            ElseIf bw = 0 Then
                sFreq = sFreq + "  " + "J Wide"
            Else
                sFreq = sFreq + "  " + "J Narrow"
            End If
        ElseIf frequency = 467.8125F Then
            If CAN_GMRS Then
            ElseIf bw = 0 Then
                sFreq = sFreq + "  " + "K Wide"
            Else
                sFreq = sFreq + "  " + "K Narrow"
            End If
        ElseIf frequency = 464.8375F Then
            ' Same pattern without a label: with CAN_GMRS clear, only "Wide" or "Narrow" is
            ' appended.
            If CAN_GMRS Then
            ElseIf bw = 0 Then
                sFreq = sFreq + "  " + "Wide"
            Else
                sFreq = sFreq + "  " + "Narrow"
            End If
        Else
            ' Any frequency not in the table becomes the formatted value followed by the width
            ' word, e.g. "<freq>  Narrow" for a nonzero bw.
            If bw = 0 Then sFreq = sFreq + "  " + "Wide" Else sFreq = sFreq + "  " + "Narrow"
        End If
        Return sFreq
    End Function

    ' Handles menu item click and flips the terminal/modify screens
    Private Sub TerminalModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminalModeToolStripMenuItem.Click

        ' Repaints the form before the group boxes and menus are switched.
        Me.Refresh()
        ' The checkmark holds the current mode. A checked item means terminal mode is being left,
        ' and an unchecked one means it is being entered.
        If TerminalModeToolStripMenuItem.Checked Then
            ' Make terminal mode dissappear
            gbterminal.Visible = False
            ' Now set the checkmark back to false
            TerminalModeToolStripMenuItem.Checked = False
            ' Re-enable all other menus
            ReadRadioToolStripMenuItem.Enabled = True
            DebugToolStripMenuItem.Enabled = True
            ' Programming stays disabled until RadioRead is set, as the open handler does after
            ' loading a file.
            If RadioRead Then
                ProgramRadioToolStripMenuItem.Enabled = True
            End If
            UpgradeFirmwareToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = True
            OpenFileToolStripMenuItem.Enabled = True
            ' Without loaded data no editing panel is shown, and save, print and preview stay off.
            ' The panel shown is gbMain_2 for expanded models and gbMain otherwise.
            If RadioRead = True Then
                If ExpandedModel Then
                    gbMain_2.Visible = True
                Else
                    gbMain.Visible = True
                End If
                SaveFileToolStripMenuItem.Enabled = True
                PrintToolStripMenuItem.Enabled = True
                mfilePrintPreview.Enabled = True
            End If
        Else
            ' Make gbMain dissappear
            gbMain.Visible = False
            ' Both panels are hidden because either one may be showing.
            gbMain_2.Visible = False
            ' Make Terminal Mode apear
            gbterminal.Visible = True
            ' Now set the checkmark to true
            TerminalModeToolStripMenuItem.Checked = True
            ' Entering terminal mode turns off every item that the leave branch may turn back on,
            ' so the two branches must stay in step when a menu item is added.
            ReadRadioToolStripMenuItem.Enabled = False
            DebugToolStripMenuItem.Enabled = False
            ProgramRadioToolStripMenuItem.Enabled = False
            UpgradeFirmwareToolStripMenuItem.Enabled = False
            EditToolStripMenuItem.Enabled = False
            OpenFileToolStripMenuItem.Enabled = False
            SaveFileToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False
            mfilePrintPreview.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Repaints the form and hands all the work to ReadRadio.
    ''' </summary>
    Private Sub ReadRadioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadRadioToolStripMenuItem.Click
        ' Checks to see if we need "expanded" structure and loads gbMain

        Me.Refresh()
        ReadRadio()

    End Sub

    ''' <summary>
    ''' Checks the pending delay entry, commits the form into RadioData, and confirms the connected
    ''' radio matches the loaded model and firmware. It then writes with Comm.ProgramRadio and
    ''' clears the change flags. Every refusal comes before DisableMenus and the write.
    ''' </summary>
    Private Sub ProgramRadioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramRadioToolStripMenuItem.Click
        ' These locals hold what ListenForModel reports and are passed on to ProgramRadio.
        Dim radio_rev As Single
        Dim radio_name As String
        Dim radio_type As Byte
        Me.Refresh()
        Dim mem_map_id As Integer

        ' First, run a check phase on the latest text object in case it has a value on it
        If rtbMsgDlyTX.Focused Then
            ' The delay box is checked only while it still has focus. CInt rounds half to even, so
            ' 1.3 becomes 5.2, then 5, then 1.25, while 0.125 becomes 0.5, then 0, then 0.
            If Range.CompareMinMax(rtbMsgDlyTX) Then
                ' Then the Value is good.  Round it to the nearest interval of .25
                rtbMsgDlyTX.Text = CInt(CDbl(rtbMsgDlyTX.Text) * 4) / 4
                rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center
            Else
                ' Then the Value is bad.  Reset the OldValue to the current value and abort programming...
                rtbMsgDlyTX.Text = OldValue
                rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center
                ' Menus have not been disabled at this point, so leaving without EnableMenus keeps
                ' them as they were.
                Exit Sub
            End If
        End If


        ' Move on to programming the radio...Check for expanded structure of unexpanded
        ' Takes info from the screen and puts it into our structure(s)

        If ExpandedModel Then
            ' A False result from the commit stops programming with the menus re-enabled and the
            ' status box hidden.
            If Not ComitExpandData() Then
                Beep()
                ' OkCancel shows two buttons but the answer is not read, so either choice aborts.
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                Me.Show()
                EnableMenus()
                gbStatus.Visible = False
                gbStatus.Refresh()
                Exit Sub
            End If
        Else
            If Not ComitData() Then
                Beep()
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                Me.Show()
                EnableMenus()
                gbStatus.Visible = False
                gbStatus.Refresh()
                Exit Sub
            End If
        End If
        ' Cleared before the query so that the name compare below sees only what ListenForModel
        ' reports.
        radio_name = ""
        ' Read the model and firmware revision of the connected radio...
        ' On failure nothing has been written to the radio yet. The menus are restored and the
        ' status box is hidden before returning.
        If Not Comm.ListenForModel(radio_type, radio_name, radio_rev, mem_map_id) Then
            ' No radio is connected...
            Beep()
            MsgBox("Radio is not detected!", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "No Radio!")
            Me.Show()
            EnableMenus()
            gbStatus.Visible = False
            gbStatus.Refresh()
            Exit Sub
        End If
        ' The reported name must equal ModelName exactly; a different name fails even when the
        ' revision check would pass.
        Dim isCompatableModel As Boolean = True
        If radio_name = ModelName Then
            If ExpandedModel Then
                ' Expanded models also require the reported firmware revision to be at least 32.5;
                ' below that the radio counts as incompatible.
                If radio_rev < 32.5 Then
                    isCompatableModel = False
                End If
            End If
        Else
            isCompatableModel = False
        End If

        ' This check runs before the model check. A radio reporting type 3 against a loaded
        ' RadioType of 4 gets the firmware message even if its name also differs. Equal or higher
        ' reported types pass.
        If radio_type < RadioType Then
            MsgBox("Warning! Firmware Version " & RadioType & " cannot be programmed into a radio with version " & radio_type & " Firmware.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Radio Programming Error!")
            Me.Show()
            EnableMenus()
            gbStatus.Visible = False
            gbStatus.Refresh()
            Exit Sub
        End If
        If isCompatableModel = False Then
            MsgBox("Warning! Incompatible models!", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Radio Programming Error!")
            Me.Show()
            EnableMenus()
            gbStatus.Visible = False
            gbStatus.Refresh()
            Exit Sub
        End If

        ' The name is blanked again before ProgramRadio receives it.
        radio_name = ""

        ' Write radio data 
        DisableMenus()
        ' The bar runs from 0 to 100 in steps of 10. It is reset and brought to the front before
        ' the write, so anything drawn during ProgramRadio starts from an empty bar.
        ProgressBar1.Maximum = 100
        ProgressBar1.Step = 10
        lblProg.Text = "Programming Radio"
        gbStatus.BringToFront()
        ProgressBar1.Value = 0
        ProgressBar1.Refresh()
        gbStatus.Visible = True
        gbStatus.Refresh()
        ' Writes RadioData using the model values just read from the radio; its return value is
        ' not used here.
        Comm.ProgramRadio(RadioData, radio_type, radio_name, radio_rev, mem_map_id)

        ' The change flags are cleared once the write returns, marking the screen data as matching
        ' what was sent.
        DataChanged = False
        Datachanged1 = False
        Datachanged2 = False
        Datachanged3 = False
        Datachanged4 = False

        ' Sends a single command byte of zero over USB after programming. The status box is then
        ' hidden, and a 100 ms pause passes before the menus come back.
        usboutBuf(0) = &H0
        Call DoUSBWrite()
        gbStatus.SendToBack()
        gbStatus.Visible = False
        System.Threading.Thread.Sleep(100)

        EnableMenus()

    End Sub

    ''' <summary>
    ''' Repaints, then runs the firmware upgrade.
    ''' </summary>
    Private Sub UpgradeFirmwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpgradeFirmwareToolStripMenuItem.Click
        Me.Refresh()
        UpgradeJM60()
    End Sub

    ''' <summary>
    ''' Queries the radio and lets the user pick an .s19 image, which is sent only when the image's
    ''' first line and the fwrev field agree. Menus are disabled for the whole call and re-enabled
    ''' on every path, including a cancelled dialog.
    ''' </summary>
    Private Sub UpgradeJM60()
        Dim Mod_Name As String
        Dim Openfiledlg As OpenFileDialog
        Mod_Name = ""

        Openfiledlg = New OpenFileDialog
        DisableMenus()
        ' If we don't already have the firmware version and model of the attached radio
        'loaded, do it now...
        Dim radio_rev As Single
        ' radio_type and radio_rev are filled only by the query and not read afterwards; the
        ' revision test below uses the fwrev field instead.
        Dim radio_type As Byte

        'Check here for Unrecognized Model
        If Comm.ListenForModel(radio_type, Mod_Name, radio_rev, MemMapId) And Not (Mod_Name = "Unrecognized") Then
            ' Now we know the firmware revision and model, if not already loaded
            ModelProperties()
        End If

        Openfiledlg.Filter = "Radio Data Files (*.s19)|*.s19"
        Openfiledlg.FilterIndex = 2
        ' Make the initial dir for dialog the program's curdir
        Openfiledlg.InitialDirectory = Application.StartupPath

        ' Cancelling skips straight to EnableMenus.
        If Openfiledlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Obtain the filename used...
            FileName = Openfiledlg.FileName
            ' We need to read the first line of the text file to make sure we have the right model and hardware version...
            Dim S19_header As String
            ' Using closes the reader even if ReadLine throws. An empty file yields Nothing from
            ' ReadLine, which equals neither header string, so it ends in the error message.
            Using Reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileName)
                S19_header = Reader.ReadLine
            End Using

            ' Both the header line and fwrev must agree. An RENVERA image is accepted only below 32.5,
            ' and an RQA image only at 32.5 or above. For example, fwrev 32.0 with an RQA header
            ' is refused.
            If S19_header = "RADIOTYPE=RENVERA151_451" And fwrev < 32.5 Then
                ' The whole file, header line included, is kept in Srec_image as raw bytes before
                ' command byte &H4 is sent.
                Srec_image = My.Computer.FileSystem.ReadAllBytes(FileName)
                ' Firmware Updates ARE handled by the PCPS in the PIC.
                usboutBuf(0) = &H4
                Call DoUSBWrite()
            ElseIf S19_header = "RADIOTYPE=RQA151_451" And fwrev >= 32.5 Then
                Srec_image = My.Computer.FileSystem.ReadAllBytes(FileName)
                ' Firmware Updates ARE handled by the PCPS in the PIC.
                usboutBuf(0) = &H4
                Call DoUSBWrite()
            Else
                ' Reached for an unknown header, for a header whose revision range does not match
                ' fwrev, or for an empty file.
                MsgBox("Cannot Upgrade Firmware!,wrong radio type or older hardware version", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Cannot Upgrade Firmware!")
            End If
        End If
        EnableMenus()

    End Sub

    ''' <summary>
    ''' Loads a binary .rdf record into SourceRadio2. When its FileID is "RRCP5" and
    ''' SearchBy_File_Info accepts its firmware, type and name, it copies the buffer into inBuf and
    ''' rebuilds the form for the normal or expanded layout.
    ''' </summary>
    Private Sub OpenFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileToolStripMenuItem.Click
        Dim FN As Short
        Dim Index As Short
        ' Static keeps one dialog across clicks, so InitialDirectory is set to the startup path
        ' only the first time.
        Static openfiledlg As New OpenFileDialog

        ' Read into the SourceRadio2 variable from a binary radio data file.
        ' Then check to see if we support expanded structure...

        Me.Refresh()
        openfiledlg.Filter = "Radio Data Files (*.rdf)|*.rdf"
        openfiledlg.FilterIndex = 2
        ' Make the initial dir for dialog the program's curdir
        If openfiledlg.InitialDirectory = "" Then
            openfiledlg.InitialDirectory = Application.StartupPath
        End If

        If openfiledlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Obtain the filename used...
            FileName = openfiledlg.FileName

            ' FreeFile gives an unused number for the legacy FileOpen, FileGet and FileClose
            ' calls, and the file is closed straight after the single read.
            FN = FreeFile()
            FileOpen(FN, FileName, OpenMode.Binary, OpenAccess.Read)
            ' A file shorter than the record, a text file say, would make FileGet read past its
            ' end; it gets no FileID instead and is refused below.
            If LOF(FN) >= Len(SourceRadio2) Then FileGet(FN, SourceRadio2) Else SourceRadio2.FileID = ""
            FileClose(FN)

            ' The save handler writes this same ID, so its files pass this check.
            If SourceRadio2.FileID = "RRCP5" Then
                ' A model this program does not support leaves everything as it was.
                If Not SearchBy_File_Info(SourceRadio2.fwrev, SourceRadio2.RadioType, RTrim(SourceRadio2.ModelName)) Then
                    Exit Sub
                End If
                ' The loop bound is inclusive, so BufLen + 1 bytes are copied; a BufLen of 10
                ' copies Buf(0) through Buf(10).
                For Index = 0 To SourceRadio2.BufLen
                    inBuf(Index) = SourceRadio2.Buf(Index)
                Next
                ' Type, name and revision are taken from the file before ModelProperties,
                ' Load_Tool_Tips and LoadTableFreq run. ExpandedModel is read only after
                ' ModelProperties.
                RadioType = SourceRadio2.RadioType
                ModelName = SourceRadio2.ModelName
                ' Trailing spaces are stripped, matching the RTrim passed to SearchBy_File_Info,
                ' so the name compare in the program handler uses the trimmed name.
                ModelName = RTrim(ModelName)
                fwrev = SourceRadio2.fwrev
                ' Both panels are hidden while the form is reloaded, and exactly one is shown
                ' again below.
                gbMain.Visible = False
                gbMain_2.Visible = False
                ModelProperties()
                Load_Tool_Tips()
                LoadTableFreq()
                If ExpandedModel Then
                    Comm.InBuftoExpRadioData(RadioData, inBuf)
                    ' The expanded layout is loaded starting from the first input.
                    ChanIndex = 1
                    LoadMainFormData2()
                    gbMain.Visible = False
                    gbMain_2.Visible = True
                Else
                    Comm.InBuftoRadioData(RadioData, inBuf)
                    LoadMainFormData()
                    gbMain.Visible = True
                    gbMain_2.Visible = False
                End If
                ' With RadioRead set, the terminal toggle can re-enable programming; the save,
                ' print, preview and ID menus are turned on here.
                RadioRead = True
                rtbCustID.Enabled = True

                SaveFileToolStripMenuItem.Enabled = True
                PrintToolStripMenuItem.Enabled = True
                mfilePrintPreview.Enabled = True
                ProgramIDToolStripMenuItem.Enabled = True
                SelcallMenuItem.Enabled = True
            Else
                ' A missing or different ID, including one from a file too short for the record,
                ' ends here with nothing loaded.
                MsgBox("This doesn't appear to be a valid Radio data file...Please try again.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Invalid Data File")
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Commits the form and converts it for the current layout, then writes the DestRadio record to
    ''' a chosen .rdf file. DisableMenus runs first, so each exit path calls EnableMenus.
    ''' </summary>
    Private Sub SaveFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFileToolStripMenuItem.Click
        Dim FN As Short
        Dim Index As Short
        Static savefiledlg As New SaveFileDialog
        ' Take the destradio2 variable and write it to a file...

        Me.Refresh()
        DisableMenus()

        ' Take the form data and write it to Radio structure.	
        If rtbMsgDlyTX.Focused Then
            If Range.CompareMinMax(rtbMsgDlyTX) Then
                ' Then the Value is good.  Round it to the nearest interval of .25
                rtbMsgDlyTX.Text = CInt(CDbl(rtbMsgDlyTX.Text) * 4) / 4
                rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center
            Else
                ' Then the Value is bad.  Reset the OldValue to the current value and abort programming...
                rtbMsgDlyTX.Text = OldValue
                rtbMsgDlyTX.SelectionAlignment = HorizontalAlignment.Center
                EnableMenus()
                Exit Sub
            End If
        End If

        If ExpandedModel Then
            If Not ComitExpandData() Then
                Beep()
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                Me.Show()
                EnableMenus()
                gbStatus.Visible = False
                gbStatus.Refresh()

                Exit Sub
            End If
            ' The conversion takes the loaded type, name, revision and map id. A failure here
            ' stops the save before any dialog is shown.
            If Not Comm.ExpRadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId) Then
                Beep()
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                EnableMenus()
                Exit Sub
            End If
        Else
            If Not ComitData() Then
                Beep()
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                Me.Show()
                EnableMenus()
                Exit Sub
            End If
            If Not Comm.RadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId) Then
                Beep()
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                EnableMenus()
                Exit Sub
            End If
        End If

        savefiledlg.Filter = "Radio Data Files (*.rdf)|*.rdf"
        savefiledlg.FilterIndex = 2

        ' Make the initial dir for dialog the program's curdir
        If savefiledlg.InitialDirectory = "" Then
            savefiledlg.InitialDirectory = Application.StartupPath
        End If

        ' If the dialog is cancelled, the commit above still stands in RadioData, but no file is
        ' written.
        If savefiledlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Obtain the filename used...

            FileName = savefiledlg.FileName
            FN = FreeFile()
            ' The ID matches the one the open handler checks. The thirteen Future entries, indexes
            ' 0 to 12, are zeroed before writing.
            DestRadio.FileID = "RRCP5"
            For Index = 0 To 12
                DestRadio.Future(Index) = 0
            Next

            FileOpen(FN, FileName, OpenMode.Binary, OpenAccess.Default)
            ' Record number 1 places DestRadio at the start of the file.
            FilePut(FN, DestRadio, 1)
            FileClose(FN)
        End If

        EnableMenus()

    End Sub
    ''' <summary>
    ''' Walks ChanIndex through 1 to 4, loading each input and calling UpdatePrintFrm, then calls it
    ''' once more with ChanIndex at 5 without loading input data. ChanIndex is left at 5 afterwards.
    ''' </summary>
    Private Sub LoadPrintDoc()
        ' Take the datagridview in DestRadio and display its contents on the print preview screen...

        ' First, load channel
        ChanIndex = 1
        ' Str puts a leading space before a positive number, so ChanIndex 1 shows as "Input  1"
        ' with two spaces.
        lblInputNum.Text = "Input " + Str(ChanIndex)
        Load_Input_Data()
        UpdatePrintFrm()
        ChanIndex = 2
        lblInputNum.Text = "Input " + Str(ChanIndex)
        Load_Input_Data()
        UpdatePrintFrm()
        ChanIndex = 3
        lblInputNum.Text = "Input " + Str(ChanIndex)
        Load_Input_Data()
        UpdatePrintFrm()
        ChanIndex = 4
        lblInputNum.Text = "Input " + Str(ChanIndex)
        Load_Input_Data()
        UpdatePrintFrm()
        ChanIndex = 5
        UpdatePrintFrm()

    End Sub

    ''' <summary>
    ''' Called by LoadPrintDoc once per input, with ChanIndex already set.
    ''' </summary>
    Private Sub UpdatePrintFrm()

        ' Load the info from "DestRadio" and load it into the printFrm object and its corresponding datagridview

    End Sub

End Class
