''' <summary>
''' The grid's edit screens after Read Radio on the standard model: an input column (gbInput1)
''' and the power column (gbPower), the message allocation, and the play and record buttons.
''' </summary>
Public Class EditInputTests

    ''' <summary>
    ''' Starts and reads the radio, makes the first row's cell in the given column current, then
    ''' raises the grid's double-click as a user's would. Column 0 brings up gbInput1 and column 4
    ''' gbPower in the tests below.
    ''' </summary>
    Private Shared Sub ReadAndOpen(ByVal Column As Integer)
        Driver.StartAndRead()
        Driver.Main.DataGridView1.CurrentCell = Driver.Main.DataGridView1.Rows(0).Cells(Column)
        Driver.Raise(Driver.Main.DataGridView1, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ' Types Text into a box it has entered, then presses Enter; returns the messages shown.
    Private Shared Function TypeIn(ByVal Box As RichTextBox, ByVal Text As String) As List(Of String)
        ' Raising Enter before the text changes lets the box's own Enter handling run first. When
        ' a typed value is refused, the box goes back to the text it showed before.
        Driver.Raise(Box, "OnEnter", EventArgs.Empty)
        Box.Text = Text
        ' Enter is sent as KeyPress of character 13 inside Answer, so a message box raised by the
        ' check is answered and recorded rather than stalling the test. An empty list means the
        ' value was taken.
        Return Driver.Answer(Sub() Driver.Raise(Box, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
    End Function

    ''' <summary>
    ''' The grid holds one screen column per edit screen, and rows are fields. The tests compare row
    ''' 0 with the frequency box, row 1 with the tone list and row 5 with the DTMF box.
    ''' </summary>
    Private Shared Function Cell(ByVal Row As Integer, ByVal Column As Integer) As String
        Return CStr(Driver.Main.DataGridView1.Rows(Row).Cells(Column).Value)
    End Function

    <Fact>
    Public Sub InputColumnShowsItsValuesAndOkCommitsTheEdit()
        ReadAndOpen(0)
        Dim M As frmMain = Driver.Main
        Assert.True(M.gbInput1.Visible)
        Assert.Equal({Cell(0, 0), Cell(1, 0), Cell(5, 0)}, {M.rtbTxFreq1.Text, CStr(M.cmbTxScc1.SelectedItem), M.rtbDTMF_1op.Text})

        ' 151.6275 is on a valid step, so no message appears; the grid later shows it with six
        ' decimals.
        Assert.Empty(TypeIn(M.rtbTxFreq1, "151.6275"))
        M.cmbTxScc1.SelectedIndex = 60
        M.cmbRepeatMsgCL1.SelectedIndex = 4
        ' A contact closure latched closed restores on press and hold when it closes only.
        M.rbLatchClosed1.PerformClick()
        ' The check box has no PerformClick, so its OnClick is raised, which toggles it as a click
        ' does.
        Driver.Raise(M.chkPressNHoldRes, "OnClick", EventArgs.Empty)
        Assert.Empty(Driver.Answer(Sub() M.OK_Button.PerformClick()))

        Assert.False(M.gbInput1.Visible)
        Assert.Equal({"151.627500", CStr(M.cmbTxScc1.Items(60))}, {Cell(0, 0), Cell(1, 0)})
        Dim Radio As Structures.t_Radio = Structures.RadioData
        ' Channel 0's frequency sits in two bytes, high then low. They are joined as high * 256 +
        ' low and formatted with freqToStr, so the stored value can be compared with the typed
        ' one.
        Assert.Equal("151.627500", Utilities.freqToStr(Radio.ChanStruct(0, 0) * 256 + Radio.ChanStruct(0, 1)))
        Assert.Equal(4, CInt(Radio.MessageRepeatData.RepeatMsg(0, 6)))
        ' In both the latch table and the press-and-hold table, entry 8 ends up set and entry 9
        ' clear for input 0. Only bit 0 of the press-and-hold bytes is compared.
        Assert.Equal({1, 0, 1, 0}, {Radio.MessageRepeatData.Latch_Opt_FB(0, 8), Radio.MessageRepeatData.Latch_Opt_FB(0, 9),
                                    Radio.MessageRepeatData.PressNHoldRes(0, 8) And 1, Radio.MessageRepeatData.PressNHoldRes(0, 9) And 1})
    End Sub

    <Fact>
    Public Sub OffStepAndOutOfBandFrequenciesAndTooLargeHysteresisAreRefused()
        ReadAndOpen(0)
        Dim M As frmMain = Driver.Main
        Dim Box As RichTextBox = M.rtbTxFreq1
        ' An off-step value is quoted as typed. The out-of-range value is quoted with six
        ' decimals. After each refusal the box shows "151.625000" again.
        Assert.Equal({"Invalid Frequency: The frequency entered, 151.6263, is not a valid frequency."}, TypeIn(Box, "151.6263"))
        Assert.Equal("151.625000", Box.Text)
        Assert.Equal({"Invalid Frequency: The frequency entered, 180.000000, is outside the radio's range of 150.000000 to 174.000000 MHz."}, TypeIn(Box, "180"))
        Assert.Equal("151.625000", Box.Text)

        ' A hysteresis of 4 V across a 3 V span.
        Dim Before As Byte = Structures.RadioData.Hysteresis(0)
        ' Analog mode makes OK check the setpoints. The hysteresis of 4 is not less than 4 - 1 =
        ' 3, so the save is refused.
        M.rbAnalog1.Checked = True
        M.rtbHiAnaSetPt1.Text = "4" : M.rtbLoAnaSetPt1.Text = "1" : M.rtbHyst1.Text = "4"
        Assert.Equal({"Form System Error: Error saving form data...The hysteresis must be less than the difference" & vbCrLf & " between the High Analog Setpoint and Low Analog Setpoint levels."},
                     Driver.Answer(Sub() M.OK_Button.PerformClick()))
        ' The refused save leaves the stored hysteresis for input 0 as it was before OK.
        Assert.Equal(Before, Structures.RadioData.Hysteresis(0))
    End Sub

    <Fact>
    Public Sub PowerColumnShowsRadioDataAgainAfterCancel()
        ReadAndOpen(4)
        Dim M As frmMain = Driver.Main
        Assert.True(M.gbPower.Visible)
        Assert.Equal({Cell(0, 4), Cell(1, 4), Cell(5, 4)}, {M.rtbTxFreqPwr.Text, CStr(M.cmbTxSccPwr.SelectedItem), M.rtbDTMF_Power.Text})

        ' The boxes are changed directly. Cancel must then throw these edits away rather than keep
        ' them for the next opening.
        M.rtbTxFreqPwr.Text = "151.640000"
        M.cmbTxSccPwr.SelectedIndex = 5
        Driver.Answer(Sub() M.Cancel_Button.PerformClick())
        ' Reopening with the same current cell shows whether the screen is filled again from the
        ' radio data.
        Driver.Raise(M.DataGridView1, "OnDoubleClick", EventArgs.Empty)

        Assert.Equal({"151.625000", "151.625000"}, {Cell(0, 4), M.rtbTxFreqPwr.Text})
        Assert.Equal(Cell(1, 4), CStr(M.cmbTxSccPwr.SelectedItem))
        ' The low frequency byte of channel 4 still holds the value that was read, so Cancel wrote
        ' nothing.
        Assert.Equal(106, CInt(Structures.RadioData.ChanStruct(4, 1)))
    End Sub

    <Fact>
    Public Sub AllocationChangeClearsRecordedFlagsAndRefusesPlay()
        Driver.Start()
        ' Byte 79 is set before the read, so Read Radio takes every message as recorded.
        SimpleUSB.SimpleUSB.Eeprom(79) = &HFF     ' every input message recorded
        Dim M As frmMain = Driver.Main
        Driver.Answer(Sub() M.ReadRadioToolStripMenuItem.PerformClick(), "OK")
        Assert.Equal({"Yes", "Yes"}, {Cell(24, 0), Cell(25, 0)})

        M.cmbNumInp.SelectedIndex = 1
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so it is raised
        ' here. "OK" confirms the allocation change.
        Dim Seen = Driver.Answer(Sub() Driver.Raise(M.cmbNumInp, "OnSelectionChangeCommitted", EventArgs.Empty), "OK")
        Assert.StartsWith("Message Allocation Changed: Selecting this will change the message allocation.", Assert.Single(Seen))
        Assert.Equal(0, CInt(Structures.RadioData.UserPrefs.Msg_Recorded))
        ' With the recorded flags cleared, rows 24 and 25 show "No" and row 29 shows "6 Seconds".
        Assert.Equal({"No", "No", "6 Seconds"}, {Cell(24, 0), Cell(25, 0), Cell(29, 0)})

        M.DataGridView1.CurrentCell = M.DataGridView1.Rows(0).Cells(0)
        Driver.Raise(M.DataGridView1, "OnDoubleClick", EventArgs.Empty)
        ' After an allocation change, Play is refused until Program Radio has run.
        Assert.Equal({"Message Allocation Changed: Message allocation has changed. The radio must be programmed before any messages can be played."},
                     Driver.Answer(Sub() M.cmdPlayClosed1.PerformClick()))
    End Sub

    <Fact>
    Public Sub PlaySendsCommand97WithItsMessageNumber()
        ReadAndOpen(0)
        ' Clearing the buffer first keeps a packet left over from the read from passing the check.
        Array.Clear(SendReceive.usbinBuf, 0, 8)
        Assert.Empty(Driver.Answer(Sub() Driver.Main.cmdPlayClosed1.PerformClick()))
        ' The stand-in echoes the packet it got.
        Assert.Equal(New Byte() {97, 0, 1}, SendReceive.usbinBuf.Take(3).ToArray())
    End Sub

    <Fact>
    Public Sub RecordOpensRecMsgWhoseRecordSends96WithTheMessageNumber()
        ReadAndOpen(4)
        Dim Got As Byte() = Nothing
        Driver.Answer(Sub() Driver.Main.cmdRecLoBat.PerformClick(),
                      New Action(Of Form)(Sub(Dialog)
                                              ' The packet is captured between Record and Stop, so
                                              ' the check sees what Record sent and not whatever
                                              ' Stop sends.
                                              Driver.Press(Dialog, "Record")
                                              Got = SendReceive.usbinBuf.Take(3).ToArray()
                                              Driver.Press(Dialog, "Stop")
                                          End Sub))
        Assert.Equal(New Byte() {96, 0, 8}, Got)
    End Sub

End Class
