Imports SimpleUSB

''' <summary>
''' Radio > PTune Radio: the alignment screen, and tuning an item with Tune, the slider, Save,
''' Cancel and Reset Tuning, against the stand-in radio.
''' </summary>
Public Class AlignTests

    ' Starts the program, reads the radio and opens the alignment screen, as a user does.
    Private Function Tuning() As frmMain
        Driver.StartAndRead()
        Driver.Answer(Sub() Main.PTuneRadioToolStripMenuItem.PerformClick())
        Return Main
    End Function

    ' Moves the slider as a user's drag does: Scroll is raised first, then Value takes NewValue.
    Private Sub Slide(ByVal Bar As HScrollBar, ByVal NewValue As Integer)
        Dim e As New ScrollEventArgs(ScrollEventType.ThumbPosition, Bar.Value, NewValue)
        Driver.Raise(Bar, "OnScroll", e)
        Bar.Value = e.NewValue
    End Sub

    <Fact>
    Public Sub PTuneShowsTheRadiosAlignmentWithTheAlignmentChannelSetAndExitGoesBack()
        Driver.StartAndRead()
        ' Changed on the radio after the read: PTune reads it again and puts channel 5 back.
        SimpleUSB.SimpleUSB.Eeprom(&HA6) = 85
        SimpleUSB.SimpleUSB.Eeprom(&H35) = 7
        Driver.Answer(Sub() Main.PTuneRadioToolStripMenuItem.PerformClick())
        Assert.True(Main.gbAlign.Visible)
        Assert.False(Main.gbMain.Visible)
        Assert.Equal(&HB0, SimpleUSB.SimpleUSB.Eeprom(&H35))
        Assert.Equal("155.000000", Main.rtb_AlignFreq.Text)
        Assert.Equal({"127", "85", "80", "48", "96", "120", "500"},
                     {Main.rtbAlignFreq.Text, Main.rtbAlignBal.Text, Main.rtbAdj_N_Voice_Dev.Text, Main.rtbAlignSubAudWide.Text, Main.rtbAlignLowPwr.Text, Main.rtbAlign_W_DTMF.Text, Main.rtbDtmfDel.Text})
        Main.cmdExit.PerformClick()
        Assert.False(Main.gbAlign.Visible)
        Assert.True(Main.gbMain.Visible)
        Assert.False(Main.PTuneRadioToolStripMenuItem.Checked)
        Assert.True(Main.ReadRadioToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub TuneSlideSaveWritesTheFrequencyInvertedAndShowsTheRadiosReply()
        Dim m As frmMain = Tuning()
        Assert.Empty(Driver.Answer(Sub() m.cmdFrequency.PerformClick()))
        Assert.Empty(Driver.Answer(Sub() m.cmdTune.PerformClick()))
        Assert.Equal(127, m.hsAlign.Value)
        Assert.False(m.gbAlignSelect.Enabled)
        Slide(m.hsAlign, 100)
        Assert.Equal("100", m.rtbAlignFreq.Text)
        Assert.Equal("9B", m.txtPotDmp.Text)
        Assert.Equal(&H80, SimpleUSB.SimpleUSB.Eeprom(&HA0))
        Assert.Empty(Driver.Answer(Sub() m.cmdSave.PerformClick()))
        Assert.Equal(255 - 100, SimpleUSB.SimpleUSB.Eeprom(&HA0))
        Assert.True(m.cmdTune.Enabled)
        Assert.False(m.cmdSave.Enabled)
    End Sub

    <Fact>
    Public Sub CancelPutsTheOldValueBackAndWritesNothing()
        Dim m As frmMain = Tuning()
        m.cmdBalance.PerformClick()
        Driver.Answer(Sub() m.cmdTune.PerformClick())
        Slide(m.hsAlign, 50)
        Assert.Equal("32", m.txtPotDmp.Text)
        Dim Before As Byte() = CType(SimpleUSB.SimpleUSB.Eeprom.Clone(), Byte())
        Assert.Empty(Driver.Answer(Sub() m.CmdCancel.PerformClick()))
        Assert.Equal("128", m.rtbAlignBal.Text)
        Assert.Equal(Before, SimpleUSB.SimpleUSB.Eeprom)
        Assert.True(m.gbAlignSelect.Enabled)

        ' Adjust Power cancels the pot it tunes (21), whose reply is the value slid to.
        m.cmdPower.PerformClick()
        m.rbAlignLowPwr.PerformClick()
        Driver.Answer(Sub() m.cmdTune.PerformClick())
        Slide(m.hsAlign, 50)
        Assert.Empty(Driver.Answer(Sub() m.CmdCancel.PerformClick()))
        Assert.Equal({"96", "32"}, {m.rtbAlignLowPwr.Text, m.txtPotDmp.Text})
        Assert.Equal(Before, SimpleUSB.SimpleUSB.Eeprom)
    End Sub

    ' Leaving PTune through the menu while an item is tuned cancels it as Cancel does: its box
    ' gets its old value back and every item of its group can be chosen again.
    <Fact>
    Public Sub LeavingPTuneWhileTuningPutsThePendingValueBack()
        Dim m As frmMain = Tuning()
        For Each Item In {(m.cmdVoice, m.rbAdj_W_Voice_Dev, m.rtbAdj_W_Voice_Dev), (m.cmdDTMF, m.rbAlign_W_DTMF, m.rtbAlign_W_DTMF),
                          (m.cmdPower, m.rbAlignLowPwr, m.rtbAlignLowPwr)}
            Dim Before As String = Item.Item3.Text
            Item.Item1.PerformClick()
            Item.Item2.PerformClick()
            Driver.Answer(Sub() m.cmdTune.PerformClick())
            Slide(m.hsAlign, 50)
            Assert.Equal("50", Item.Item3.Text)
            Driver.Answer(Sub() m.PTuneRadioToolStripMenuItem.PerformClick())
            Assert.False(m.gbAlign.Visible)
            Assert.Equal(Before, Item.Item3.Text)
            Assert.All(Item.Item2.Parent.Controls.OfType(Of RadioButton)(), Sub(Choice) Assert.True(Choice.Enabled, Choice.Name))
            Driver.Answer(Sub() m.PTuneRadioToolStripMenuItem.PerformClick())
        Next
    End Sub

    <Fact>
    Public Sub ResetAsksThenCopiesTheFactoryBlockBack()
        Dim m As frmMain = Tuning()
        ' Alignment changed on the radio since the factory copy at &HC0-&HD2 was made.
        SimpleUSB.SimpleUSB.Eeprom(&HA0) = 1
        SimpleUSB.SimpleUSB.Eeprom(&HA2) = 2
        SimpleUSB.SimpleUSB.Eeprom(&HB1) = 3
        Assert.Equal({"Reset to Factory Alignment: Are you sure you want to reset all radio alignment values to the factory settings?"},
                     Driver.Answer(Sub() m.cmdResetTune.PerformClick(), "Cancel"))
        Assert.Equal(1, SimpleUSB.SimpleUSB.Eeprom(&HA0))
        Driver.Answer(Sub() m.cmdResetTune.PerformClick(), "OK")
        Assert.Equal(SimpleUSB.SimpleUSB.Eeprom.Skip(&HC0).Take(19), SimpleUSB.SimpleUSB.Eeprom.Skip(&HA0).Take(19))
        Assert.Equal("127", m.rtbAlignFreq.Text)
        Assert.Equal("80", m.rtbAdj_N_Voice_Dev.Text)
    End Sub

End Class
