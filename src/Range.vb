Module Range
    ''' <summary>
    ''' Checks a numeric box against the limits in its Tag, "V|min|max|" (rbPS1s sets
    ''' rtbMsgDlyTX's Tag to "V|1|5|"). Out-of-range or non-numeric text is reported and gives
    ''' False; the caller then puts the old value back.
    ''' </summary>
    Public Function CompareMinMax(ByVal Box As Control) As Boolean
        Dim Limits() As String
        Dim MinVal, MaxVal As Double
        Limits = Split(CStr(Box.Tag), "|")
        MinVal = Val(Limits(1))
        MaxVal = Val(Limits(2))
        If IsNumeric(Box.Text) Then
            If Val(Box.Text) >= MinVal And Val(Box.Text) <= MaxVal Then
                Return True
            End If
        End If
        MsgBox("The value entered, " & Box.Text & ", is out of range. Enter a value from " & Limits(1) & " to " & Limits(2) & ".", MsgBoxStyle.Exclamation, "Value Out of Range")
        Return False
    End Function

    ''' <summary>
    ''' Checks a Selcall tone box: 450 to 2110 Hz, in whole hertz (a tone read back from its count
    ''' can be a fraction of a hertz off). Reports and returns False otherwise.
    ''' </summary>
    Public Function RangeCheck(ByVal Box As Control) As Boolean
        If IsNumeric(Box.Text) Then
            If Math.Round(Val(Box.Text)) >= 450 And Math.Round(Val(Box.Text)) <= 2110 Then
                Return True
            End If
        End If
        MsgBox("The frequency entered, " & Box.Text & ", is out of range. Enter a Selcall frequency between 450 and 2110 Hz.", MsgBoxStyle.Exclamation, "Selcall Frequency Out of Range")
        Return False
    End Function

    ''' <summary>
    ''' Checks that the frequency in a box lies inside the radio's band, RADFRQL to RADFRQH.
    ''' Reports and returns False otherwise.
    ''' </summary>
    Public Function FreqRangeCheck(ByVal Box As Control, ByRef Radio As Structures.t_Radio) As Boolean
        Dim Code As Integer
        Code = strToFreq(Box.Text)
        If Code >= (Radio.ReadOnlys.RADFRQL And &H7FFF) And Code <= (Radio.ReadOnlys.RADFRQH And &H7FFF) Then
            Return True
        End If
        MsgBox("The frequency entered, " & Box.Text & ", is outside the radio's range of " & freqToStr(Radio.ReadOnlys.RADFRQL) & " to " & freqToStr(Radio.ReadOnlys.RADFRQH) & " MHz.", MsgBoxStyle.Exclamation, "Invalid Frequency")
        Return False
    End Function
End Module
