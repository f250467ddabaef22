Option Explicit On

Imports ZalmeRo.Structures
Imports ZalmeRo.Common_Globals
Imports ZalmeRo.Basic_Globals
Imports ZalmeRo.SendReceive
Imports ZalmeRo.Utilities

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the box's text against the channel step: 2500 Hz on VHF models, 6250 Hz otherwise.
    ''' Off-step text is reported and replaced by OldValue; non-numeric text is replaced without a
    ''' message.
    ''' </summary>
    Public Sub EnterFreqCR(ByVal CurText As RichTextBox)
        'Enters current text in RichTextBox CurText as frequency, pads end with zeros.
        Dim Freq As Double, k As Integer, kchr As String, nValue As String
        Dim z1 As Long, ChanNum As Long, m3 As Long, OffsetHz As Long
        nValue = ""
        For k = 1 To Len(CurText.Text)
            kchr = Mid$(CurText.Text, k, 1)
            ' A dash counts as a zero digit, so a dash-filled placeholder passes the numeric test
            ' and no minus sign survives.
            If kchr = "-" Then kchr = "0"
            nValue = nValue & kchr
        Next k
        ' Empty text fails IsNumeric, so clearing the box just brings back the old value.
        If IsNumeric(nValue) Then
            If VHFmodel Then
                ' Text is in MHz; working in whole hertz lets the step test use integer
                ' remainders. Example: 146.5225 becomes 146522500.
                Freq = Val(nValue) * 1000000
                z1 = System.Math.Round(Freq + 1562.5) \ 3125
                ' Adding half a step before integer division rounds to the nearest channel:
                ' 146522500 + 1250 = 146523750, and \ 2500 gives 58609.
                ChanNum = System.Math.Round(Freq + 1250) \ VHF_STEP_HZ
                m3 = System.Math.Round(Math.Abs(Freq - z1 * 3125))
                ' Distance in hertz from the nearest 2500 Hz channel: 146522500 - 58609 * 2500 =
                ' 0.
                OffsetHz = System.Math.Round(Math.Abs(Freq - ChanNum * VHF_STEP_HZ))
                ' Only an exact hit is accepted; Round absorbs floating-point error from the
                ' MHz-to-Hz multiply.
                If OffsetHz = 0 Then
                    ' this is a valid channel frequency.  Pad end with fractional zeros.
                    CurText.Text = Format$(Val(CurText.Text), "###.000000")
                Else
                    MsgBox("The frequency entered, " & CurText.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")
                    CurText.Text = OldValue
                    Exit Sub
                End If
            Else
                Freq = Val(nValue) * 1000000
                z1 = System.Math.Round(Freq + 1562.5) \ 3125
                ' Same rounding with a 6250 Hz step: 462.5625 MHz is 462562500, which divides to
                ' 74010 with no remainder.
                ChanNum = System.Math.Round(Freq + 3125) \ UHF_STEP_HZ
                m3 = System.Math.Round(Math.Abs(Freq - z1 * 3125))
                OffsetHz = System.Math.Round(Math.Abs(Freq - ChanNum * UHF_STEP_HZ))
                If OffsetHz = 0 Then
                    ' this is a valid channel frequency.  Pad end with fractional zeros.
                    CurText.Text = Format$(Val(CurText.Text), "###.000000")
                Else
                    MsgBox("The frequency entered, " & CurText.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")
                    CurText.Text = OldValue
                    CurText.SelectionAlignment = HorizontalAlignment.Center
                    Exit Sub
                End If
            End If ' VHFmodel   
        Else
            CurText.Text = OldValue
            Exit Sub
        End If 'IsNumeric(nValue)
    End Sub

    Private Sub rtbTxFreq1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTxFreq1.Enter

        ' if MURS exit sub
        If MURS Or LiteProg Then : Exit Sub : End If

        'Can or BC = no area 51
        If CAN Or BC Then
            ' Saved before the table index is reset and written back after it, so the box keeps
            ' its value whatever that reset does.
            OldValue = rtbTxFreq1.Text  'used in KeyPress events for the RichTextBoxes
            cmbTxFrqTable1.SelectedIndex = 0
            rtbTxFreq1.Text = OldValue
            rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length)
            ' Wideband input is offered only for the CAN and BC variants.
            chkWidebandINPUT.Enabled = True
        Else
            OldValue = rtbTxFreq1.Text  'used in KeyPress events for the RichTextBoxes
            cmbTxFrqTable1.SelectedIndex = 0
            rtbTxFreq1.Text = OldValue
            rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length)
            chkWidebandINPUT.Enabled = False
        End If

    End Sub

    Private Sub rtbTxFreq1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTxFreq1.KeyPress

        ' if MURS exit sub
        If MURS Or LiteProg Then : Exit Sub : End If

        ' Spaces are dropped before any other test. Replacing KeyChar with a null character keeps
        ' the key out of the box.
        If e.KeyChar = Chr(Keys.Space) Then
            'do not allow spaces in text box
            e.KeyChar = Nothing
            Exit Sub
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            ' Check for Escape key and if so Restore Old value and leave.
            rtbTxFreq1.Text = OldValue
            rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length)
            Exit Sub
        End If 'Chr(Keys.Escape)
        ' Backspace must exit here, ahead of the digit filter below, which would otherwise reject
        ' it.
        If e.KeyChar = vbBack Then
            'allow the backspace key
            Exit Sub
        End If 'vbBack
        'If End-Of-Line key is pressed update Radioinfo data structure with  
        ' current RichTextBox contents if frequency conforms to rules.
        If e.KeyChar = vbCr Then
            ' Check for End-Of-Line Key and update Radio info if correct 
            ' frequency conforms to rules
            cmbTxFrqTable1.SelectedIndex = 0
            EnterFreq(e, sender)
            ' A frequency on the channel step can still be out of band; the range check then puts
            ' the old value back.
            If FreqRangeCheck(rtbTxFreq1, RadioData) = False Then
                rtbTxFreq1.Text = OldValue
                rtbTxFreq1.Focus()
                rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length)
            End If
        ElseIf InStr("0123456789.", e.KeyChar) <= 0 Then
            'do not allow any key that is not a number
            'or a period and check for End-Of-Line key
            e.KeyChar = Nothing
            Exit Sub
        End If 'e.KeyChar = Chr
    End Sub
    Private Sub rtbTxFreq1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTxFreq1.Leave

        ' if MURS exit sub
        If MURS Or LiteProg Then : Exit Sub : End If

        cmbTxFrqTable1.SelectedIndex = 0
        ' Check and format CurText RichTextBox contents
        EnterFreqCR(sender)
        If FreqRangeCheck(rtbTxFreq1, RadioData) = False Then
            rtbTxFreq1.Text = OldValue
            ' Focus is returned to the box so the rejected entry is dealt with there.
            rtbTxFreq1.Focus()
            rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length)
            Exit Sub
        Else
            rtbTxFreq1.Text = FormatFreq(rtbTxFreq1.Text)
        End If 'Not FreqRangeCheck(rtbTxFreq1, RadioData)
    End Sub

    Private Sub rtbTxFreq1_2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTxFreq1_2.Enter

        ' if MURS exit sub
        If MURS Or LiteProg Or CAN_GMRS Then : Exit Sub : End If

        'Can or BC = no area 51
        If CAN Or BC Then
            OldValue = sender.Text  'used in KeyPress events for the RichTextBoxes
            cmbTxFrqTable1_2.SelectedIndex = 0
            sender.Text = OldValue
            sender.Select(0, sender.Text.Length)
            chkWidebandINPUT_2.Enabled = True
        Else
            OldValue = sender.Text  'used in KeyPress events for the RichTextBoxes
            cmbTxFrqTable1_2.SelectedIndex = 0
            sender.Text = OldValue
            sender.Select(0, sender.Text.Length)
            chkWidebandINPUT_2.Enabled = False
        End If

    End Sub
    Private Sub rtbTxFreq1_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTxFreq1_2.KeyPress

        ' if MURS exit sub
        If MURS Or LiteProg Or CAN_GMRS Then : Exit Sub : End If

        If e.KeyChar = Chr(Keys.Space) Then
            'do not allow spaces in text box
            e.KeyChar = Nothing
            Exit Sub
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            ' Check for Escape key and if so Restore Old value and leave.
            sender.Text = OldValue
            sender.Select(0, sender.Text.Length)
            Exit Sub
        End If 'Chr(Keys.Escape)
        If e.KeyChar = vbBack Then
            'allow the backspace key
            Exit Sub
        End If 'vbBack
        'If End-Of-Line key is pressed update Radioinfo data structure with  
        ' current RichTextBox contents if frequency conforms to rules.
        If e.KeyChar = vbCr Then
            ' Check for End-Of-Line Key and update Radio info if correct 
            ' frequency conforms to rules
            cmbTxFrqTable1_2.SelectedIndex = 0
            EnterFreq(e, sender)
            If FreqRangeCheck(sender, RadioData) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.Select(0, sender.Text.Length)
            Else
                sender.Text = Structures.FormatFreq(sender.Text)

            End If
        ElseIf InStr("0123456789.", e.KeyChar) <= 0 Then
            'do not allow any key that is not a number
            'or a period and check for End-Of-Line key
            e.KeyChar = Nothing
            Exit Sub
        End If 'e.KeyChar = Chr
    End Sub
    Private Sub rtbTxFreq1_2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTxFreq1_2.Leave

        ' if MURS exit sub
        If MURS Or LiteProg Or CAN_GMRS Then : Exit Sub : End If

        cmbTxFrqTable1_2.SelectedIndex = 0
        ' Check and format CurText RichTextBox contents
        EnterFreqCR(sender)
        If FreqRangeCheck(sender, RadioData) = False Then
            sender.Text = OldValue
            sender.Focus()
            sender.Select(0, sender.Text.Length)
            Exit Sub
        Else
            sender.Text = Structures.FormatFreq(sender.Text)
        End If 'Not FreqRangeCheck(sender, RadioData)
    End Sub

    '''''''''''''REPEATER INPUT VALUES''''''''''''

    Private Sub rtbTxFreq1_3_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTxFreq1_3.Enter

        ' if MURS exit sub
        If MURS Or LiteProg Or CAN_GMRS Then : Exit Sub : End If

        'Can or BC = no area 51
        If CAN Or BC Then
            OldValue = sender.Text  'used in KeyPress events for the RichTextBoxes
            cmbTxFrqTable1_3.SelectedIndex = 0
            sender.Text = OldValue
            sender.Select(0, sender.Text.Length)
            chkWidebandINPUT_3.Enabled = True
        Else
            OldValue = sender.Text  'used in KeyPress events for the RichTextBoxes
            cmbTxFrqTable1_3.SelectedIndex = 0
            sender.Text = OldValue
            sender.Select(0, sender.Text.Length)
            chkWidebandINPUT_3.Enabled = False
        End If

    End Sub

End Class
