Imports System.IO

''' <summary>
''' Drives the terminal screen and the firmware upgrade through key and menu events, checking the
''' radio's EEPROM and flash images against what the screen shows.
''' </summary>
Public Class TerminalFirmwareTests

    ' The terminal's commands are enabled by a read, so the user reads the radio first.
    Private Sub EnterTerminal()
        Driver.StartAndRead()
        ' The same menu item leaves terminal mode again, as the end of the first test shows.
        Main.TerminalModeToolStripMenuItem.PerformClick()
    End Sub

    ' Keys reach the terminal's KeyPress handler as typed keys do.
    Private Sub Type(ByVal Keys As String)
        ' Each character is its own key press, in order, so "0034" is four presses.
        For Each Key As Char In Keys
            Driver.Raise(Main.rtbTerminal, "OnKeyPress", New KeyPressEventArgs(Key))
        Next
    End Sub

    ''' <summary>
    ''' Writes a small S-record file to the temp folder: the given RADIOTYPE header line first, then
    ''' a header record, two S1 data records and an end record.
    ''' </summary>
    Private Function S19(ByVal Header As String) As String
        ' Substring(10) drops "RADIOTYPE=", so "RADIOTYPE=RQA151_451" gives "j9_RQA151_451.s19"
        ' and the two families get separate files.
        Dim Path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "j9_" & Header.Substring(10) & ".s19")
        File.WriteAllText(Path, Header & vbCrLf & "S0030000FC" & vbCrLf &
                          "S1138000000102030405060708090A0B0C0D0E0FF4" & vbCrLf &
                          "S107EBFCAA5501020F" & vbCrLf & "S9030000FC" & vbCrLf)
        Return Path
    End Function

    <Fact>
    Public Sub TerminalReadsWritesAndIdentifiesTheRadio()
        EnterTerminal()
        Assert.True(Main.gbterminal.Visible)
        ' Or joins the three flags, so the assertion holds only if all three menus are disabled.
        Assert.False(Main.ReadRadioToolStripMenuItem.Enabled Or Main.UpgradeFirmwareToolStripMenuItem.Enabled Or Main.EditToolStripMenuItem.Enabled)

        Main.rbReadEE.PerformClick()
        Type("0034")
        Assert.Contains("4   1DB0", Main.rtbTerminal.Text)

        Main.rbWriteEE.PerformClick()
        ' Four hex digits give the address &H3F0, and the next two byte pairs land at &H3F0 and
        ' &H3F1.
        Type("03F0AABB")
        Assert.Equal({&HAA, &HBB}, SimpleUSB.SimpleUSB.Eeprom.Skip(&H3F0).Take(2).Select(Function(b) CInt(b)))

        Main.rbFirmVer.PerformClick()
        Main.rbModel.PerformClick()
        Assert.Equal("32.41", Main.rtbFirmVer.Text.Trim())
        Assert.Equal("01", Main.rtbModel.Text)
        ' A one-digit minor byte is shown as sent, and the version stays as Read_FWVer reads it.
        SimpleUSB.SimpleUSB.Firmware = "32.4"
        Main.rbFirmVer.PerformClick()
        Assert.Equal("32.04", Main.rtbFirmVer.Text.Trim())
        Assert.Equal(32.4F, fwrev)

        ' Channel select takes the next hex key as the channel; other keys send nothing.
        Main.rbSetChan.PerformClick()
        Type(" x")
        Assert.True(Main.rbSetChan.Checked)
        Type("5")
        Assert.False(Main.rbSetChan.Checked)
        ' The channel command byte &H77 goes out first, followed by the channel number itself.
        Assert.Equal({&H77, 5}, usboutBuf.Take(2).Select(Function(b) CInt(b)))

        Main.TerminalModeToolStripMenuItem.PerformClick()
        Assert.False(Main.gbterminal.Visible)
        Assert.True(Main.gbMain.Visible And Main.ReadRadioToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub DumpShowsTheEepromIn32LinesOf32Bytes()
        EnterTerminal()
        Main.rbDumpEE.PerformClick()
        ' Splitting on both CR and LF and dropping empty entries gives one entry per dump line,
        ' whichever line ending is used.
        Dim Lines As String() = Main.rtbTerminal.Text.Split({vbCr(0), vbLf(0)}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(32, Lines.Length)
        Dim Ee As Byte() = SimpleUSB.SimpleUSB.Eeprom
        For Line As Integer = 0 To 31
            Dim Expected As String = (Line * 32).ToString("X4") & " "
            For I As Integer = 0 To 31
                If I Mod 4 = 0 Then Expected &= " "
                Expected &= Ee(Line * 32 + I).ToString("X2")
            Next
            Assert.Equal(Expected, Lines(Line))
        Next
    End Sub

    <Fact>
    Public Sub UpgradeFlashesTheS1RecordsThroughAll54Pages()
        Driver.Start()
        Dim Old As Byte() = SimpleUSB.SimpleUSB.FlashImage
        ' A new array of 32768 zero bytes, so any byte that is not zero after the upgrade was
        ' written by it.
        SimpleUSB.SimpleUSB.FlashImage = New Byte(&H7FFF) {}
        Try
            Dim Seen As List(Of String) = Driver.Answer(Sub()
                                                            Main.UpgradeFirmwareToolStripMenuItem.PerformClick()
                                                            ' Waits, with a limit of 120, until all 54 pages are
                                                            ' counted and the boot process has ended.
                                                            Driver.Pump(Function() Main.ProgressBar1.Value = 54 And Not BootInProcess, 120)
                                                        End Sub, S19("RADIOTYPE=RENVERA151_451"), "OK")
            Assert.StartsWith("Upgrading Firmware: Finished Programming Firmware.", Seen.Last())
            Dim Flash As Byte() = SimpleUSB.SimpleUSB.FlashImage
            Assert.Equal(Enumerable.Range(0, 16).Select(Function(b) CByte(b)), Flash.Take(16))
            ' The flash array starts at address &H8000, so the record at &HEBFC lands at offset
            ' &HEBFC - &H8000.
            Assert.Equal({&HAA, &H55, &H1, &H2}, Flash.Skip(&HEBFC - &H8000).Take(4).Select(Function(b) CInt(b)))
            ' Byte 16 is past the first record's data, yet it reads FF, so page programming wrote
            ' it.
            Assert.Equal(&HFF, Flash(16))
            Assert.False(SimpleUSB.SimpleUSB.BootLoader)

            ' A radio that comes up in its boot loader later gets a file asked for again; one of
            ' the other family is refused, and the menus come back for the next try.
            SimpleUSB.SimpleUSB.BootLoader = True
            Dim Connected As Boolean
            ' The handler flags the connect event, so Pump can wait for it.
            AddHandler Main.USB1.onDeviceConnect, Sub() Connected = True
            Seen = Driver.Answer(Sub()
                                     Main.USB1.OpenConnection()
                                     Driver.Pump(Function() Connected)
                                 End Sub, S19("RADIOTYPE=RQA151_451"), "OK")
            Assert.Equal({"Open: ", "Cannot Upgrade Firmware!: Cannot Upgrade Firmware!,wrong radio type or older hardware version"}, Seen)
            Assert.False(BootInProcess)
            Assert.True(Main.ReadRadioToolStripMenuItem.Enabled)
        Finally
            ' Restores the flash image so later tests see the one they expect.
            SimpleUSB.SimpleUSB.FlashImage = Old
        End Try
    End Sub

    <Fact>
    Public Sub ShortcutRefusesFirmwareOfTheOtherFamily()
        Driver.Start()
        Dim Seen As List(Of String) = Driver.Answer(Sub() Driver.Raise(Main, "OnKeyDown", New KeyEventArgs(Keys.F12 Or Keys.Shift Or Keys.Alt)),
                                                    S19("RADIOTYPE=RQA151_451"), "OK")
        ' Skip(1) drops the first prompt, the one the file name answers, and leaves only the
        ' refusal.
        Assert.Equal({"Cannot Upgrade Firmware!: Cannot Upgrade Firmware!,wrong radio type or older hardware version"}, Seen.Skip(1))
        Assert.False(SimpleUSB.SimpleUSB.BootLoader)
    End Sub

End Class
