' Runs the main form's terminal and alignment tools for a device on USB, and turns menus on or off
' around that work. Every exchange uses the shared usboutBuf and usbinBuf: a method puts a command
' byte in usboutBuf(0) and parameters after it, calls DoUSBWrite, then DoUSBRead leaves the reply
' in usbinBuf, which must be read before the next exchange overwrites it. The radio-button click
' handlers reset the shared EEString and address and pick a mode. The terminal key handler then
' reads which button is checked to decide what each keystroke sends. Hex values such as addresses
' go out one hex digit per buffer byte.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Sub DisableMenus()
        OpenFileToolStripMenuItem.Enabled = False      'disable all the main menus
        SaveFileToolStripMenuItem.Enabled = False
        PrintToolStripMenuItem.Enabled = False
        mfilePrintPreview.Enabled = False

        ReadRadioToolStripMenuItem.Enabled = False
        DebugToolStripMenuItem.Enabled = False
        ProgramRadioToolStripMenuItem.Enabled = False
        TerminalModeToolStripMenuItem.Enabled = False
        UpgradeFirmwareToolStripMenuItem.Enabled = False
        RadioPersonalityToolStripMenuItem.Enabled = False
        ProgramIDToolStripMenuItem.Enabled = False
        SelcallMenuItem.Enabled = False
        PTuneRadioToolStripMenuItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Order matters here: every menu is switched on first, and the two checks below then switch
    ''' some off again. Moving them above the enabling lines would let these menus stay on while
    ''' disconnected or before a radio read.
    ''' </summary>
    Sub EnableMenus()
        OpenFileToolStripMenuItem.Enabled = True      'enable all the main menus
        SaveFileToolStripMenuItem.Enabled = True
        PrintToolStripMenuItem.Enabled = True
        mfilePrintPreview.Enabled = True

        ReadRadioToolStripMenuItem.Enabled = True
        DebugToolStripMenuItem.Enabled = True
        ' Program Radio is enabled only after a successful read, and the disconnected check below
        ' can still turn it off.
        If RadioRead = True Then
            ProgramRadioToolStripMenuItem.Enabled = True
        End If
        TerminalModeToolStripMenuItem.Enabled = True
        UpgradeFirmwareToolStripMenuItem.Enabled = True
        RadioPersonalityToolStripMenuItem.Enabled = True
        ProgramIDToolStripMenuItem.Enabled = True
        SelcallMenuItem.Enabled = True
        PTuneRadioToolStripMenuItem.Enabled = True

        ' The comparison is exact, so the status label must read exactly "DisConnected" for
        ' programming and firmware upgrade to be blocked.
        If Label1.Text = "DisConnected" Then
            ProgramRadioToolStripMenuItem.Enabled = False
            UpgradeFirmwareToolStripMenuItem.Enabled = False
        End If

        If RadioRead = False Then
            SaveFileToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False
            mfilePrintPreview.Enabled = False
            ProgramIDToolStripMenuItem.Enabled = False
            SelcallMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends command byte 0 alone and reads no reply; bytes 1 onward go out as the last command
    ''' left them.
    ''' </summary>
    Private Sub rb00_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rb00.Click
        usboutBuf(0) = &H0
        DoUSBWrite()
    End Sub

    ''' <summary>
    ''' Only sets up the mode. Nothing is sent until the terminal key handler has four address
    ''' digits and then the data bytes.
    ''' </summary>
    Private Sub rbWriteEE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbWriteEE.Click
        address = &HFFFFFFFF
        EEString = ""           'make write to memory's default = "nothing entered"
        rtbTerminal.Focus()
        rtbTerminal.Select(rtbTerminal.Text.Length, 0)
        ' Sets the command byte ahead of time, and the key handler sets 2 again just before
        ' SendChar.
        usboutBuf(0) = 2
    End Sub

    ''' <summary>
    ''' Sets up read mode the same way, and the key handler sends command 3 once four address digits
    ''' are typed.
    ''' </summary>
    Private Sub rbReadEE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbReadEE.Click
        address = &HFFFFFFFF
        EEString = ""           'make write to memory's default = "nothing entered"
        rtbTerminal.Focus()
        rtbTerminal.Select(rtbTerminal.Text.Length, 0)
        usboutBuf(0) = 3
    End Sub

    Private Sub rbFirmVer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbFirmVer.Click
        If rbFirmVer.Checked = True Then      'read firmware version
            Read_FWVer()        'sets fwrev
            ' Shows the two reply bytes Read_FWVer just received, formatted as hex and joined by a
            ' dot.
            rtbFirmVer.Text = formattedHex(usbinBuf(0), 2) & "." & formattedHex(usbinBuf(1), 2) & vbCr
        End If
    End Sub

    Sub Read_FWVer()        'retrieves the firmware version of the RENVERA and sets fwrev
        Dim Hexstr As String
        usboutBuf(0) = 6     'get firmware rev
        DoUSBWrite()
        DoUSBRead()
        ' Hex$ gives no leading zero, so the minor byte's digit count picks the divisor. For
        ' example, reply bytes 1 and 5 give Hexstr "5" and 1 + 5/10 = 1.5, while 1 and &H23 give
        ' "23" and 1 + 23/100 = 1.23. The hex digits are parsed as decimal.
        Hexstr = Hex$(usbinBuf(1))
        If Len(Hexstr) = 1 Then
            fwrev = Single.Parse(formattedHex(usbinBuf(0), 2)) + (Single.Parse(Hexstr) / 10)
        Else
            fwrev = Single.Parse(formattedHex(usbinBuf(0), 2)) + (Single.Parse(Hexstr) / 100)
        End If
    End Sub

    Private Sub rbModel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbModel.Click
        If rbModel.Checked = True Then      'read model number
            Read_Model()
            ' Shows the same reply byte that Read_Model stored in Model.
            rtbModel.Text = formattedHex(usbinBuf(0), 2)
        End If
    End Sub

    Sub Read_Model()        'retrieves the model number of the RENVERA
        usboutBuf(0) = 7     'get model
        DoUSBWrite()
        DoUSBRead()
        Model = usbinBuf(0)
    End Sub

    ''' <summary>
    ''' Reads the EEPROM 8 bytes at a time and builds the whole listing in EEString before adding it
    ''' to the terminal once at the end.
    ''' </summary>
    Private Sub rbDumpEE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbDumpEE.Click
        Dim SendStr As String
        Dim I As Integer, J As Integer

        If rbDumpEE.Checked = True Then    'Dump EEPROM
            usboutBuf(0) = 71
            address = 0
            EEString = ""
            For J = 1 To 128   '1024 byte EEPROM = 128 sets of 8 bytes
                ' The address goes out as four hex digits, one per byte in usboutBuf(1) to (4).
                ' For example, address &H01A8 becomes "01A8" and then bytes 0, 1, 10, 8.
                SendStr = formattedHexInt(address, 4)           'read 8 bytes and send data to terminal
                For I = 1 To 4
                    usboutBuf(I) = CByte(Convert.ToInt32(Mid(SendStr, I, 1), 16))
                Next
                DoUSBWrite()
                DoUSBRead()
                ' A new line starts every 32 bytes, which is every fourth read, and opens with the
                ' address. Each 8-byte read is printed as two groups of four bytes.
                If (address Mod 32 = 0) Then
                    EEString &= vbCr & formattedHexInt(address, 4) & Space(2)
                Else
                    EEString &= Space(1)
                End If
                EEString = EEString & formattedHex(usbinBuf(0), 2) & formattedHex(usbinBuf(1), 2) & formattedHex(usbinBuf(2), 2) & formattedHex(usbinBuf(3), 2) & Space(1) & formattedHex(usbinBuf(4), 2) & formattedHex(usbinBuf(5), 2) & formattedHex(usbinBuf(6), 2) & formattedHex(usbinBuf(7), 2)
                address = address + 8
            Next
            rtbTerminal.Text &= vbCr & EEString
        End If
        ' Runs even when the button is being unchecked, so the terminal always gets blank lines
        ' and keeps focus with the caret at the end.
        rtbTerminal.Text &= vbCr & vbCr
        rtbTerminal.Focus()
        rtbTerminal.Select(rtbTerminal.Text.Length, 0)
    End Sub

    ''' <summary>
    ''' Every keystroke first updates EEString. The checked radio button then decides whether the
    ''' collected digits are sent. Only hex digits are collected, with a to f stored uppercase, and
    ''' Escape or Return clear the entry.
    ''' </summary>
    Private Sub rtbTerminal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTerminal.KeyPress
        'determine which terminal function is to be used
        If e.KeyChar >= "a"c And e.KeyChar <= "f"c Then
            e.KeyChar = UCase(e.KeyChar)        'makes hex chars uppercase
            EEString &= e.KeyChar
        ElseIf e.KeyChar = " "c Then        'in case space bar is pressed
            ' Replacing the key with Chr(0) keeps the space from being typed into the terminal.
            e.KeyChar = Chr(0)
        ElseIf e.KeyChar = Chr(Keys.Escape) Then     'reset entry
            EEString = ""
        ElseIf (e.KeyChar >= "A"c And e.KeyChar <= "F"c) Or (e.KeyChar >= "0"c And e.KeyChar <= "9"c) Then
            EEString &= e.KeyChar
        ElseIf e.KeyChar = vbCr Then        'return key
            ' Return drops any address already entered, so the next four digits start a new one.
            address = &HFFFFFFFF
            rtbTerminal.AppendText(vbCrLf)
            e.KeyChar = Chr(0)
            EEString = ""
        End If

        Dim I As Integer

        'read bit entry method
        If rbReadEE.Checked = True Then
            ' Exactly four digits form a read address. The command goes out on the fourth digit,
            ' and the two reply bytes are printed after it.
            If Len(EEString) = 4 Then
                For I = 1 To 4
                    usboutBuf(I) = CByte(Convert.ToInt32(Mid(EEString, I, 1), 16))
                Next
                usboutBuf(0) = 3
                DoUSBWrite()
                DoUSBRead()
                rtbTerminal.Text = rtbTerminal.Text & e.KeyChar & "   " & formattedHex(usbinBuf(0), 2) & formattedHex(usbinBuf(1), 2) & vbCr
                rtbTerminal.Select(rtbTerminal.Text.Length, 0)
                address = &HFFFFFFFF
                EEString = ""
                e.KeyChar = Chr(0)
            End If

            'write bit entry method
        ElseIf rbWriteEE.Checked = True Then
            ' The first four digits set address. The digits keep building in EEString, and once it
            ' holds six or more digits in an even count, SendChar is called with the whole string.
            ' address then moves up by one.
            If Len(EEString) = 4 Then
                address = Convert.ToInt32(Mid(EEString, 1, 4), 16)
            ElseIf Len(EEString) >= 6 And Len(EEString) Mod 2 = 0 Then       'we can send more than one byte at a time
                usboutBuf(0) = 2
                SendChar(address, EEString)
                DoUSBRead()
                address = address + 1
            End If

            'Digipot Channel select
        ElseIf rbSetChan.Checked = True Then
            ' Only a hex digit is a channel number; any other key sends nothing.
            If e.KeyChar Like "[0-9A-F]" Then
                ' The single hex digit typed becomes the channel number in usboutBuf(1). The
                ' button is then cleared, so only one channel digit is taken.
                usboutBuf(1) = CByte(Convert.ToInt32(CStr(e.KeyChar), 16))    'convert hexstring to binary; digipot channel number
                DoUSBWrite()
                rbSetChan.Checked = False
            End If

            'Digipot Channel change method
        ElseIf rbReadPot.Checked = True Then
            ' The exchange runs on the second digit. Only "13" to "18" change usboutBuf(1); any
            ' other pair is sent with the byte as it was.
            If Len(EEString) = 2 Then       'changing the Channel
                If Strings.Right(EEString, 2) = "13" Then       'Read Channel 1 Setting
                    usboutBuf(1) = &H13
                ElseIf Strings.Right(EEString, 2) = "14" Then
                    usboutBuf(1) = &H14
                ElseIf Strings.Right(EEString, 2) = "15" Then
                    usboutBuf(1) = &H15
                ElseIf Strings.Right(EEString, 2) = "16" Then
                    usboutBuf(1) = &H16
                ElseIf Strings.Right(EEString, 2) = "17" Then
                    usboutBuf(1) = &H17
                ElseIf Strings.Right(EEString, 2) = "18" Then
                    usboutBuf(1) = &H18
                End If
                DoUSBWrite()
                DoUSBRead()
                rtbTerminal.Text = rtbTerminal.Text & e.KeyChar & "   " & formattedHex(usbinBuf(0), 2) & vbCr
                rtbTerminal.Select(rtbTerminal.Text.Length, 0)
                address = &HFFFFFFFF
                EEString = ""
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' TuneEnabled picks the display box and the command byte. The scroll value is sent as two hex
    ''' digits in usboutBuf(1) and (2). For example, 171 (&amp;HAB) sends 10 and 11.
    ''' </summary>
    Private Sub hsAlign_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsAlign.Scroll

        If TuneEnabled = 22 Then            'rtbAlignFreq
            rtbAlignFreq.Text = e.NewValue
            usboutBuf(0) = 22
            ' This setting is sent inverted as |value - 255|. For example, 200 gives 55 (&H37),
            ' which sends 3 and 7.
            usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(Math.Abs(e.NewValue - &HFF), 2), 1, 1), 16))
            usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(Math.Abs(e.NewValue - &HFF), 2), 2, 1), 16))
        ElseIf TuneEnabled = 24 Then        'rtbAlignBal
            rtbAlignBal.Text = e.NewValue
            usboutBuf(0) = 24
            usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 1, 1), 16))
            usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 2, 1), 16))
        ElseIf TuneEnabled = 19 Then        'many of these :(
            If rbAdj_W_Voice_Dev.Checked = True Then        'rtbAdj_W_Voice_Dev
                rtbAdj_W_Voice_Dev.Text = e.NewValue
            ElseIf rbAdj_N_Voice_Dev.Checked = True Then
                rtbAdj_N_Voice_Dev.Text = e.NewValue
            ElseIf rbNVQCDEV.Checked = True Then
                rtbNVQCDEV.Text = e.NewValue
            Else
                ' If no sub-option button is checked, the scroll bar goes back to OldValue and
                ' nothing is sent.
                e.NewValue = OldValue
                Exit Sub
            End If
            usboutBuf(0) = 19
            usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 1, 1), 16))
            usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 2, 1), 16))
        ElseIf TuneEnabled = 20 Then
            If rbAlignWideQCDev.Checked = True Then     'rtbAlignSubAudWide
                rtbAlignSubAudWide.Text = e.NewValue
            ElseIf rbAlignNarQCDev.Checked = True Then  'rtbAlignSubAudNar
                rtbAlignSubAudNar.Text = e.NewValue
            Else
                e.NewValue = OldValue
                Exit Sub
            End If
            usboutBuf(0) = 20
            usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 1, 1), 16))
            usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 2, 1), 16))
        ElseIf TuneEnabled = 21 Then
            rtbAlignLowPwr.Text = e.NewValue
            usboutBuf(0) = 21
            usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 1, 1), 16))
            usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 2, 1), 16))
        ElseIf TuneEnabled = 23 Then
            rtbAlignHiPwr.Text = e.NewValue
            usboutBuf(0) = 23
            usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 1, 1), 16))
            usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 2, 1), 16))
        ElseIf TuneEnabled = 130 Then
            If rbAlign_W_DTMF.Checked = True Then
                rtbAlign_W_DTMF.Text = e.NewValue
            ElseIf rbAlign_N_DTMF.Checked = True Then
                rtbAlign_N_DTMF.Text = e.NewValue
            Else
                e.NewValue = OldValue
                Exit Sub
            End If
            ' Both DTMF options are sent with command 19, the same byte used for the voice
            ' deviation settings.
            usboutBuf(0) = 19
            usboutBuf(1) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 1, 1), 16))
            usboutBuf(2) = CByte(Convert.ToInt32(Mid(formattedHex(e.NewValue, 2), 2, 1), 16))
        End If
        DoUSBWrite()
        DoUSBRead()
        ' The first reply byte is shown as hex in txtPotDmp after each change.
        txtPotDmp.Text = formattedHex(usbinBuf(0), 2)

        ' Setting Text above resets the boxes' alignment, so all of them are centered again after
        ' every scroll.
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
    End Sub

    ''' <summary>
    ''' Sends command &amp;H91 with parameter 1. The reply is read only to finish the exchange.
    ''' </summary>
    Sub Enable_PTT()
        usboutBuf(0) = &H91
        usboutBuf(1) = 1
        DoUSBWrite()
        DoUSBRead()
    End Sub

    ''' <summary>
    ''' Sends &amp;H91 with parameter 0, then &amp;H62 with parameter 0, reading a reply after each
    ''' so the two exchanges stay paired.
    ''' </summary>
    Sub Disable_PTT()
        usboutBuf(0) = &H91
        usboutBuf(1) = 0
        DoUSBWrite()
        DoUSBRead()
        usboutBuf(0) = &H62
        usboutBuf(1) = 0
        DoUSBWrite()
        DoUSBRead()
    End Sub

End Class
