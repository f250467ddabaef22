' Runs the save and cancel steps of an alignment session on a USB-connected radio, and switches
' the form into and out of alignment mode. The shared field Tune picks the item being adjusted,
' from 1 to 6, and the checked radio buttons pick the sub-item; each sub-item pairs a selector
' byte with a target address. Save sends the selector with &HEA, shows the first reply byte in
' txtPotDmp, then puts command byte 2 in usboutBuf(0) and passes SendChar an address and the box
' value formatted by formattedHex. Cancel and the menu handler send the same selector with &HEB
' and put OldValue back into the box. Every exchange reuses the shared usboutBuf and usbinBuf
' arrays, and only the bytes assigned before a DoUSBWrite change, so later bytes carry over from
' earlier commands.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Commits the value typed for the active item. Most branches drop PTT, lock the text box,
    ''' announce the selector with &amp;HEA, read the reply and then write the box value to that
    ''' item's address through SendChar. The DTMF timing branches skip PTT and the selector exchange
    ''' and write straight to their addresses.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim tempString As String
        Dim tempAddress As Integer
        ' hsAlign is made visible again and the item selector group unlocked before branching,
        ' whatever Tune holds.
        hsAlign.Visible = True
        gbAlignSelect.Enabled = True
        ' Tune 1 works on rtbAlignFreq, 2 on rtbAlignBal, 3 on the voice-deviation boxes, 4 on the
        ' sub-audible boxes, 5 on the DTMF boxes and 6 on the power boxes; any other value skips
        ' straight to the closing write.
        If Tune = 1 Then
            Disable_PTT()
            rtbAlignFreq.Enabled = False
            ' Selector 22 with &HEA opens the frequency save; the first reply byte is shown in
            ' txtPotDmp before the new value is written.
            usboutBuf(0) = 22
            usboutBuf(1) = &HEA
            DoUSBWrite()
            DoUSBRead()
            txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
            ' Byte 0 is set to 2 right before each SendChar call in this file, and a read follows
            ' each SendChar.
            usboutBuf(0) = 2
            tempAddress = &HA0
            ' The frequency value is stored mirrored around 255: text "200" gives |200 - 255| = 55
            ' before formatting. CByte raises an exception if the result passes 255, for example
            ' text "600" gives 345 and text "-10" gives 265.
            tempString = formattedHex(CByte(Math.Abs(CDbl(rtbAlignFreq.Text) - 255)), 2)
            SendChar(tempAddress, tempString)
            DoUSBRead()
        ElseIf Tune = 2 Then
            Disable_PTT()
            rtbAlignBal.Enabled = False
            usboutBuf(0) = 24
            usboutBuf(1) = &HEA
            DoUSBWrite()
            DoUSBRead()
            txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
            usboutBuf(0) = 2
            tempAddress = &HA6
            ' CByte accepts only text whose numeric value rounds into 0 to 255; other text raises
            ' an exception here, after the selector exchange but before SendChar and the closing
            ' zero write, with the box already locked.
            tempString = formattedHex(CByte(rtbAlignBal.Text), 2)
            SendChar(tempAddress, tempString)
            DoUSBRead()
        ElseIf Tune = 3 Then
            ' All three voice-deviation buttons are re-enabled so another can be chosen next time.
            ' They share selector 19 and differ only in address: &HA2 for rbAdj_N_Voice_Dev, &HA3
            ' for rbNVQCDEV and &HA1 for rbAdj_W_Voice_Dev.
            rbAdj_W_Voice_Dev.Enabled = True
            rbAdj_N_Voice_Dev.Enabled = True
            rbNVQCDEV.Enabled = True
            If rbAdj_N_Voice_Dev.Checked = True Then
                Disable_PTT()
                rtbAdj_N_Voice_Dev.Enabled = False
                usboutBuf(0) = 19
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                usboutBuf(0) = 2
                tempAddress = &HA2
                tempString = formattedHex(CByte(rtbAdj_N_Voice_Dev.Text), 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
            ElseIf rbNVQCDEV.Checked = True Then
                Disable_PTT()
                rtbNVQCDEV.Enabled = False
                usboutBuf(0) = 19
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                usboutBuf(0) = 2
                tempAddress = &HA3
                tempString = formattedHex(CByte(rtbNVQCDEV.Text), 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
            ElseIf rbAdj_W_Voice_Dev.Checked = True Then
                Disable_PTT()
                rtbAdj_W_Voice_Dev.Enabled = False
                usboutBuf(0) = 19
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                usboutBuf(0) = 2
                tempAddress = &HA1
                tempString = formattedHex(CByte(rtbAdj_W_Voice_Dev.Text), 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
            End If
        ElseIf Tune = 4 Then
            ' Saving one sub-audible choice re-enables only the other button: wide re-enables
            ' narrow and narrow re-enables wide. Wide writes to &HA4 and narrow to &HA5.
            If rbAlignWideQCDev.Checked = True Then
                rbAlignNarQCDev.Enabled = True
                Disable_PTT()
                rtbAlignSubAudWide.Enabled = False
                usboutBuf(0) = 20
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                usboutBuf(0) = 2
                tempAddress = &HA4
                tempString = formattedHex(CByte(rtbAlignSubAudWide.Text), 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
            ElseIf rbAlignNarQCDev.Checked = True Then
                rbAlignWideQCDev.Enabled = True
                Disable_PTT()
                rtbAlignSubAudNar.Enabled = False
                usboutBuf(0) = 20
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                usboutBuf(0) = 2
                tempAddress = &HA5
                tempString = formattedHex(CByte(rtbAlignSubAudNar.Text), 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
            End If
        ElseIf Tune = 5 Then
            ' All five DTMF buttons are re-enabled. The W and N tone levels go through a
            ' multi-step exchange, while the three timing values are scaled and written directly.
            rbAlign_W_DTMF.Enabled = True
            rbAlign_N_DTMF.Enabled = True
            rbDtmfDel.Enabled = True
            rbDtmfOn.Enabled = True
            rbDtmfOff.Enabled = True
            If rbAlign_W_DTMF.Checked = True Then
                rtbAlign_W_DTMF.Enabled = False
                ' &H82 with &HEB is the opening step of both the tone-level save and the
                ' tone-level cancel.
                usboutBuf(0) = &H82
                usboutBuf(1) = &HEB
                DoUSBWrite()
                usboutBuf(0) = 19
                ' The saved wide voice deviation is re-sent as two separate digit values parsed
                ' base 16 from its two hex characters. For example, text "171" is byte 171, shown
                ' as "AB", so byte 1 becomes 10 and byte 2 becomes 11.
                usboutBuf(1) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_W_Voice_Dev.Text), 2), 1, 1), 16)
                usboutBuf(2) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_W_Voice_Dev.Text), 2), 2, 1), 16)
                DoUSBWrite()
                DoUSBRead()
                ' Selector 19 with &HEA, the same step that saves a voice deviation, follows
                ' before the tone level itself goes to &HB1.
                usboutBuf(0) = 19
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
                ' Here PTT is dropped only after the selector traffic, whereas the non-DTMF items
                ' drop it first.
                Disable_PTT()
                usboutBuf(0) = 2
                tempAddress = &HB1
                tempString = formattedHex(CByte(rtbAlign_W_DTMF.Text), 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
            ElseIf rbAlign_N_DTMF.Checked = True Then
                rtbAlign_N_DTMF.Enabled = False
                usboutBuf(0) = &H82
                usboutBuf(1) = &HEB
                DoUSBWrite()
                usboutBuf(0) = 19
                ' Same digit split as the wide branch, but taken from the narrow voice deviation
                ' box, with the tone level then written to &HB2.
                usboutBuf(1) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_N_Voice_Dev.Text), 2), 1, 1), 16)
                usboutBuf(2) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_N_Voice_Dev.Text), 2), 2, 1), 16)
                DoUSBWrite()
                DoUSBRead()
                usboutBuf(0) = 19
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
                Disable_PTT()
                usboutBuf(0) = 2
                tempAddress = &HB2
                tempString = formattedHex(CByte(rtbAlign_N_DTMF.Text), 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
            ElseIf rbDtmfDel.Checked = True Then
                ' Timing input is scaled at 32 counts per 1000, so each count is 31.25 input
                ' units. 7984 is the largest input that still rounds into a byte: 7984 × 0.032 =
                ' 255.488 rounds to 255, while 7985 gives 255.52, which rounds to 256 and would
                ' make CByte fail. Anything above is pinned to 255 and the box is rewritten as
                ' "8000". CDbl raises an exception on non-numeric text before any scaling.
                If CDbl(rtbDtmfDel.Text) > 7984 Then
                    RadioData.DTMFCodeTable.DtmfDel = 255
                    rtbDtmfDel.Text = "8000"
                Else
                    ' For example "500" becomes 500 / 1000 × 32 = 16. CByte rounds halves to even,
                    ' so 1000.0 ÷ 31.25 steps land exactly and in-between inputs round to the
                    ' nearest count.
                    RadioData.DTMFCodeTable.DtmfDel = CByte(Val(rtbDtmfDel.Text) / 1000 * 32)
                End If
                usboutBuf(0) = 2
                tempAddress = &HE0
                ' The scaled byte, not the typed text, goes to address &HE0 and is also kept in
                ' RadioData.DTMFCodeTable. The On and Off branches use the same scaling with
                ' addresses &HE1 and &HE2.
                tempString = formattedHexInt(RadioData.DTMFCodeTable.DtmfDel, 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
                rtbDtmfDel.Enabled = False
                rtbDtmfDel.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbDtmfOn.Checked = True Then
                If CDbl(rtbDtmfOn.Text) > 7984 Then
                    RadioData.DTMFCodeTable.DtmfOn = 255
                    rtbDtmfOn.Text = "8000"
                Else
                    RadioData.DTMFCodeTable.DtmfOn = CByte(Val(rtbDtmfOn.Text) / 1000 * 32)
                End If
                usboutBuf(0) = 2
                tempAddress = &HE1
                tempString = formattedHex(RadioData.DTMFCodeTable.DtmfOn, 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
                rtbDtmfOn.Enabled = False
                rtbDtmfOn.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbDtmfOff.Checked = True Then
                If CDbl(rtbDtmfOff.Text) > 7984 Then
                    RadioData.DTMFCodeTable.DtmfOff = 255
                    rtbDtmfOff.Text = "8000"
                Else
                    RadioData.DTMFCodeTable.DtmfOff = CByte(Val(rtbDtmfOff.Text) / 1000 * 32)
                End If
                usboutBuf(0) = 2
                tempAddress = &HE2
                tempString = formattedHex(RadioData.DTMFCodeTable.DtmfOff, 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
                rtbDtmfOff.Enabled = False
                rtbDtmfOff.SelectionAlignment = HorizontalAlignment.Center
            End If
        ElseIf Tune = 6 Then
            ' Both power buttons are re-enabled. Low power writes to &HAA and high power to &HA7.
            rbAlignHiPwr.Enabled = True
            rbAlignLowPwr.Enabled = True
            ' Low power uses selector 21 and high power uses 23, in the cancel path and the menu
            ' handler too.
            If rbAlignLowPwr.Checked = True Then
                Disable_PTT()
                usboutBuf(0) = 21
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                usboutBuf(0) = 2
                tempAddress = &HAA
                tempString = formattedHex(CByte(rtbAlignLowPwr.Text), 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
            ElseIf rbAlignHiPwr.Checked = True Then
                Disable_PTT()
                usboutBuf(0) = 23
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                usboutBuf(0) = 2
                tempAddress = &HA7
                tempString = formattedHex(CByte(rtbAlignHiPwr.Text), 2)
                SendChar(tempAddress, tempString)
                DoUSBRead()
            End If
        End If
        ' The closing write with 0 in byte 0 follows every branch, including when Tune matches
        ' none, and comes before the buttons are reset.
        usboutBuf(0) = 0
        DoUSBWrite()
        ' Returns to the idle state: Tune and reset become available, and Save, Cancel and the
        ' hsAlign slider are locked. Tune itself is left unchanged.
        cmdTune.Enabled = True
        cmdSave.Enabled = False
        CmdCancel.Enabled = False
        hsAlign.Enabled = False
        cmdResetTune.Enabled = True
    End Sub
    ''' <summary>
    ''' Abandons the active adjustment. It mirrors the branching of cmdSave_Click but sends the
    ''' selector with &amp;HEB instead of &amp;HEA, writes nothing through SendChar, and restores
    ''' OldValue into the active box.
    ''' </summary>
    Private Sub CmdCancel_Click(sender As Object, e As EventArgs) Handles CmdCancel.Click
        hsAlign.Visible = True
        gbAlignSelect.Enabled = True
        If Tune = 1 Then
            Disable_PTT()
            rtbAlignFreq.Enabled = False
            usboutBuf(0) = 22
            usboutBuf(1) = &HEB
            DoUSBWrite()
            DoUSBRead()
            txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
            ' OldValue is one shared field, so the same value is restored into whichever box
            ' belongs to the active item.
            rtbAlignFreq.Text = OldValue
        ElseIf Tune = 2 Then
            Disable_PTT()
            rtbAlignBal.Enabled = False
            usboutBuf(0) = 24
            usboutBuf(1) = &HEB
            DoUSBWrite()
            DoUSBRead()
            txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
            rtbAlignBal.Text = OldValue
        ElseIf Tune = 3 Then
            rbAdj_W_Voice_Dev.Enabled = True
            rbAdj_N_Voice_Dev.Enabled = True
            rbNVQCDEV.Enabled = True
            If rbAdj_N_Voice_Dev.Checked = True Then
                Disable_PTT()
                rtbAdj_N_Voice_Dev.Enabled = False
                ' The Tune 3 cancel leaves txtPotDmp unchanged, unlike items 1, 2, 4 and 6.
                usboutBuf(0) = 19
                usboutBuf(1) = &HEB
                DoUSBWrite()
                DoUSBRead()
                rtbAdj_N_Voice_Dev.Text = OldValue
            ElseIf rbAdj_W_Voice_Dev.Checked = True Then
                Disable_PTT()
                rtbAdj_W_Voice_Dev.Enabled = False
                usboutBuf(0) = 19
                usboutBuf(1) = &HEB
                DoUSBWrite()
                DoUSBRead()
                rtbAdj_W_Voice_Dev.Text = OldValue
            ElseIf rbNVQCDEV.Checked = True Then
                Disable_PTT()
                rtbNVQCDEV.Enabled = False
                usboutBuf(0) = 19
                usboutBuf(1) = &HEB
                DoUSBWrite()
                DoUSBRead()
                rtbNVQCDEV.Text = OldValue
            End If
        ElseIf Tune = 4 Then
            ' Unlike save, cancel re-enables both sub-audible buttons and locks both boxes, then
            ' restores OldValue only into the checked one.
            rbAlignWideQCDev.Enabled = True
            rbAlignNarQCDev.Enabled = True
            Disable_PTT()
            rtbAlignSubAudNar.Enabled = False
            rtbAlignSubAudWide.Enabled = False
            ' Both sub-audible deviations share selector 20, so one write serves whichever radio
            ' button is checked.
            usboutBuf(0) = 20
            usboutBuf(1) = &HEB
            DoUSBWrite()
            DoUSBRead()
            txtPotDmp.Text = formattedHex(usbinBuf(0), 2)

            If rbAlignWideQCDev.Checked = True Then
                rtbAlignSubAudWide.Text = OldValue
            ElseIf rbAlignNarQCDev.Checked = True Then
                rtbAlignSubAudNar.Text = OldValue
            End If
        ElseIf Tune = 5 Then
            rbAlign_W_DTMF.Enabled = True
            rbAlign_N_DTMF.Enabled = True
            rbDtmfDel.Enabled = True
            rbDtmfOn.Enabled = True
            rbDtmfOff.Enabled = True
            ' Tone-level cancel still replays the saved voice deviation and sends selector 19 with
            ' &HEA, the same steps save uses, but never writes to &HB1 or &HB2.
            If rbAlign_W_DTMF.Checked = True Then
                Disable_PTT()
                rtbAlign_W_DTMF.Enabled = False
                usboutBuf(0) = &H82
                usboutBuf(1) = &HEB
                DoUSBWrite()
                rtbAlign_W_DTMF.Text = OldValue
                usboutBuf(0) = 19
                usboutBuf(1) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_W_Voice_Dev.Text), 2), 1, 1), 16)
                usboutBuf(2) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_W_Voice_Dev.Text), 2), 2, 1), 16)
                DoUSBWrite()
                DoUSBRead()
                usboutBuf(0) = 19
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
            ElseIf rbAlign_N_DTMF.Checked = True Then
                Disable_PTT()
                rtbAlign_N_DTMF.Enabled = False
                usboutBuf(0) = &H82
                usboutBuf(1) = &HEB
                DoUSBWrite()
                rtbAlign_N_DTMF.Text = OldValue
                usboutBuf(0) = 19
                usboutBuf(1) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_N_Voice_Dev.Text), 2), 1, 1), 16)
                usboutBuf(2) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_N_Voice_Dev.Text), 2), 2, 1), 16)
                DoUSBWrite()
                DoUSBRead()
                usboutBuf(0) = 19
                usboutBuf(1) = &HEA
                DoUSBWrite()
                DoUSBRead()
            ElseIf rbDtmfDel.Checked = True Then
                rtbDtmfDel.Text = OldValue
                rtbDtmfDel.Enabled = False
                rtbDtmfDel.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbDtmfOn.Checked = True Then
                rtbDtmfOn.Text = OldValue
                rtbDtmfOn.Enabled = False
                rtbDtmfOn.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbDtmfOff.Checked = True Then
                rtbDtmfOff.Text = OldValue
                rtbDtmfOff.Enabled = False
                rtbDtmfOff.SelectionAlignment = HorizontalAlignment.Center
            End If
        ElseIf Tune = 6 Then
            rbAlignHiPwr.Enabled = True
            rbAlignLowPwr.Enabled = True
            If rbAlignHiPwr.Checked = True Then
                Disable_PTT()
                usboutBuf(0) = 23
                usboutBuf(1) = &HEB
                DoUSBWrite()
                DoUSBRead()
                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                rtbAlignHiPwr.Text = OldValue
            ElseIf rbAlignLowPwr.Checked = True Then
                Disable_PTT()
                usboutBuf(0) = 21
                usboutBuf(1) = &HEB
                DoUSBWrite()
                DoUSBRead()
                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                rtbAlignLowPwr.Text = OldValue
            End If
        Else
            ' With no active item, meaning any Tune outside 1 to 6 such as the 0 set when
            ' alignment mode is left, cancel only drops PTT.
            Disable_PTT()
        End If
        ' Every alignment box is re-centred, not just the one whose Text was restored.
        rtbAlignFreq.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignHiPwr.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignLowPwr.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignBal.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignSubAudWide.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignSubAudNar.SelectionAlignment = HorizontalAlignment.Center
        rtbAdj_W_Voice_Dev.SelectionAlignment = HorizontalAlignment.Center
        rtbAdj_N_Voice_Dev.SelectionAlignment = HorizontalAlignment.Center
        rtbNVQCDEV.SelectionAlignment = HorizontalAlignment.Center
        rtbAlign_W_DTMF.SelectionAlignment = HorizontalAlignment.Center
        rtbAlign_N_DTMF.SelectionAlignment = HorizontalAlignment.Center
        rtbDtmfDel.SelectionAlignment = HorizontalAlignment.Center
        rtbDtmfOff.SelectionAlignment = HorizontalAlignment.Center
        rtbDtmfOn.SelectionAlignment = HorizontalAlignment.Center
        ' Same closing zero write and idle button state as at the end of cmdSave_Click.
        usboutBuf(0) = 0
        DoUSBWrite()
        cmdTune.Enabled = True
        cmdSave.Enabled = False
        CmdCancel.Enabled = False
        hsAlign.Enabled = False
        cmdResetTune.Enabled = True
    End Sub
    ''' <summary>
    ''' Toggles alignment mode. When the item is checked it leaves the mode, first undoing any open
    ''' adjustment much as CmdCancel_Click does. When unchecked it reads alignment data and swaps
    ''' the main panel for the alignment panel.
    ''' </summary>
    Private Sub PTuneRadioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PTuneRadioToolStripMenuItem.Click
        ' Forces a repaint before the blocking USB exchanges below.
        Me.Refresh()
        If PTuneRadioToolStripMenuItem.Checked = True Then
            ' A disabled cmdTune is treated as an open adjustment and cancelled; Save and Cancel
            ' both re-enable cmdTune when they finish.
            If cmdTune.Enabled = False Then
                hsAlign.Visible = True
                gbAlignSelect.Enabled = True

                'Adjust whichever button/slider was disabled earlier by Tune PB

                If Tune = 1 Then
                    Disable_PTT()
                    rtbAlignFreq.Enabled = False
                    usboutBuf(0) = 22
                    usboutBuf(1) = &HEB
                    DoUSBWrite()
                    DoUSBRead()
                    txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                    rtbAlignFreq.Text = OldValue
                ElseIf Tune = 2 Then
                    Disable_PTT()
                    rtbAlignBal.Enabled = False
                    usboutBuf(0) = 24
                    usboutBuf(1) = &HEB
                    DoUSBWrite()
                    DoUSBRead()
                    txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                    rtbAlignBal.Text = OldValue
                ElseIf Tune = 3 Then
                    rbAdj_W_Voice_Dev.Enabled = True
                    rbAdj_N_Voice_Dev.Enabled = True
                    rbNVQCDEV.Enabled = True
                    If rbAdj_N_Voice_Dev.Checked = True Then
                        Disable_PTT()
                        rtbAdj_N_Voice_Dev.Enabled = False
                        usboutBuf(0) = 19
                        usboutBuf(1) = &HEB
                        DoUSBWrite()
                        DoUSBRead()
                        rtbAdj_N_Voice_Dev.Text = OldValue
                    ElseIf rbAdj_W_Voice_Dev.Checked = True Then
                        Disable_PTT()
                        rtbAdj_W_Voice_Dev.Enabled = False
                        usboutBuf(0) = 19
                        usboutBuf(1) = &HEB
                        DoUSBWrite()
                        DoUSBRead()
                        rtbAdj_W_Voice_Dev.Text = OldValue
                    ElseIf rbNVQCDEV.Checked = True Then
                        Disable_PTT()
                        rtbNVQCDEV.Enabled = False
                        usboutBuf(0) = 19
                        usboutBuf(1) = &HEB
                        DoUSBWrite()
                        DoUSBRead()
                        rtbNVQCDEV.Text = OldValue
                    End If
                ElseIf Tune = 4 Then
                    rbAlignWideQCDev.Enabled = True
                    rbAlignNarQCDev.Enabled = True
                    Disable_PTT()
                    rtbAlignSubAudNar.Enabled = False
                    rtbAlignSubAudWide.Enabled = False
                    usboutBuf(0) = 20
                    usboutBuf(1) = &HEB
                    DoUSBWrite()
                    DoUSBRead()
                    txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                    If rbAlignWideQCDev.Checked = True Then
                        rtbAlignSubAudWide.Text = OldValue
                    ElseIf rbAlignNarQCDev.Checked = True Then
                        rtbAlignSubAudNar.Text = OldValue
                    End If
                ElseIf Tune = 5 Then
                    rbAlign_W_DTMF.Enabled = True
                    rbAlign_N_DTMF.Enabled = True
                    rbDtmfDel.Enabled = True
                    rbDtmfOn.Enabled = True
                    rbDtmfOff.Enabled = True
                    If rbAlign_W_DTMF.Checked = True Then
                        Disable_PTT()
                        rtbAlign_W_DTMF.Enabled = False
                        usboutBuf(0) = &H82
                        usboutBuf(1) = &HEB
                        DoUSBWrite()
                        usboutBuf(0) = 19
                        usboutBuf(1) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_W_Voice_Dev.Text), 2), 1, 1), 16)
                        usboutBuf(2) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_W_Voice_Dev.Text), 2), 2, 1), 16)
                        DoUSBWrite()
                        DoUSBRead()
                        usboutBuf(0) = 19
                        usboutBuf(1) = &HEA
                        DoUSBWrite()
                        DoUSBRead()
                        rtbAlign_W_DTMF.Text = OldValue
                    ElseIf rbAlign_N_DTMF.Checked = True Then
                        Disable_PTT()
                        rtbAlign_N_DTMF.Enabled = False
                        usboutBuf(0) = &H82
                        usboutBuf(1) = &HEB
                        DoUSBWrite()
                        usboutBuf(0) = 19
                        usboutBuf(1) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_N_Voice_Dev.Text), 2), 1, 1), 16)
                        usboutBuf(2) = Convert.ToInt32(Mid(formattedHex(CByte(rtbAdj_N_Voice_Dev.Text), 2), 2, 1), 16)
                        DoUSBWrite()
                        DoUSBRead()
                        usboutBuf(0) = 19
                        usboutBuf(1) = &HEA
                        DoUSBWrite()
                        DoUSBRead()
                        rtbAlign_N_DTMF.Text = OldValue
                    ElseIf rbDtmfDel.Checked = True Then
                        rtbDtmfDel.Text = OldValue
                        rtbDtmfDel.Enabled = False
                        rtbDtmfDel.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbDtmfOn.Checked = True Then
                        rtbDtmfOn.Text = OldValue
                        rtbDtmfOn.Enabled = False
                        rtbDtmfOn.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbDtmfOff.Checked = True Then
                        rtbDtmfOff.Text = OldValue
                        rtbDtmfOff.Enabled = False
                        rtbDtmfOff.SelectionAlignment = HorizontalAlignment.Center
                    End If
                ElseIf Tune = 6 Then
                    rbAlignHiPwr.Enabled = True
                    rbAlignLowPwr.Enabled = True
                    ' Unlike CmdCancel_Click, this path also locks the power box being cancelled.
                    If rbAlignLowPwr.Checked = True Then
                        Disable_PTT()
                        rtbAlignLowPwr.Enabled = False
                        usboutBuf(0) = 21
                        usboutBuf(1) = &HEB
                        DoUSBWrite()
                        DoUSBRead()
                        txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                        rtbAlignLowPwr.Text = OldValue
                    ElseIf rbAlignHiPwr.Checked = True Then
                        Disable_PTT()
                        rtbAlignHiPwr.Enabled = False
                        usboutBuf(0) = 23
                        usboutBuf(1) = &HEB
                        DoUSBWrite()
                        DoUSBRead()
                        txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                        rtbAlignHiPwr.Text = OldValue
                    End If
                Else
                    Disable_PTT()
                End If
                ' Tune is cleared to 0, so a later Cancel falls into the branch that only drops
                ' PTT.
                Tune = 0
                cmdTune.Enabled = True
                cmdSave.Enabled = False
                CmdCancel.Enabled = False
                hsAlign.Enabled = False
                cmdResetTune.Enabled = True
            End If
            gbAlign.Visible = False
            PTuneRadioToolStripMenuItem.Checked = False
            ' The main panel reappears only if a radio has been read. ExpandedModel picks gbMain_2
            ' over gbMain, the same choice used when the panel was hidden on entry.
            If RadioRead = True Then
                If ExpandedModel = True Then
                    gbMain_2.Visible = True
                Else
                    gbMain.Visible = True
                End If
            End If
            EnableMenus()
        Else
            Me.Refresh()
            ' ReadRadioAlign is called before any panel is swapped or Tune is set.
            ReadRadioAlign()
            gbAlignSelect.Enabled = True
            If ExpandedModel = True Then
                gbMain_2.Visible = False
            Else
                gbMain.Visible = False
            End If
            gbAlign.Visible = True
            DisableMenus()
            PTuneRadioToolStripMenuItem.Checked = True
            ' The item is re-enabled after DisableMenus so it can later switch alignment off
            ' through the checked branch above.
            PTuneRadioToolStripMenuItem.Enabled = True
            TuneEnabled = 0
            ' Entry always starts on the frequency item: Tune 1 with rbAlignFreq checked and its
            ' group brought to the front.
            Tune = 1
            rbAlignFreq.Checked = True
            gbAlignFrequency.BringToFront()
            gbScroll.BringToFront()
            ' High-power controls are hidden and the low-power button is relabelled, so after
            ' entry power is adjusted through the low-power path, which writes to &HAA.
            rbAlignHiPwr.Visible = False
            rtbAlignHiPwr.Visible = False
            rbAlignLowPwr.Text = "Adjust Power"
        End If
    End Sub
    ''' <summary>
    ''' Sends a three-byte command starting with &amp;HFD and reads no reply.
    ''' </summary>
    Private Sub SetAddrBtn_Click(sender As Object, e As EventArgs)
        usboutBuf(0) = &HFD
        usboutBuf(1) = &HC3
        usboutBuf(2) = &H21
        DoUSBWrite()
    End Sub
    ''' <summary>
    ''' Sends the one-byte &amp;HFF command and reads once; the reply stays in usbinBuf and is not
    ''' shown. Only byte 0 is set, so the rest of usboutBuf holds whatever the last command left.
    ''' </summary>
    Private Sub ReadFlashBtn_Click(sender As Object, e As EventArgs)
        usboutBuf(0) = &HFF
        DoUSBWrite()
        DoUSBRead()
    End Sub
    ''' <summary>
    ''' Same shape as ReadFlashBtn_Click, but with command &amp;HFE.
    ''' </summary>
    Private Sub WriteFlashBtn_Click(sender As Object, e As EventArgs)
        usboutBuf(0) = &HFE
        DoUSBWrite()
        DoUSBRead()
    End Sub
End Class
