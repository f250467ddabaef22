''' <summary>
''' Radio > Read Radio and Radio > Program Radio, driven through the menus against the stand-in
''' radio, and the EEPROM decoders and encoders of Comm that these jobs run through.
''' </summary>
Public Class ReadProgramTests

    Private ReadOnly Property Eeprom As Byte()
        Get
            Return SimpleUSB.SimpleUSB.Eeprom
        End Get
    End Property

    ' Bytes 95-96 as Program Radio writes them: days since 31 Dec 2010, high byte first.
    Private Shared Sub PutToday(ByVal Image As Byte())
        Dim Days As Integer = (Date.Today - #12/31/2010#).Days
        Image(95) = CByte(Days \ 256) : Image(96) = CByte(Days Mod 256)
    End Sub

    <Fact>
    Public Sub ReadStandardShowsTheGridFromTheRadio()
        Driver.Start()
        Dim Seen = Driver.Answer(Sub() Main.ReadRadioToolStripMenuItem.PerformClick())
        Assert.Equal({"Message Configuration: Before any messages can be recorded, the ""Message Configuration"" must be selected and programmed."}, Seen)
        Assert.True(Main.gbMain.Visible)
        Assert.False(Main.gbMain_2.Visible)
        Assert.Equal("Model:  RENVERA-151", Main.lblModel.Text)
        Assert.Equal("ZALMERO TEST SITE", Main.rtbCustID.Text)
        Assert.True(Main.chkLBFAFB.Checked)
        Dim Grid = Main.DataGridView1
        ' Frequencies, squelch codes, DTMF and time between messages of inputs 1-4 and the power column.
        Assert.Equal({"151.625000", "154.570000", "158.940000", "151.820000", "151.625000"}, Enumerable.Range(0, 5).Select(Function(c) CStr(Grid.Rows(0).Cells(c).Value)))
        Assert.Equal("DQC 23", Grid.Rows(1).Cells(2).Value)
        Assert.Equal({"No Message", "No Message", "15 Seconds", "45 Seconds", "45 Seconds"}, Enumerable.Range(0, 5).Select(Function(c) CStr(Grid.Rows(22).Cells(c).Value)))
        Assert.Equal("1234", Grid.Rows(5).Cells(0).Value)
        Assert.Equal("911", Grid.Rows(5).Cells(4).Value)
        Assert.True(Main.ProgramRadioToolStripMenuItem.Enabled)
    End Sub

    ' The expanded screen, and a read followed at once by Program Radio writes back what it read.
    <Fact>
    Public Sub ReadExpandedShowsTheEscalateChannelAndProgramsItBack()
        Driver.Start("32.52", &H11)
        Dim Before = CType(Eeprom.Clone(), Byte())
        Assert.Empty(Driver.Answer(Sub() Main.ReadRadioToolStripMenuItem.PerformClick()))
        Assert.True(Main.gbMain_2.Visible)
        Assert.False(Main.gbMain.Visible)
        Assert.Equal("151.625000", Main.rtbTxFreq1_2.Text)
        Assert.Equal("1235", Main.rtbDTMF_1cl_2.Text)
        Assert.Equal("154.570000", Main.rtbTxFreq1_3.Text)
        Assert.True(Main.chkWidebandINPUT_3.Checked)
        Assert.Equal("12345", Main.rtbSelcall_ESC.Text)

        Assert.Empty(Driver.Answer(Sub() Main.ProgramRadioToolStripMenuItem.PerformClick()))
        PutToday(Before)
        Assert.Equal(Before, Eeprom)
        ' The screen is loaded again from the programmed settings, and programs the same bytes.
        Assert.True(Main.chkPTTProgEn.Checked)
        Main.ProgramIDToolStripMenuItem.PerformClick()
        Main.Cancel_Button.PerformClick()
        Assert.True(Main.chkPTTProgEn.Checked)
        Assert.Empty(Driver.Answer(Sub() Main.ProgramRadioToolStripMenuItem.PerformClick()))
        Assert.Equal(Before, Eeprom)
    End Sub

    ' Input 1's frequency through the grid editor and a new customer ID reach the radio; every
    ' other byte is written back as read (byte 78 with four inputs, single messages for 1 and 4).
    <Fact>
    Public Sub ProgramWritesTheEditedSettings()
        Driver.Start()
        Eeprom(78) = &HE4
        Dim Expected = CType(Eeprom.Clone(), Byte())
        Driver.Answer(Sub() Main.ReadRadioToolStripMenuItem.PerformClick())
        Main.DataGridView1.CurrentCell = Main.DataGridView1.Rows(0).Cells(0)
        Driver.Raise(Main.DataGridView1, "OnDoubleClick", EventArgs.Empty)
        Assert.True(Main.gbInput1.Visible)
        Main.rtbTxFreq1.Focus()
        Main.rtbTxFreq1.Text = "152.5"
        Driver.Raise(Main.rtbTxFreq1, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Main.OK_Button.PerformClick()
        Assert.Equal("152.500000", Main.DataGridView1.Rows(0).Cells(0).Value)
        Main.rtbCustID.Text = "NEW SITE"

        Assert.Empty(Driver.Answer(Sub() Main.ProgramRadioToolStripMenuItem.PerformClick()))
        Assert.Equal("Programming Radio", Main.lblProg.Text)
        ' 152.5 MHz is 6600 steps of 2.5 kHz above 136 MHz.
        Expected(0) = &H19 : Expected(1) = &HC8
        PutToday(Expected)
        Array.Clear(Expected, 97, 35)
        Text.Encoding.ASCII.GetBytes("NEW SITE").CopyTo(Expected, 97)
        Assert.Equal(Expected, Eeprom)
    End Sub

    ' The mistakes the code checks: data read from one model is not written to a radio of another,
    ' and Read Radio (enabled again when an edit of an opened file is cancelled) needs a radio.
    <Fact>
    Public Sub ProgramRefusesAnotherModelAndReadNeedsARadio()
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), "ReadProgramTests.rdf")
        IO.File.Delete(File)
        Driver.StartAndRead()
        Driver.Answer(Sub() Main.SaveFileToolStripMenuItem.PerformClick(), File)
        Dim Before = CType(Eeprom.Clone(), Byte())
        SimpleUSB.SimpleUSB.ModelByte = &H2
        Try
            Assert.Equal({"Radio Programming Error!: Warning! Incompatible models!"}, Driver.Answer(Sub() Main.ProgramRadioToolStripMenuItem.PerformClick()))
        Finally
            SimpleUSB.SimpleUSB.ModelByte = &H1
        End Try
        Assert.Equal(Before, Eeprom)

        Driver.Start(Attached:=False)
        Driver.Answer(Sub() Main.OpenFileToolStripMenuItem.PerformClick(), File)
        IO.File.Delete(File)
        Main.DataGridView1.CurrentCell = Main.DataGridView1.Rows(0).Cells(0)
        Driver.Raise(Main.DataGridView1, "OnDoubleClick", EventArgs.Empty)
        Main.Cancel_Button.PerformClick()
        Assert.Equal({"Radio Not Connected: Radio is not Connected."}, Driver.Answer(Sub() Main.ReadRadioToolStripMenuItem.PerformClick()))
    End Sub

    ' An image with every encoded field in use, four inputs among them, goes through each decoder
    ' and its encoder and comes back byte for byte, bar the last-programmed date.
    <Fact>
    Public Sub DecodersAndEncodersGiveTheImageBack()
        Driver.Start()
        Dim Image(1023) As Byte
        Dim i As Integer
        For i = 0 To 1023
            Image(i) = CByte((i * 37 + 11) Mod 256)
        Next
        For i = 0 To 3
            Image(i * 13 + 8) = Image(i * 13 + 8) And &H77   ' hold-off 0-7 and three flags
            Image(i * 13 + 9) = Image(i * 13 + 9) And &H77
        Next
        Image(5) = Image(5) And &HF0                          ' expanded records keep only the
        Image(18) = Image(18) And &HF0                        ' repeat phrase in byte 5
        Image(78) = &HE4                                      ' four inputs, single messages 1 and 4
        Text.Encoding.ASCII.GetBytes("AB1--ROUND TRIP CUSTOMER ID 0123456789XY").CopyTo(Image, 92)
        Image(134) = &HE7
        For i = 0 To 4
            Image(227 + i * 20) = 9 - i                       ' DTMF code lengths
            Image(237 + i * 20) = i + 2
            Image(329 + i * 16) = 7 - i                       ' Selcall code lengths
            Image(337 + i * 16) = i + 1
        Next
        For i = 0 To 14
            Image(410 + i * 2) = CByte(4 + i)                 ' tone counts 1024 and up
        Next
        Dim Expected = CType(Image.Clone(), Byte())
        PutToday(Expected)

        Image.CopyTo(inBuf, 0)
        Dim Radio As New Structures.t_Radio
        Radio.Initialize()
        Comm.InBuftoRadioData(Radio, inBuf)
        Comm.RadioDataToOutbuf(Radio, 32, "RENVERA-151", 32.41, 50)
        Assert.Equal(Expected, outBuf)

        Dim WasEscalatePlus As Boolean = EscalatePlus
        EscalatePlus = True
        Try
            Radio = New Structures.t_Radio
            Radio.Initialize()
            Comm.InBuftoExpRadioData(Radio, inBuf)
            Comm.ExpRadioDataToOutbuf(Radio, 32, "RQA-151", 32.52, 50)
        Finally
            EscalatePlus = WasEscalatePlus
        End Try
        Assert.Equal(Expected, outBuf)
    End Sub

End Class
