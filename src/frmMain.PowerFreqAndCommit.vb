Imports System.Runtime.CompilerServices
Imports System.Security.Permissions

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub rtbTxFreq1_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTxFreq1_3.KeyPress

        ' In these modes every key passes through with no filtering or range check.
        If MURS Or LiteProg Or CAN_GMRS Then Exit Sub

        If e.KeyChar = " " Then
            ' A space is dropped before any other check.
            e.KeyChar = ""
            Exit Sub
        End If

        ' you can do this but the escape key is not recognized by the esc_Click event
        If e.KeyChar = Chr(Keys.Escape) Then 'Escape
            sender.Text = OldValue
            sender.Select(0, sender.Text.Length)
        ElseIf e.KeyChar = Chr(Keys.Back) Then 'Backspace
        ElseIf e.KeyChar = Chr(Keys.Enter) Then 'Enter
            cmbTxFrqTable1_3.SelectedIndex = 0
            EnterFreq(e, sender)

            ' Only a value that passes the range check is formatted; a failing one is replaced by
            ' OldValue and selected whole for retyping.
            If Range.FreqRangeCheck(sender, RadioData) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.Select(0, sender.Text.Length)
            Else
                sender.Text = FormatFreq(sender.Text)
            End If

        ElseIf InStr("0123456789.", e.KeyChar) <= 0 Then
            ' Discard all other keys
            e.KeyChar = ""
        End If

    End Sub

    ' UHF Frequency
    Private Sub rtbTxFreq1_3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbTxFreq1_3.Leave

        If MURS Or LiteProg Or CAN_GMRS Then Exit Sub

        cmbTxFrqTable1_3.SelectedIndex = 0

        EnterFreqCR(sender)

        If Range.FreqRangeCheck(sender, RadioData) = False Then
            ' On a failed check the old value comes back and focus is put back here, so the box
            ' never keeps an out-of-range frequency.
            sender.Text = OldValue
            sender.Focus()
            sender.Select(0, sender.Text.Length)
        Else
            sender.Text = FormatFreq(sender.Text)
        End If

    End Sub

    Private Sub rtbTxFreqPwr_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbTxFreqPwr.Enter

        If MURS Or LiteProg Then Exit Sub

        ' undo any changes
        OldValue = rtbTxFreqPwr.Text
        cmbTxFrqTablePwr.SelectedIndex = 0
        ' The text is written back after the index change so the box keeps the value it held on
        ' entry.
        rtbTxFreqPwr.Text = OldValue
        rtbTxFreqPwr.SelectAll()

    End Sub

    Private Sub rtbTxFreqPwr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTxFreqPwr.KeyPress

        If MURS Or LiteProg Then Exit Sub

        If e.KeyChar = " " Then
            e.KeyChar = ""
            Exit Sub
        End If

        ' you can do this but the escape key is not recognized by the esc_Click event
        If e.KeyChar = Chr(Keys.Escape) Then 'Escape
            rtbTxFreqPwr.Text = OldValue
            rtbTxFreqPwr.Select(0, rtbTxFreqPwr.Text.Length)
        ElseIf e.KeyChar = Chr(Keys.Back) Then 'Backspace
        ElseIf e.KeyChar = Chr(Keys.Enter) Then 'Enter
            cmbTxFrqTablePwr.SelectedIndex = 0
            EnterFreq(e, sender)

            If Range.FreqRangeCheck(rtbTxFreqPwr, RadioData) = False Then
                rtbTxFreqPwr.Text = OldValue
                rtbTxFreqPwr.Focus()
                rtbTxFreqPwr.Select(0, rtbTxFreqPwr.Text.Length)
            Else
                rtbTxFreqPwr.Text = FormatFreq(rtbTxFreqPwr.Text)
            End If

        ElseIf InStr("0123456789.", e.KeyChar) <= 0 Then
            ' Discard all other keys
            e.KeyChar = ""
        End If

    End Sub

    Private Sub rtbTxFreqPwr_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbTxFreqPwr.Leave

        If MURS Or LiteProg Then Exit Sub

        cmbTxFrqTablePwr.SelectedIndex = 0
        EnterFreqCR(sender)

        If Range.FreqRangeCheck(rtbTxFreqPwr, RadioData) = False Then
            rtbTxFreqPwr.Text = OldValue
            rtbTxFreqPwr.Focus()
            rtbTxFreqPwr.Select(0, rtbTxFreqPwr.Text.Length)
        Else
            rtbTxFreqPwr.Text = FormatFreq(rtbTxFreqPwr.Text)
        End If

    End Sub

    Private Function DQCCodeFromIndex(ByVal Index As Integer, ByVal cmbRxScc As ComboBox) As Long

        ' The last three characters of the entry at Index are parsed as octal through the "&O" prefix;
        ' "DQC 23" gives &O23 = 19, so the code is 32768 + 19 = 32787.
        Dim OctalCode As String = "&O" & Trim(Strings.Right(cmbRxScc.Items(Index), 3))

        ' put the DQT bit on to say it is a DCS code
        DQCCodeFromIndex = 32768 + CLng(OctalCode)

    End Function

    Public Function ComitData() As Boolean

        ComitData = True

        ' A failed radio option save makes the result False.
        If ComitRadioOpt() = False Then ComitData = False

    End Function

End Class
