Imports System.IO

''' <summary>
''' The File jobs: save and open an .rdf, refuse a file that is not one, the Ctrl+C hex export,
''' print preview of a standard and an expanded model, and Quit.
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' One fixed temporary path is shared by every test in this class. Tests run one at a time, so
    ''' they never use the path together.
    ''' </summary>
    Private Shared ReadOnly Rdf As String = Path.Combine(Path.GetTempPath(), "ZalmeRo FileTests.rdf")

    <Fact>
    Public Sub SaveThenOpenInAFreshStartGivesTheSameRecordAndScreen()
        Driver.StartAndRead()
        Dim Screen As List(Of String) = ScreenValues()
        ' Deleting the file first means the Save As dialog shows no question about replacing an
        ' existing file.
        File.Delete(Rdf)
        Assert.Equal({"Save As: "}, Driver.Answer(Sub() Main.SaveFileToolStripMenuItem.PerformClick(), Rdf))
        Dim Saved As t_RadioFile = DestRadio
        ' Every saved record has the same fixed size, whatever the radio holds.
        Assert.Equal(1070L, New FileInfo(Rdf).Length)

        Driver.Start(Attached:=False)
        ' A start without a radio must show something different, so that a matching screen after
        ' Open proves Open filled it.
        Assert.NotEqual(Screen, ScreenValues())
        Assert.Equal({"Open: "}, Driver.Answer(Sub() Main.OpenFileToolStripMenuItem.PerformClick(), Rdf))
        Assert.Equal("RRCP5", SourceRadio2.FileID)
        Assert.Equal(CByte(32), SourceRadio2.RadioType)
        Assert.Equal("RENVERA-151", Saved.ModelName)
        ' The model name comes back padded to 20 characters, as the record's fixed-length field
        ' holds it.
        Assert.Equal(Saved.ModelName.PadRight(20), SourceRadio2.ModelName)
        Assert.Equal(32.41F, SourceRadio2.fwrev)
        Assert.Equal(1023S, SourceRadio2.BufLen)
        Assert.Equal(Saved.Buf, SourceRadio2.Buf)
        Assert.Equal(Screen, ScreenValues())
    End Sub

    <Fact>
    Public Sub OpenRefusesATextFileAndChangesNothing()
        Driver.StartAndRead()
        Dim Screen As List(Of String) = ScreenValues()
        ' The read image is copied now, so it can be compared after the refused opens.
        Dim Image As Byte() = inBuf.ToArray()
        Dim Text As String = Path.Combine(Path.GetTempPath(), "ZalmeRo FileTests.txt")
        File.WriteAllText(Text, "Not a radio data file")

        Assert.Equal({"Open: ", "Invalid Data File: This doesn't appear to be a valid Radio data file...Please try again."},
                     Driver.Answer(Sub() Main.OpenFileToolStripMenuItem.PerformClick(), Text, "OK"))
        Assert.Equal(Screen, ScreenValues())
        Assert.Equal(Image, inBuf)
        Assert.Equal("RENVERA-151", ModelName)

        ' A record of a model this program does not know changes nothing either.
        Dim Record As New t_RadioFile With {.FileID = "RRCP5", .RadioType = 32, .ModelName = "RENVERA-999", .fwrev = 32.13F,
                                            .BufLen = 1023, .Buf = Enumerable.Repeat(CByte(&H55), 1025).ToArray(), .Future = New Byte(12) {}}
        File.Delete(Rdf)
        FileOpen(1, Rdf, OpenMode.Binary)
        FilePut(1, Record, 1)
        FileClose(1)
        ' A model the program does not know is turned away with no message at all, and the screen,
        ' the image and the model stay as they were.
        Assert.Equal({"Open: "}, Driver.Answer(Sub() Main.OpenFileToolStripMenuItem.PerformClick(), Rdf))
        Assert.Equal(Screen, ScreenValues())
        Assert.Equal(Image, inBuf)
        Assert.Equal({"RENVERA-151", "32.41"}, {ModelName, CStr(fwrev)})
    End Sub

    <Fact>
    Public Sub CtrlCExportsAnRdfAs64LinesOfHex()
        Driver.Start(Attached:=False)
        Dim Record As New t_RadioFile With {.FileID = "RRCP5", .RadioType = 32, .ModelName = "RENVERA-151", .fwrev = 32.41F,
                                            .BufLen = 1023, .Buf = New Byte(1024) {}, .Future = New Byte(12) {}}
        For I As Integer = 0 To 1023
            ' Each byte is I * 7 masked to 8 bits, so neighbouring lines differ. For example,
            ' offset 16 starts with 112, shown as "70".
            Record.Buf(I) = CByte((I * 7) And &HFF)
        Next
        File.Delete(Rdf)
        FileOpen(1, Rdf, OpenMode.Binary)
        FilePut(1, Record, 1)
        FileClose(1)
        Dim Text As String = Path.Combine(Path.GetTempPath(), "ZalmeRo FileTests.txt")
        File.Delete(Text)

        ' The form's KeyDown, which KeyPreview raises for the key pressed anywhere on it.
        Assert.Equal({"Open: ", "Save As: "}, Driver.Answer(Sub() Driver.Raise(Main, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C)),
                                   Rdf, Text))
        Dim Expected As New List(Of String)
        ' Offsets 0 to 1008 in steps of 16 give 64 lines, covering bytes 0 to 1023. Each line is a
        ' three-digit hex offset, two spaces, then four groups of eight hex digits.
        For Line As Integer = 0 To 1008 Step 16
            Dim Hex As String = String.Concat(Record.Buf.Skip(Line).Take(16).Select(Function(B) B.ToString("X2")))
            Expected.Add(Line.ToString("X3") & "  " & Hex.Substring(0, 8) & " " & Hex.Substring(8, 8) & " " & Hex.Substring(16, 8) & " " & Hex.Substring(24, 8))
        Next
        Assert.Equal(Expected, File.ReadAllLines(Text))
    End Sub

    ' A standard RENVERA and a standard RQA model, each with its own writer.
    <Theory>
    <InlineData(&H1, "RENVERA-151")>
    <InlineData(&H11, "RQA-151")>
    Public Sub PrintPreviewOfAStandardModelHoldsTheScreenValues(ByVal ModelByte As Byte, ByVal Name As String)
        Driver.StartAndRead("32.41", ModelByte)
        Dim Lines As String() = Preview()
        ' The first line ends the model name with a space, so a longer name that starts the same
        ' way cannot match.
        Assert.StartsWith("RALREDOR RADIO MODEL:" & Name & " ", Lines(0))
        ' Each label is padded to the same width, so these lines are matched exactly with the
        ' screen's value appended.
        Assert.Contains("CUSTOMER ID:                        " & Main.rtbCustID.Text, Lines)
        Assert.Contains("MESSAGE DELAY ON TX:                " & Main.rtbMsgDlyTX.Text & " SEC", Lines)
        Assert.Contains("TX FREQUENCY MHZ:                   " & CStr(Main.DataGridView1.Rows(0).Cells(0).Value), Lines)
        Assert.Contains("DTMF OPEN:                          " & CStr(Main.DataGridView1.Rows(5).Cells(4).Value), Lines)
        Assert.Equal("END", Lines.Last())
    End Sub

    <Fact>
    Public Sub PrintPreviewOfAnExpandedModelHoldsTheScreenValues()
        Driver.StartAndRead("32.52", &H11)
        Dim Lines As String() = Preview()
        Assert.StartsWith("RALREDOR RADIO MODEL:RQA-151 ", Lines(0))
        Assert.Contains("FIRMWARE VERSION:                   32.52", Lines)
        ' The expanded layout adds the band after the frequency; this channel is narrow band.
        Assert.Contains("FREQUENCY MHZ:                      " & Main.rtbTxFreq1_2.Text & " NARROW BAND", Lines)
        Assert.Contains("QC/DQC:                             " & Main.cmbTxScc1_2.Text, Lines)
        Assert.Equal("END", Lines.Last())
    End Sub

    <Fact>
    Public Sub QuitOnTheAlignmentScreenSendsCommand0AndCloses()
        Driver.StartAndRead()
        Driver.Answer(Sub() Main.PTuneRadioToolStripMenuItem.PerformClick())
        Dim Form As frmMain = Main
        Assert.True(Form.gbAlign.Visible)
        ' While the alignment screen is open, the last packet sent to the radio is not command 0.
        Assert.NotEqual(CByte(0), usboutBuf(0))
        Driver.Answer(Sub() Form.QuitToolStripMenuItem.PerformClick())
        Assert.True(Form.IsDisposed)
        ' Quit sends command 0 to the radio and then disposes the form.
        Assert.Equal(CByte(0), usboutBuf(0))
    End Sub

    ''' <summary>What the main screen shows: model, customer ID, radio options and every grid cell.</summary>
    Private Function ScreenValues() As List(Of String)
        ' Check states are stored as text, so the whole screen can be compared as one list of
        ' strings.
        Dim Values As New List(Of String) From {Main.lblModel.Text, Main.rtbCustID.Text, Main.cmbNumInp.Text, Main.rtbMsgDlyTX.Text,
                                                Main.rbPS1s.Checked.ToString(), Main.chkLBFAFB.Checked.ToString(), Main.gbMain.Visible.ToString()}
        For Each Row As DataGridViewRow In Main.DataGridView1.Rows
            For Each Cell As DataGridViewCell In Row.Cells
                Values.Add(CStr(Cell.Value))
            Next
        Next
        Return Values
    End Function

    ''' <summary>
    ''' File > Print Preview, returning AppPath's print.txt. Nothing here opens a .txt file, and with
    ''' no PATH no viewer is looked for, so Process.Start fails once the file is written.
    ''' </summary>
    Private Function Preview() As String()
        Dim PrintFile As String = Path.Combine(AppPath, "print.txt")
        Dim SearchPath As String = Environment.GetEnvironmentVariable("PATH")
        ' Deleting print.txt first keeps a file from an earlier run from passing the test.
        File.Delete(PrintFile)
        Environment.SetEnvironmentVariable("PATH", "/nonexistent")
        Try
            ' The exception from Process.Start passes through Answer, whose Finally only stops its
            ' timer.
            Assert.Throws(Of ComponentModel.Win32Exception)(Sub() Driver.Answer(Sub() Main.mfilePrintPreview.PerformClick()))
        Finally
            ' PATH is restored even when the assertion fails, so later tests in the same process
            ' find their programs.
            Environment.SetEnvironmentVariable("PATH", SearchPath)
        End Try
        Return File.ReadAllLines(PrintFile)
    End Function

End Class
