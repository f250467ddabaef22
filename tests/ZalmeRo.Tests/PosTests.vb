''' <summary>
''' The POS model (RENVERA-151-POS, model byte &amp;H3E): its message groups, kept in the low bits
''' of byte 78, and the location messages of its "Option Messages" column.
''' </summary>
Public Class PosTests

    <Fact>
    Public Sub GroupBIsProgrammedAndLocationMessagesPlayTheirOwnNumber()
        Driver.Start(ModelByte:=&H3E)
        SimpleUSB.SimpleUSB.Eeprom(78) = &H81     ' 3 messages, Group A
        SimpleUSB.SimpleUSB.Eeprom(0) = &H19 : SimpleUSB.SimpleUSB.Eeprom(1) = &HC8     ' 152.500000
        Dim M As frmMain = Driver.Main
        Driver.Answer(Sub() M.ReadRadioToolStripMenuItem.PerformClick())
        Assert.True(M.pnlMsgGroups.Visible)
        Assert.True(M.rbGroupA.Checked)
        Assert.Equal({"Message 1", "Option Messages", "Selcall ID Group B"},
                     {M.col_Input_1.HeaderText, M.col_Pwr_Opt.HeaderText, CStr(M.DataGridView1.Rows(4).HeaderCell.Value)})

        ' Cancel on the allocation question keeps Group A; OK takes Group B.
        Dim Seen = Driver.Answer(Sub() M.rbGroupB.PerformClick(), "Cancel")
        Assert.StartsWith("Message Allocation Changed: Selecting this will change the message allocation for Group B.", Assert.Single(Seen))
        Assert.Equal({True, False}, {M.rbGroupA.Checked, M.rbGroupB.Checked})
        Assert.Equal("8", M.rtbGrpMsgLen.Text)
        Driver.Answer(Sub() M.rbGroupB.PerformClick(), "OK")
        ' Each Message column keeps its own input's data.
        Assert.Equal({"152.500000", "154.570000", "158.940000"}, Enumerable.Range(0, 3).Select(Function(c) CStr(M.DataGridView1.Rows(0).Cells(c).Value)))
        Assert.Empty(Driver.Answer(Sub() M.ProgramRadioToolStripMenuItem.PerformClick()))
        Assert.Equal(&H2, SimpleUSB.SimpleUSB.Eeprom(78) And &H3)
        Driver.Answer(Sub() M.ReadRadioToolStripMenuItem.PerformClick())
        Assert.Equal({False, True}, {M.rbGroupA.Checked, M.rbGroupB.Checked})

        M.DataGridView1.CurrentCell = M.DataGridView1.Rows(0).Cells(4)
        Driver.Raise(M.DataGridView1, "OnDoubleClick", EventArgs.Empty)
        Assert.True(M.pnlLoc2.Visible)
        Array.Clear(SendReceive.usbinBuf, 0, 8)
        ' The warning (location messages are off in this image) only informs; location n is
        ' message &H9 + n.
        Driver.Answer(Sub() M.cmdPlayLoc5.PerformClick())
        Assert.Equal(New Byte() {97, 0, &HE}, SendReceive.usbinBuf.Take(3).ToArray())
    End Sub

End Class
