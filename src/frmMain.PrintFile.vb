Imports SimpleUSB

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Save data to print
    Private Function Save_Print_File_ExpModel() As Boolean
        ' Any runtime error jumps to Errorhandler, which shows a message box and returns False.
        ' This includes a negative count passed to Space when a label is 37 characters or longer.
        On Error GoTo Errorhandler
        Dim RecordLine As String

        Dim FileNum As Integer
        ' FreeFile returns a file number not already in use by this program.
        FileNum = FreeFile()

        MyFileName = "Print.txt" ' Assign name to currently opened file.

        ' Output mode replaces any existing print.txt in the application folder.
        FileOpen(FileNum, AppPath & "\print.txt", OpenMode.Output)


        RecordLine = Space(62 - lblModel.Text.Length)
        'Note This order must match what MFM does
        Print_Header(FileNum)
        ' Label, colon and padding fill exactly 36 characters, so every value starts in column 37.
        ' This line and the message delay line take their labels from control text, so longer
        ' captions raise an error here.
        PrintLine(FileNum, UCase(chkLBFAFB_2.Text) & ":" & Space(36 - chkLBFAFB_2.Text.Length - 1) & IIf(chkLBFAFB_2.Checked, "Yes", "No"))


        'set message delay timer
        PrintLine(FileNum, UCase(lblMsgDlyTX_2.Text) & ":" & Space(36 - lblMsgDlyTX_2.Text.Length - 1) & rtbMsgDlyTX_2.Text & " SEC" & vbCrLf)

        ' "None" means no table entry is chosen, so the typed MHz value is printed. The wideband
        ' choice is reported only when CAN or BC is set. Otherwise the line always says narrow
        ' band.
        If cmbTxFrqTable1_2.Text = "None" Then
            If CAN Or BC Then
                RecordLine = UCase("Frequency MHz:") & Space(36 - Len("Frequency MHz:")) & rtbTxFreq1_2.Text & IIf(chkWidebandINPUT_2.Checked = True, " WIDEBAND", " NARROW BAND")
            Else
                RecordLine = UCase("Frequency MHz:") & Space(36 - Len("Frequency MHz:")) & rtbTxFreq1_2.Text & " NARROW BAND"
            End If
        Else
            RecordLine = UCase("Frequency:") & Space(36 - Len("Frequency:")) & cmbTxFrqTable1_2.Text
        End If
        PrintLine(FileNum, RecordLine)

        RecordLine = "QC/DQC:" & Space(36 - Len("QC/DQC:")) & cmbTxScc1_2.Text
        PrintLine(FileNum, RecordLine)

        RecordLine = "DQC INVERT:" & Space(36 - Len("DQC INVERT:")) & IIf(chkQCEncodePol1_2.Checked, "Yes", "No")
        PrintLine(FileNum, RecordLine)

        ' Only None and DTMF are tested. Any other state, including neither button checked, prints
        ' the selcall ID.
        If rbANINone1_2.Checked Then
            RecordLine = UCase("ANI:") & Space(36 - Len("ANI:")) & "None"
        ElseIf rbDTMF1_2.Checked Then
            RecordLine = UCase("ANI DTMF:") & Space(36 - Len("ANI DTMF:")) & rtbDTMF_1cl_2.Text
        Else
            RecordLine = UCase("ANI SELCALL:") & Space(36 - Len("ANI SELCALL:")) & rtbSelcall_1cl_2.Text
        End If
        PrintLine(FileNum, RecordLine)

        'TX Alert tone
        If chkTXAlertTone1_2.Checked Then
            If rbAlertToneHigh_2.Checked Then
                RecordLine = UCase("TX Alert Tone:") & Space(36 - Len("TX Alert Tone:")) & "High"
            Else
                RecordLine = UCase("TX Alert Tone:") & Space(36 - Len("TX Alert Tone:")) & "Low"
            End If
        Else
            RecordLine = UCase("TX Alert Tone:") & Space(36 - Len("TX Alert Tone:")) & "None"
        End If
        PrintLine(FileNum, RecordLine)

        'Press and hold on reset button
        RecordLine = UCase("Press and Hold Reset:") & Space(36 - Len("Press and Hold Reset:")) & IIf(chkPressNHoldRes_2.Checked, "Yes", "No")
        PrintLine(FileNum, RecordLine)


        ' These labels have no colon. The padding still puts the value in column 37.
        RecordLine = UCase("Number of Assist transmissions") & Space(36 - Len("Number of Assist transmissions")) & cmbRepeatMsgCL1_2.Text & " Times"
        PrintLine(FileNum, RecordLine)

        RecordLine = UCase("Assist Time between transmissions") & Space(36 - Len("Assist Time between transmissions")) & cmbTimeBetweenMsgCL1_2.Text
        PrintLine(FileNum, RecordLine)

        RecordLine = UCase("Play Message On Each Assist Message") & Space(36 - Len("Play Message On Each Assist Message")) & cmbRepeatPhraseCL1_2.Text & " Times"
        PrintLine(FileNum, RecordLine)

        RecordLine = UCase("Play Message On Each Reset Message") & Space(36 - Len("Play Message On Each Reset Message")) & cmbRepeatPhraseOP1_2.Text & " Times"
        PrintLine(FileNum, RecordLine)

        RecordLine = UCase("Field Programming Enable") & Space(36 - Len("Field Programming Enable")) & IIf(chkPTTProgEn.Checked, "Yes", "No")
        PrintLine(FileNum, RecordLine)

        RecordLine = UCase("Escalate message") & Space(36 - Len("Escalate message")) & cmbEscMsgOn.Text
        PrintLine(FileNum, RecordLine)

        ' Writing a line break through PrintLine produces blank lines between sections.
        PrintLine(FileNum, vbCrLf)

        ' The second escalation channel section appears only when EscalatePlus is set.
        If EscalatePlus Then
            'now that escalate channel is radio based, print out these things
            'too
            PrintLine(FileNum, "2nd Escalate Channel:" & vbLf)

            If cmbTxFrqTable1_3.Text = "None" Then
                If CAN Or BC Then
                    RecordLine = UCase("Frequency MHz:") & Space(36 - Len("Frequency MHz:")) & rtbTxFreq1_3.Text & IIf(chkWidebandINPUT_3.Checked = True, " WIDEBAND", " NARROW BAND")
                Else
                    RecordLine = UCase("Frequency MHz:") & Space(36 - Len("Frequency MHz:")) & rtbTxFreq1_3.Text & " NARROW BAND"
                End If
            Else
                RecordLine = UCase("Frequency:") & Space(36 - Len("Frequency:")) & cmbTxFrqTable1_3.Text
            End If
            PrintLine(FileNum, RecordLine)

            RecordLine = "QC/DQC:" & Space(36 - Len("QC/DQC:")) & cmbTxScc1_3.Text
            PrintLine(FileNum, RecordLine)

            RecordLine = "DQC INVERT:" & Space(36 - Len("DQC INVERT:")) & IIf(chkQCEncodePol1_3.Checked, "Yes", "No")
            PrintLine(FileNum, RecordLine)

            If rbANINoneESC.Checked Then
                RecordLine = UCase("ANI:") & Space(36 - Len("ANI:")) & "None"
            ElseIf rbDTMF_ESC.Checked Then
                RecordLine = UCase("ANI DTMF:") & Space(36 - Len("ANI DTMF:")) & rtbDTMF_ESC.Text
            Else
                RecordLine = UCase("ANI SELCALL:") & Space(36 - Len("ANI SELCALL:")) & rtbSelcall_ESC.Text
            End If
            PrintLine(FileNum, RecordLine)


            ' This label is already 36 characters long, so Space(0) adds nothing and the value
            ' follows the colon directly.
            RecordLine = UCase("Time between Escalate transmissions:") & Space(36 - Len("Time between Escalate transmissions:")) & cmbTimeBetweenMsgESC.Text
            PrintLine(FileNum, RecordLine)
            PrintLine(FileNum, vbCrLf)
        End If


        Print_Selcall_Table(FileNum)

        ' Print, unlike PrintLine, adds no line break after "END".
        Print(FileNum, "END")
        FileClose(FileNum)

        Return True
Errorhandler:
        ' The file is closed here too, or the next print could not open it again.
        FileClose(FileNum)
        MsgBox("Error saving printing data.", , "Saving Print Data Error")
        Return False
    End Function

    ''' <summary>
    ''' Writes print.txt for a standard RQA model, as Save_Print_File_ExpModel does for the expanded
    ''' screen: the header, the radio options an RQA screen shows, input 1 and the power options as
    ''' the grid shows them, with Reset and Assist for Open and Closed, then the Selcall table and
    ''' "END".
    ''' </summary>
    Private Function Save_Print_File_RQA() As Boolean
        On Error GoTo Errorhandler
        Dim FileNum As Integer

        FileNum = FreeFile()
        MyFileName = "Print.txt" ' Assign name to currently opened file.
        FileOpen(FileNum, AppPath & "\print.txt", OpenMode.Output)

        Print_Header(FileNum)
        ' An RQA screen hides the message configuration, the input check rate, the external power
        ' fail alarm and the message suppression (LoadRadioOpt, DisplayLbls).
        Print_Item(FileNum, chkLBFAFB.Text, IIf(chkLBFAFB.Checked, "Yes", "No"))
        Print_Item(FileNum, lblMsgDlyTX.Text, rtbMsgDlyTX.Text & " SEC")
        Print_Item(FileNum, chkAppPwrBattMsg.Text, IIf(chkAppPwrBattMsg.Checked, "Yes", "No"))
        Print_Item(FileNum, chkEnLocMsg.Text, IIf(chkEnLocMsg.Checked, "Yes", "No"))
        PrintLine(FileNum, vbCrLf)

        ' SetupGrid shows input 1 alone.
        Print_Grid_Column(FileNum, 0)
        Print_Grid_Column(FileNum, 4)
        Print_Selcall_Table(FileNum)

        Print(FileNum, "END")
        FileClose(FileNum)

        Return True
Errorhandler:
        FileClose(FileNum)
        MsgBox("Error saving printing data.", , "Saving Print Data Error")
        Return False
    End Function

    ''' <summary>
    ''' Writes print.txt for a standard RENVERA model, as Save_Print_File_ExpModel does for the
    ''' expanded screen: the header, the radio options of gbMain, each input in use and the power
    ''' options as the grid shows them, then the Selcall table and "END".
    ''' </summary>
    Private Function Save_Print_File_RENVERA() As Boolean
        On Error GoTo Errorhandler
        Dim FileNum As Integer
        Dim Col As Integer

        FileNum = FreeFile()
        MyFileName = "Print.txt" ' Assign name to currently opened file.
        FileOpen(FileNum, AppPath & "\print.txt", OpenMode.Output)

        Print_Header(FileNum)
        If POSmodel Then
            Print_Item(FileNum, "Number of messages per Group", cmbNumInp.Text)
            If rbGroupAB.Checked Then
                Print_Item(FileNum, "Message Group", rbGroupAB.Text)
            ElseIf rbGroupB.Checked Then
                Print_Item(FileNum, "Message Group", rbGroupB.Text)
            ElseIf rbGroupA.Checked Then
                Print_Item(FileNum, "Message Group", rbGroupA.Text)
            End If
        Else
            Print_Item(FileNum, "Number of inputs", cmbNumInp.Text)
            Print_Item(FileNum, "Play Single Message Input 1", IIf(chkSing_Both_1.Checked, "Yes", "No"))
            If cmbNumInp.SelectedIndex >= 1 Then Print_Item(FileNum, "Play Single Message Input 2", IIf(chkSing_Both_2.Checked, "Yes", "No"))
            If cmbNumInp.SelectedIndex >= 2 Then Print_Item(FileNum, "Play Single Message Input 3", IIf(chkSing_Both_3.Checked, "Yes", "No"))
            If cmbNumInp.SelectedIndex >= 3 Then Print_Item(FileNum, "Play Single Message Input 4", IIf(chkSing_Both_4.Checked, "Yes", "No"))
        End If
        Print_Item(FileNum, gbPowerStrobe.Text, IIf(rbPS1s.Checked, rbPS1s.Text, rbPS250ms.Text))
        Print_Item(FileNum, lblMsgDlyTX.Text, rtbMsgDlyTX.Text & " SEC")
        Print_Item(FileNum, chkSupressMsg.Text, IIf(chkSupressMsg.Checked, "Yes", "No"))
        Print_Item(FileNum, chkAppPwrBattMsg.Text, IIf(chkAppPwrBattMsg.Checked, "Yes", "No"))
        Print_Item(FileNum, chkEnLocMsg.Text, IIf(chkEnLocMsg.Checked, "Yes", "No"))
        Print_Item(FileNum, chkEPFAFB.Text, IIf(chkEPFAFB.Checked, "Yes", "No"))
        Print_Item(FileNum, chkLBFAFB.Text, IIf(chkLBFAFB.Checked, "Yes", "No"))
        PrintLine(FileNum, vbCrLf)

        ' The input columns in use (cmbNumInp index + 1 of them), then the power options.
        For Col = 0 To cmbNumInp.SelectedIndex
            Print_Grid_Column(FileNum, Col)
        Next
        Print_Grid_Column(FileNum, 4)
        Print_Selcall_Table(FileNum)

        Print(FileNum, "END")
        FileClose(FileNum)

        Return True
Errorhandler:
        FileClose(FileNum)
        MsgBox("Error saving printing data.", , "Saving Print Data Error")
        Return False
    End Function

    ''' <summary>
    ''' Writes the lines every printout starts with: model, date and time, case serial number,
    ''' firmware version and customer ID.
    ''' </summary>
    Private Sub Print_Header(ByVal FileNum As Integer)
        PrintLine(FileNum, "RALREDOR RADIO MODEL:" & ModelName & Space(23) & Today & "  " & TimeOfDay & vbCrLf)
        ' Mid takes characters 6 to 10 of the serial. A shorter serial yields fewer characters, or
        ' an empty string.
        PrintLine(FileNum, "CASE SERIAL NUMBER:" & Space(36 - Len("CASE SERIAL NUMBER:")) & Mid(RadioData.ReadOnlys.SERIALN, 6, 5))
        ' Two decimal places, so 3.1 prints as "3.10".
        PrintLine(FileNum, "FIRMWARE VERSION:" & Space(36 - Len("FIRMWARE VERSION:")) & FormatNumber(fwrev, 2))
        ' PrintLine already ends the line, so the extra line break leaves a blank line after it.
        PrintLine(FileNum, "CUSTOMER ID:" & Space(36 - Len("CUSTOMER ID:")) & RadioData.UserPrefs.EECust & vbLf)
    End Sub

    ''' <summary>
    ''' Writes one grid column as DataGridView1 shows it: the column header, then each visible row
    ''' that UpdateGrid gave a value. On an RQA model the Open and Closed of the input rows read
    ''' Reset and Assist, the names the RQA screens give them.
    ''' </summary>
    Private Sub Print_Grid_Column(ByVal FileNum As Integer, ByVal Col As Integer)
        Dim Row As Integer
        Dim Caption As String

        PrintLine(FileNum, DataGridView1.Columns(Col).HeaderText & ":" & vbLf)
        For Row = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(Row).Visible And Not IsNothing(DataGridView1.Rows(Row).Cells(Col).Value) Then
                Caption = DataGridView1.Rows(Row).HeaderCell.Value
                If RQAmodel And Col < 4 Then
                    Caption = Replace(Replace(Caption, "Open", "Reset"), "Closed", "Assist")
                End If
                Print_Item(FileNum, Caption, DataGridView1.Rows(Row).Cells(Col).Value)
            End If
        Next
        PrintLine(FileNum, vbCrLf)
    End Sub

    ''' <summary>
    ''' Writes one "LABEL:" line with its value from column 37, like the lines of
    ''' Save_Print_File_ExpModel. A label too long for that gets one space before the value.
    ''' </summary>
    Private Sub Print_Item(ByVal FileNum As Integer, ByVal Caption As String, ByVal Value As String)
        Caption = UCase(Caption) & ":"
        PrintLine(FileNum, Caption & Space(Math.Max(36 - Len(Caption), 1)) & Value)
    End Sub

    ''' <summary>
    ''' Writes the Selcall tone table with its start delay and on time, the last block of every
    ''' printout before "END".
    ''' </summary>
    Private Sub Print_Selcall_Table(ByVal FileNum As Integer)
        Dim RecordLine As String

        ' The tone table pads to 23 columns, narrower than the 36 used above, so its values start
        ' in column 24.
        RecordLine = "SELCALL ID" & Space(23 - Len("SELCALL ID")) & "FREQUENCY"
        PrintLine(FileNum, RecordLine)

        PrintLine(FileNum, StrDup(32, "-"))
        RecordLine = "0:" & Space(23 - Len("0:")) & RadioData.IDCodeTable.IDCODE(0) & " Hz"
        PrintLine(FileNum, RecordLine)

        RecordLine = "1:" & Space(23 - Len("1:")) & RadioData.IDCodeTable.IDCODE(1) & " Hz"
        PrintLine(FileNum, RecordLine)

        RecordLine = "2:" & Space(23 - Len("2:")) & RadioData.IDCodeTable.IDCODE(2) & " Hz"
        PrintLine(FileNum, RecordLine)

        RecordLine = "3:" & Space(23 - Len("3:")) & RadioData.IDCodeTable.IDCODE(3) & " Hz"
        PrintLine(FileNum, RecordLine)

        RecordLine = "4:" & Space(23 - Len("4:")) & RadioData.IDCodeTable.IDCODE(4) & " Hz"
        PrintLine(FileNum, RecordLine)

        RecordLine = "5:" & Space(23 - Len("5:")) & RadioData.IDCodeTable.IDCODE(5) & " Hz"
        PrintLine(FileNum, RecordLine)

        RecordLine = "6:" & Space(23 - Len("6:")) & RadioData.IDCodeTable.IDCODE(6) & " Hz"
        PrintLine(FileNum, RecordLine)

        RecordLine = "7:" & Space(23 - Len("7:")) & RadioData.IDCodeTable.IDCODE(7) & " Hz"
        PrintLine(FileNum, RecordLine)

        RecordLine = "8:" & Space(23 - Len("8:")) & RadioData.IDCodeTable.IDCODE(8) & " Hz"
        PrintLine(FileNum, RecordLine)

        RecordLine = "9:" & Space(23 - Len("9:")) & RadioData.IDCodeTable.IDCODE(9) & " Hz"
        PrintLine(FileNum, RecordLine)

        'repeat
        RecordLine = "REPEAT:" & Space(23 - Len("REPEAT:")) & RadioData.IDCodeTable.IDCODE(14) & " Hz"
        PrintLine(FileNum, RecordLine)

        If RadioData.IDCodeTable.IDDelay = 255 Then
            RecordLine = UCase("Selcall start delay:") & Space(23 - Len("Selcall start delay:")) & "8000" & " ms"
        Else
            ' IDDelay counts 1/32 s steps, truncated to whole ms: 16 gives 500 ms, 254 gives
            ' Int(7937.5) = 7937 ms. The value 255 is printed as 8000 ms, not the 7968 ms the
            ' formula would give.
            RecordLine = UCase("Selcall start delay:") & Space(23 - Len("Selcall start delay:")) & Int((RadioData.IDCodeTable.IDDelay / 32) * 1000) & " ms"
        End If
        PrintLine(FileNum, RecordLine)

        If RadioData.IDCodeTable.IDDuration = 255 Then
            RecordLine = UCase("Selcall on time:") & Space(23 - Len("Selcall on time:")) & "8000" & " ms"
        Else
            ' Same 1/32 s scale as the start delay: 8 gives 250 ms. 255 prints as 8000 ms.
            RecordLine = UCase("Selcall on time:") & Space(23 - Len("Selcall on time:")) & Int((RadioData.IDCodeTable.IDDuration / 32) * 1000) & " ms"
        End If
        PrintLine(FileNum, RecordLine)
    End Sub
End Class
