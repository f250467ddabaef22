' Runs manual alignment of the transceiver over USB from the form, using the shared usboutBuf and
' usbinBuf buffers with SendChar, DoUSBWrite and DoUSBRead. cmdTune_Click picks one parameter from
' the Tune value and the checked radio buttons and records the starting text in OldValue and the
' command byte in TuneEnabled. It then runs a fixed exchange with the device: setup writes,
' Enable_PTT, and the command byte, whose reply is shown in txtPotDmp. After that it gives the
' user the hsAlign scroll bar and the Save and Cancel buttons. Program_Align reads the numeric
' text boxes and the DTMF code table and sends each value as a two-character string to its own
' index.
Option Strict On
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Adjustment Tab Controls "

    '!!!!!!!! WARNING !!!!!!!!!
    'DO NOT REORDER THE TAB INDEX OTHERWISE PREVIOUSLY IMPLEMENTED CONTROLS AND FEATURES
    'WILL NOT WORK !!!

#End Region

#Region " DTMF Tab Controls "

#End Region

#Region " Others "

#End Region

#Region "Tune"

    ''' <summary> Tune method used to manually adjust transceiver.
    ''' </summary>
    ''' <remarks>This sub was originally written to tune the DX variants model. It can also
    ''' be reprogrammed to anothe model as well.</remarks>
    ''' <history>
    ''' add disable controls method
    ''' add quick enable of hScroll properties and scMin
    ''' reorganized alignment channel load
    ''' changed all case methods to if/else method for better readability.
    ''' 30Jun2013 Added Txtpotdmp.text = cbyte formattedhex.
    ''' 01Dec2013 Added Radio Disable handlers.
    ''' 29Jan2014 Enable_Tx method replaced with Enable_PTT method.
    ''' </history>
    Private Sub cmdTune_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTune.Click

        ' Every SendChar call in this handler gets index 55; only the string differs, "00" for
        ' most parameters and "12" for rbNVQCDEV and both sub-audio QC choices.
        Dim Index As Integer

        'Enable scroll bar on call of function
        hsAlign.Visible = True
        'Disable groupbox control
        gbAlignSelect.Enabled = False

        ' Tune selects the parameter group, 1 through 6. Any other value, or a group with no radio
        ' button checked, sends nothing over USB but still runs the button changes at the end,
        ' leaving the form in tuning state with the slider shown.
        If Tune = 1 Then

            ' TuneEnabled keeps the command byte of the parameter being tuned in form state after
            ' this handler returns; OldValue keeps the text box value from before the slider or
            ' device is touched.
            TuneEnabled = &H16
            'make sure old val is current val of the textbox
            OldValue = rtbAlignFreq.Text

            ' Each USB branch follows the same order: &H2 through SendChar and a read, then &H77
            ' with &H5, then (in every group but this one) &H62 with a mode byte and a read, then
            ' PTT, then the command byte and a read.
            usboutBuf(0) = &H2
            Index = 55
            Call SendChar(Index, "00")

            Call DoUSBRead()

            'test to verify correct parameter configuration
            'Command bit byte protocal was not followed in Software Protoype

            usboutBuf(0) = &H77
            usboutBuf(1) = &H5
            Call DoUSBWrite()

            ' Enable_PTT comes after the &H77 setup write and before the command byte in every
            ' branch that talks to the device.
            Enable_PTT()

            usboutBuf(0) = &H16
            Call DoUSBWrite()

            Call DoUSBRead()

            ' Only the first reply byte is used; it is shown as two characters before the slider
            ' is moved.
            txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
            ' CInt throws on text that is not numeric, and a value outside hsAlign's Minimum to
            ' Maximum range makes the Value setter throw. Either one ends the handler with PTT
            ' already on and before the buttons at the end are switched.
            hsAlign.Value = CInt(rtbAlignFreq.Text)

        ElseIf Tune = 2 Then
            ' Balance adds the &H62 step with 0, which the frequency branch leaves out.
            TuneEnabled = &H18
            OldValue = rtbAlignBal.Text
            usboutBuf(0) = &H2
            Index = 55
            Call SendChar(Index, "00")

            Call DoUSBRead()

            usboutBuf(0) = &H77
            usboutBuf(1) = &H5
            Call DoUSBWrite()

            ' The byte after &H62 is 1 for all three voice deviation choices and 0 for balance,
            ' sub-audio, DTMF and power.
            usboutBuf(0) = &H62
            usboutBuf(1) = &H0
            Call DoUSBWrite()

            Call DoUSBRead()

            Enable_PTT()

            usboutBuf(0) = &H18
            Call DoUSBWrite()

            Call DoUSBRead()

            txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
            hsAlign.Value = CInt(rtbAlignBal.Text)

        ElseIf Tune = 3 Then

            ' The checked radio button picks the target, and the other two choices are disabled so
            ' the selection cannot change while tuning.
            If rbAdj_N_Voice_Dev.Checked = True Then

                rbNVQCDEV.Enabled = False
                rbAdj_W_Voice_Dev.Enabled = False

                TuneEnabled = &H13
                OldValue = rtbAdj_N_Voice_Dev.Text

                usboutBuf(0) = &H2
                Index = 55
                Call SendChar(Index, "00")

                Call DoUSBRead()

                usboutBuf(0) = &H77
                usboutBuf(1) = &H5
                Call DoUSBWrite()

                usboutBuf(0) = &H62
                usboutBuf(1) = &H1
                Call DoUSBWrite()

                Call DoUSBRead()

                Enable_PTT()

                usboutBuf(0) = &H13
                Call DoUSBWrite()

                Call DoUSBRead()

                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                hsAlign.Value = CInt(rtbAdj_N_Voice_Dev.Text)

            ElseIf rbNVQCDEV.Checked = True Then

                ' This branch matches the narrow voice branch except that SendChar gets "12" and
                ' the command is sent a second time with the text box value.
                rbAdj_N_Voice_Dev.Enabled = False
                rbAdj_W_Voice_Dev.Enabled = False

                TuneEnabled = &H13
                OldValue = rtbNVQCDEV.Text

                usboutBuf(0) = &H2
                Index = 55
                Call SendChar(Index, "12")

                Call DoUSBRead()

                usboutBuf(0) = &H77
                usboutBuf(1) = &H5
                Call DoUSBWrite()

                usboutBuf(0) = &H62
                usboutBuf(1) = &H1
                Call DoUSBWrite()

                Call DoUSBRead()

                Enable_PTT()

                usboutBuf(0) = &H13
                Call DoUSBWrite()

                Call DoUSBRead()

                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)

                usboutBuf(0) = &H13
                ' The text box value goes through CByte and formattedHex, and each of the two
                ' characters is parsed as one base-16 digit into its own byte. If 200 formats as
                ' "C8", byte 1 becomes 12 and byte 2 becomes 8. CByte throws for values above 255
                ' or below 0.
                usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(CByte(rtbNVQCDEV.Text), 2), 1, 1), 16))
                usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(CByte(rtbNVQCDEV.Text), 2), 2, 1), 16))
                Call DoUSBWrite()

                Call DoUSBRead()

                hsAlign.Value = CInt(rtbNVQCDEV.Text)

            ElseIf rbAdj_W_Voice_Dev.Checked Then

                rbAdj_N_Voice_Dev.Enabled = False
                rbNVQCDEV.Enabled = False
                TuneEnabled = &H13
                OldValue = rtbAdj_W_Voice_Dev.Text

                usboutBuf(0) = &H2
                Index = 55
                Call SendChar(Index, "00")

                Call DoUSBRead()

                usboutBuf(0) = &H77
                usboutBuf(1) = &H5
                Call DoUSBWrite()

                usboutBuf(0) = &H62
                usboutBuf(1) = &H1
                Call DoUSBWrite()

                Call DoUSBRead()

                Enable_PTT()

                usboutBuf(0) = &H13
                Call DoUSBWrite()

                Call DoUSBRead()

                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                ' The wide voice command is resent after the reply is shown, but this branch sets
                ' no value bytes for it.
                usboutBuf(0) = &H13
                Call DoUSBWrite()

                Call DoUSBRead()

                hsAlign.Value = CInt(rtbAdj_W_Voice_Dev.Text)

            End If

        ElseIf Tune = 4 Then

            ' Wide and narrow QC deviation share command &H14 and the "12" string. They differ
            ' only in which text box supplies OldValue, the value bytes and the slider position.
            If rbAlignWideQCDev.Checked Then

                rbAlignNarQCDev.Enabled = False

                TuneEnabled = &H14
                OldValue = rtbAlignSubAudWide.Text

                usboutBuf(0) = &H2
                Index = 55
                Call SendChar(Index, "12")

                Call DoUSBRead()

                usboutBuf(0) = &H77
                usboutBuf(1) = &H5
                Call DoUSBWrite()

                usboutBuf(0) = &H62
                usboutBuf(1) = &H0
                Call DoUSBWrite()

                Call DoUSBRead()

                Enable_PTT()

                usboutBuf(0) = &H14
                Call DoUSBWrite()

                Call DoUSBRead()

                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)

                usboutBuf(0) = &H14
                usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(CByte(rtbAlignSubAudWide.Text), 2), 1, 1), 16))
                usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(CByte(rtbAlignSubAudWide.Text), 2), 2, 1), 16))
                Call DoUSBWrite()

                Call DoUSBRead()

                hsAlign.Value = CInt(rtbAlignSubAudWide.Text)

            ElseIf rbAlignNarQCDev.Checked = True Then

                rbAlignWideQCDev.Enabled = False

                TuneEnabled = &H14
                OldValue = rtbAlignSubAudNar.Text

                usboutBuf(0) = &H2
                address = &H34
                usboutBuf(0) = &H2
                Index = 55
                Call SendChar(Index, "12")

                Call DoUSBRead()

                usboutBuf(0) = &H77
                usboutBuf(1) = &H5
                Call DoUSBWrite()

                usboutBuf(0) = &H62
                usboutBuf(1) = &H0
                Call DoUSBWrite()

                Call DoUSBRead()

                Enable_PTT()

                usboutBuf(0) = &H14
                Call DoUSBWrite()

                Call DoUSBRead()

                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)

                usboutBuf(0) = &H14
                usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(CByte(rtbAlignSubAudNar.Text), 2), 1, 1), 16))
                usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(CByte(rtbAlignSubAudNar.Text), 2), 2, 1), 16))
                Call DoUSBWrite()

                Call DoUSBRead()

                hsAlign.Value = CInt(rtbAlignSubAudNar.Text)
            End If

        ElseIf Tune = 5 Then

            ' The two level choices use the USB sequence. rbDtmfDel, rbDtmfOn and rbDtmfOff
            ' instead hide the slider and let the user type into their own text box.
            If rbAlign_W_DTMF.Checked Then

                rbDtmfDel.Enabled = False
                rbDtmfOn.Enabled = False
                rbDtmfOff.Enabled = False
                rbAlign_N_DTMF.Enabled = False

                ' TuneEnabled is &H82, but the command written after PTT is &H13, the same byte
                ' the voice choices use; &H82 is then sent with 1.
                TuneEnabled = &H82
                OldValue = rtbAlign_W_DTMF.Text

                usboutBuf(0) = &H2
                Index = 55
                Call SendChar(Index, "00")

                Call DoUSBRead()

                usboutBuf(0) = &H77
                usboutBuf(1) = &H5
                Call DoUSBWrite()

                usboutBuf(0) = &H62
                usboutBuf(1) = &H0
                Call DoUSBWrite()

                Call DoUSBRead()

                Enable_PTT()

                usboutBuf(0) = &H13
                Call DoUSBWrite()

                Call DoUSBRead()

                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)

                usboutBuf(0) = &H82
                usboutBuf(1) = &H1
                Call DoUSBWrite()

                ' Here the slider is moved before the value bytes are sent, the reverse of the
                ' order in the QC branches.
                hsAlign.Value = CInt(rtbAlign_W_DTMF.Text)

                usboutBuf(0) = &H13
                usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(CByte(rtbAlign_W_DTMF.Text), 2), 1, 1), 16))
                usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(CByte(rtbAlign_W_DTMF.Text), 2), 2, 1), 16))
                Call DoUSBWrite()

                Call DoUSBRead()

            ElseIf rbAlign_N_DTMF.Checked Then

                ' This branch matches the wide DTMF branch without the final &H13 value write and
                ' its read.
                rbDtmfDel.Enabled = False
                rbDtmfOn.Enabled = False
                rbDtmfOff.Enabled = False
                rbAlign_W_DTMF.Enabled = False

                TuneEnabled = &H82
                OldValue = rtbAlign_N_DTMF.Text

                usboutBuf(0) = &H2
                Index = 55
                Call SendChar(Index, "00")

                Call DoUSBRead()

                usboutBuf(0) = &H77
                usboutBuf(1) = &H5
                Call DoUSBWrite()

                usboutBuf(0) = &H62
                usboutBuf(1) = &H0
                Call DoUSBWrite()

                Call DoUSBRead()

                Enable_PTT()

                usboutBuf(0) = &H13
                Call DoUSBWrite()

                Call DoUSBRead()

                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)

                usboutBuf(0) = &H82
                usboutBuf(1) = &H1
                Call DoUSBWrite()

                hsAlign.Value = CInt(rtbAlign_N_DTMF.Text)

            ElseIf rbDtmfDel.Checked = True Then

                ' This branch sends nothing over USB and leaves TuneEnabled unchanged. The text
                ' box is enabled, focused and fully selected so typing replaces its contents.
                rbAlign_N_DTMF.Enabled = False
                rbAlign_W_DTMF.Enabled = False
                rbDtmfOn.Enabled = False
                rbDtmfOff.Enabled = False
                hsAlign.Visible = False
                OldValue = rtbDtmfDel.Text
                rtbDtmfDel.Enabled = True
                rtbDtmfDel.Focus()
                rtbDtmfDel.SelectAll()

            ElseIf rbDtmfOn.Checked = True Then

                rbAlign_N_DTMF.Enabled = False
                rbAlign_W_DTMF.Enabled = False
                rbDtmfDel.Enabled = False
                rbDtmfOff.Enabled = False
                hsAlign.Visible = False
                OldValue = rtbDtmfOn.Text
                rtbDtmfOn.Enabled = True
                rtbDtmfOn.Focus()
                rtbDtmfOn.SelectAll()

            ElseIf rbDtmfOff.Checked = True Then

                rbAlign_N_DTMF.Enabled = False
                rbAlign_W_DTMF.Enabled = False
                rbDtmfDel.Enabled = False
                rbDtmfOn.Enabled = False
                hsAlign.Visible = False
                OldValue = rtbDtmfOff.Text
                rtbDtmfOff.Enabled = True
                rtbDtmfOff.Focus()
                rtbDtmfOff.SelectAll()

            End If
            'Load Transmit Parameters

        ElseIf Tune = 6 Then

            If rbAlignHiPwr.Checked Then

                ' rbAlignHiPwr is already checked in this branch, so enabling it changes nothing;
                ' only the low choice is locked. High and low power use separate commands, &H17
                ' and &H15.
                rbAlignHiPwr.Enabled = True
                rbAlignLowPwr.Enabled = False

                TuneEnabled = &H17
                OldValue = rtbAlignHiPwr.Text

                usboutBuf(0) = &H2
                Index = 55
                Call SendChar(Index, "00")

                Call DoUSBRead()

                usboutBuf(0) = &H77
                usboutBuf(1) = &H5
                Call DoUSBWrite()

                usboutBuf(0) = &H62
                usboutBuf(1) = &H0
                Call DoUSBWrite()

                Call DoUSBRead()

                Enable_PTT()

                usboutBuf(0) = &H17
                Call DoUSBWrite()

                Call DoUSBRead()

                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                hsAlign.Value = CInt(rtbAlignHiPwr.Text)

            ElseIf rbAlignLowPwr.Checked Then

                rbAlignHiPwr.Enabled = False

                TuneEnabled = &H15
                OldValue = rtbAlignLowPwr.Text

                usboutBuf(0) = &H2
                Index = 55
                Call SendChar(Index, "00")

                Call DoUSBRead()

                usboutBuf(0) = &H77
                usboutBuf(1) = &H5
                Call DoUSBWrite()

                usboutBuf(0) = &H62
                usboutBuf(1) = &H0
                Call DoUSBWrite()

                Call DoUSBRead()

                Enable_PTT()

                usboutBuf(0) = &H15
                Call DoUSBWrite()

                Call DoUSBRead()

                txtPotDmp.Text = formattedHex(usbinBuf(0), 2)
                hsAlign.Value = CInt(rtbAlignLowPwr.Text)

            End If
        End If

        'Disable commandbuttons so the user has to make a selection
        cmdTune.Enabled = False
        ' None of the radio buttons or gbAlignSelect disabled earlier are re-enabled in this
        ' handler, so the user continues through Save or Cancel.
        cmdSave.Enabled = True
        CmdCancel.Enabled = True
        hsAlign.Enabled = True
        cmdResetTune.Enabled = False

    End Sub

#End Region

#Region " Program Align Device "

    ''' <summary>
    ''' Writes fourteen alignment values to the device. For each one it sets usboutBuf(0) to
    ''' &amp;H2, calls SendChar with that value's index and a two-character string, then calls
    ''' DoUSBRead before the next value. Text box values go through CByte, so text that does not
    ''' convert to 0..255 throws and stops the sequence partway, with the earlier values already
    ''' written.
    ''' </summary>
    Private Sub Program_Align()

        'Due to MCU speed sending 1 character at a time is more reliable
        'than sending all characters at once

        usboutBuf(0) = &H2
        ' FWIndex changes for every value and each index is used once; the writes do not go in
        ' index order.
        Dim FWIndex As Integer = &HA0
        ' The frequency value is stored inverted: its difference from 255 is taken and made
        ' positive, so 200 is sent as 55, 0 as 255 and 255 as 0. Entries from 256 to 510 fold back
        ' into range (300 becomes 45), while a negative entry gives more than 255 and CByte
        ' throws.
        Dim FWstring As String = formattedHex(CByte(Math.Abs(CDbl(rtbAlignFreq.Text) - 255)), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HA6
        FWstring = formattedHex(CByte(rtbAlignBal.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HA2
        FWstring = formattedHex(CByte(rtbAdj_N_Voice_Dev.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HA3
        FWstring = formattedHex(CByte(rtbNVQCDEV.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HA5
        FWstring = formattedHex(CByte(rtbAlignSubAudNar.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HB2
        FWstring = formattedHex(CByte(rtbAlign_N_DTMF.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HE0
        ' These three entries come from RadioData.DTMFCodeTable rather than from rtbDtmfDel,
        ' rtbDtmfOn and rtbDtmfOff, so they send the table's fields, not the text boxes directly.
        FWstring = formattedHex(RadioData.DTMFCodeTable.DtmfDel, 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HE1
        FWstring = formattedHex(RadioData.DTMFCodeTable.DtmfOn, 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HE2
        FWstring = formattedHex(RadioData.DTMFCodeTable.DtmfOff, 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HAA
        FWstring = formattedHex(CByte(rtbAlignLowPwr.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HA7
        FWstring = formattedHex(CByte(rtbAlignHiPwr.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HA1
        FWstring = formattedHex(CByte(rtbAdj_W_Voice_Dev.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HA4
        FWstring = formattedHex(CByte(rtbAlignSubAudWide.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

        usboutBuf(0) = &H2
        FWIndex = &HB1
        ' The replies read after each value are not examined in this routine.
        FWstring = formattedHex(CByte(rtbAlign_W_DTMF.Text), 2)
        Call SendChar(FWIndex, FWstring)
        Call DoUSBRead()

    End Sub

#End Region

End Class
