''' <summary>
''' The Edit menu's Program ID and Selcall screens, the expanded (RQA) screen's escalate channel
''' and Help > About, driven as a user does after Read Radio.
''' </summary>
Public Class EditScreenTests

    ''' <summary>Focuses the box, selects its text and types the keys through its KeyPress handler.</summary>
    Private Sub Type(ByVal Box As TextBoxBase, ByVal Keys As String)
        ' Selecting all makes the first typed character replace the old text; later characters are
        ' added after it.
        Box.Focus()
        Box.SelectAll()
        For Each Key As Char In Keys
            Dim e As New KeyPressEventArgs(Key)
            Driver.Raise(Box, "OnKeyPress", e)
            ' A character the handler leaves unhandled and that is printable is inserted as a text
            ' box would insert it. Carriage return goes only to the handler, which treats it as
            ' Enter.
            If Not e.Handled AndAlso e.KeyChar >= " "c Then Box.SelectedText = e.KeyChar
        Next
    End Sub

    <Fact>
    Public Sub ProgramIdShowsTheRadioAndSendsTheNewFingerprint()
        Driver.StartAndRead()
        ' Cancel before the fingerprint box was ever entered keeps the fingerprint.
        Main.ProgramIDToolStripMenuItem.PerformClick()
        ' Cancel is pressed before the fingerprint box was ever entered, to show the fingerprint
        ' is kept in that case.
        Main.Cancel_Button.PerformClick()
        Main.ProgramIDToolStripMenuItem.PerformClick()
        Assert.Equal("Firmware Version:  32.41", Main.lblFWRev.Text)
        Assert.Equal("Maximum Frequency:  174.000000 MHz", Main.lblMaxFreq.Text)
        Assert.Equal("Minimum Frequency:  150.000000 MHz", Main.lblMinFreq.Text)
        Assert.Equal("Alignment Frequency:  155.000000 MHz", Main.lblAlignFreq.Text)
        Assert.Equal("Date of Manufacture:  2015 week 10", Main.lblEEDOM.Text)
        Assert.Equal("Case Serial Number:  00001", Main.lblSERIALN.Text)
        Assert.Equal("FCC ID:  AIERIT12-345", Main.lblFCCID.Text)
        Assert.Equal("Date Last Re-Programmed: " & CStr(#6/22/2016#), Main.lblDLFW.Text)
        Assert.Equal("PC1", Main.rtbFinger.Text)
        ' The keys are typed in lowercase, and the EEPROM ends up holding uppercase, so the text
        ' is upper-cased somewhere between the box and Program Radio.
        Type(Main.rtbFinger, "abc" & vbCr)
        Main.OK_Button.PerformClick()
        ' Program Radio writes the new fingerprint to bytes 92 to 94 of the radio's EEPROM.
        Driver.Answer(Sub() Main.ProgramRadioToolStripMenuItem.PerformClick())
        Assert.Equal("ABC", Text.Encoding.ASCII.GetString(SimpleUSB.SimpleUSB.Eeprom, 92, 3))
    End Sub

    <Fact>
    Public Sub SelcallResetsToDefaultsAndRefusesABadTone()
        Driver.StartAndRead()
        Main.SelcallMenuItem.PerformClick()
        Main.cmdReset.PerformClick()
        Assert.Equal({"1981", "300", "100"}, {Main.rtbIDCode0.Text, Main.rtbIDDelay.Text, Main.rtbIDDuration.Text})
        Type(Main.rtbIDCode1, "1000" & vbCr)
        ' 300 is refused, and the first code keeps its reset value 1981. The second code's 1000
        ' was taken.
        Dim Seen = Driver.Answer(Sub() Type(Main.rtbIDCode0, "300" & vbCr))
        Assert.StartsWith("Selcall Frequency Out of Range: The frequency entered, 300,", Seen.Single())
        Assert.Equal("1981", Main.rtbIDCode0.Text)
        Type(Main.rtbIDDelay, "250" & vbCr)
        Main.OK_Button.PerformClick()
        With RadioData.IDCodeTable
            Assert.Equal({1981.0F, 1000.0F, 1197.0F, 2110.0F}, { .IDCODE(0), .IDCODE(1), .IDCODE(2), .IDCODE(14)})
            ' The typed delay of 250 is stored as 8 and the reset duration of 100 as 3, so the
            ' stored fields use other units than the boxes.
            Assert.Equal({8, 3}, {CInt(.IDDelay), CInt(.IDDuration)})
        End With
    End Sub

    <Fact>
    Public Sub ExpandedEscalateChannelIsProgrammedIntoTheRadio()
        ' Firmware 32.52 with model byte &H11 brings up the expanded screen, where the escalate
        ' fields live.
        Driver.StartAndRead("32.52", &H11)
        Main.cmbEscMsgOn.SelectedIndex = 1
        Main.chkEscalateEn.Checked = True
        Type(Main.rtbTxFreq1_3, "160" & vbCr)
        Assert.Equal("160.000000", Main.rtbTxFreq1_3.Text)
        Assert.Empty(Driver.Answer(Sub() Main.ProgramRadioToolStripMenuItem.PerformClick()))
        ' Channel 2 starts at byte 13: wideband + (160 - 136 MHz) / 2.5 kHz = &H8000 + &H2580.
        Dim Ee As Byte() = SimpleUSB.SimpleUSB.Eeprom
        ' The checks are made as one array, so a failure shows all four values at once.
        Assert.Equal({&HA5, &H80, &H1, &H4}, {Ee(13), Ee(14), Ee(6) >> 4, Ee(134) And &H4})
    End Sub

    <Fact>
    Public Sub CanadaEscalateFrequencyFreesItsOwnWidebandBox()
        Driver.StartAndRead("32.52", &H22)
        Main.cmbEscMsgOn.SelectedIndex = 1
        Main.chkEscalateEn.Checked = True
        Dim Main2 As Boolean = Main.chkWidebandINPUT_2.Enabled
        ' Entering the escalate frequency box enables its own wideband check box. The other
        ' input's check box keeps the state it had before.
        Main.rtbTxFreq1_3.Focus()
        Assert.True(Main.chkWidebandINPUT_3.Enabled)
        Assert.Equal(Main2, Main.chkWidebandINPUT_2.Enabled)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProductAndVersion()
        Driver.Start()
        Dim Shown As String = ""
        Dim Seen = Driver.Answer(Sub() Main.ViewAboutToolStripMenuItem.PerformClick(),
                                 New Action(Of Form)(Sub(About)
                                                         ' The About form is not a message box, so Answer
                                                         ' records an empty message. The labels are read
                                                         ' before OK closes the form.
                                                         Shown = CType(About, AboutBox1).LabelProductName.Text & " " & CType(About, AboutBox1).LabelVersion.Text
                                                         Driver.Press(About, "OK")
                                                     End Sub))
        Assert.Equal({"About ZalmeRo: "}, Seen)
        Assert.Equal("RENVERA-PCPS Version 1.0.0.0", Shown)
    End Sub

End Class
