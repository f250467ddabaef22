' Works out what the selected radio model can do from its radio list entry and firmware revision,
' then fills the main form's frequency-table combo boxes, channel grid and alignment boxes from
' shared radio data. ModelProperties copies the RadioList(SearchResult) entry into form-level
' fields and sets flags such as MURS, CAN, BC, CAN_GMRS and EscalatePlus. The combo handlers and
' LoadMainFormData2 read those flags to decide which selections to allow and which controls to
' enable. LoadMainFormData fills the form in a fixed order, setting ChanIndex before each load and
' grid refresh pair. The alignment loaders fill the same boxes from currAlignmentData or
' RestoreAlignmentData, and the restore path then calls Program_Align. The combo handlers keep the
' index to fall back on when index 0 is refused in freqset, or in freqset_3 for the third combo.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the entry at RadioList(SearchResult), so SearchResult must index a valid entry and
    ''' fwrev must hold the firmware revision before this runs. Every model flag is reset to False
    ''' first, so flags from a previously selected model never carry over, and Init_Freq_Table runs
    ''' only after all flags are set.
    ''' </summary>
    Public Sub ModelProperties()

        ' VHFmodel is True only when Band is 0; any other band value gives False.
        VHFmodel = IIf(RadioList(SearchResult).Band = 0, True, False)

        RadioType = RadioList(SearchResult).RadioType
        ' RTrim strips trailing spaces from the stored name so the exact string matches in the
        ' Select Case blocks below can succeed.
        ModelName = RTrim(RadioList(SearchResult).DefNamePref)
        ModelDescription = RadioList(SearchResult).ModelDescription
        EepromBytes = RadioList(SearchResult).EepromBytes
        ProcType = RadioList(SearchResult).ProcType
        Compand = RadioList(SearchResult).Compand
        N_Table_Freqs = RadioList(SearchResult).NFreqTable
        MaxChans = RadioList(SearchResult).MaxChan
        DTMFEncode = RadioList(SearchResult).DTMF_Enc
        TwoToneEncode = RadioList(SearchResult).TwoTone_Enc
        FamilyType = RadioList(SearchResult).FamilyType
        HiPwr = RadioList(SearchResult).HiPWR
        POSmodel = RadioList(SearchResult).POS

        CAN = False
        CAN_GMRS = False
        BC = False
        MURS = False
        RQAmodel = False
        RCVRmodel = False
        PS = False
        EscalatePlus = False
        ETSI = False

        ' Firmware thresholds: below 32.5 the model is not expanded; from 32.5 up to but not
        ' including 32.52 it is expanded without EscalatePlus; 32.52 and above sets both. For
        ' example fwrev 32.51 gives ExpandedModel True and EscalatePlus False.
        If fwrev < 32.5 Then
            ExpandedModel = False
        Else
            ExpandedModel = True

            If fwrev >= 32.52 Then
                EscalatePlus = True
            End If

        End If

        ' InStr returns the 1-based position or 0, and any nonzero position counts as True, so
        ' "RQA" anywhere in the name sets RQAmodel, including the Canadian and ETSI RQA names.
        If InStr(ModelName, "RQA") Then RQAmodel = True

        ' Names must match exactly after RTrim, and only one of these flags is set per name. MURS
        ' and CAN_GMRS are tested separately, so "RENVERA-151-M-RCVR" sets both RCVRmodel and MURS.
        Select Case ModelName

            Case "RENVERA-151-CANADA", "RQA-151-CANADA", "RQA-152-CANADA", "RENVERA-152-CANADA"
                CAN = True

            Case "RENVERA-451-CANADA", "RQA-451-CANADA", "RENVERA-452-CANADA", "RQA-452-CANADA"
                CAN = True


            Case "RENVERA-151-BC", "RQA-151-BC", "RQA-152-BC", "RENVERA-152-BC"
                BC = True

            Case "RENVERA-151-RCVR", "RENVERA-152-RCVR", "RENVERA-451-RCVR", "RENVERA-452-RCVR", "RENVERA-151-M-RCVR", "RENVERA-152-M-RCVR"
                RCVRmodel = True

            Case "RENVERA-151-PS", "RENVERA-151-M-PS", "RENVERA-152-PS", "RENVERA-152-M-PS", "RENVERA-451-PS", "RENVERA-452-PS"
                PS = True

            Case "RQA-451-ETSI"
                ETSI = True

        End Select

        Select Case ModelName
            Case "RENVERA-151-M", "RQA-151-M", "RENVERA-151-M-RCVR", "RQA-152-M", "RENVERA-152-M", "RENVERA-152-M-RCVR", "RENVERA-151-M-PS", "RENVERA-152-M-PS"
                MURS = True
        End Select

        ' "RQA-451-CANADA-GMRS" matches none of the Canada cases above, so it gets CAN_GMRS
        ' without CAN.
        If ModelName = "RQA-451-CANADA-GMRS" Then
            CAN_GMRS = True
        End If

        Init_Freq_Table()
    End Sub

#Region "Comboboxes"

    ''' <summary>
    ''' Records the index before the user changes it, so SelectedIndexChanged can put it back.
    ''' freqset is shared with cmbTxFrqTable1_2 and cmbTxFrqTablePwr, so it holds whichever of them
    ''' last stored it.
    ''' </summary>
    Private Sub cmbTxFrqTable1_Enter(sender As Object, e As EventArgs) Handles cmbTxFrqTable1.Enter
        freqset = cmbTxFrqTable1.SelectedIndex
    End Sub

    Private Sub cmbTxFrqTable1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxFrqTable1.SelectedIndexChanged

        ' Skips the handler while Loading is set and the form is being filled by code.
        If Loading Then Exit Sub

        ' Index 0 is not a table entry; items from 1 map to FreqTable(index - 1), so item 3 shows
        ' FreqTable(2). For MURS or LiteProg, index 0 is refused by putting back freqset;
        ' assigning SelectedIndex raises this event again, and when freqset is nonzero the Else
        ' branch then fills in that frequency.
        If cmbTxFrqTable1.SelectedIndex = 0 Then
            If MURS Or LiteProg Then cmbTxFrqTable1.SelectedIndex = freqset
        Else
            rtbTxFreq1.Text = FormatFreq(RadioData.FreqTable(cmbTxFrqTable1.SelectedIndex - 1))

            ' In this combo the wideband box follows the model region, checked for CAN or BC,
            ' rather than the table's bandwidth entry, and it is locked while a table frequency is
            ' chosen.
            If CAN Or BC Then
                chkWidebandINPUT.Checked = True
            Else
                chkWidebandINPUT.Checked = False
            End If
            chkWidebandINPUT.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Stores the final index even when it is -1 (no selection), unlike the Leave handlers of the
    ''' _2 and _3 combos.
    ''' </summary>
    Private Sub cmbTxFrqTable1_Leave(sender As Object, e As EventArgs) Handles cmbTxFrqTable1.Leave
        freqset = cmbTxFrqTable1.SelectedIndex
    End Sub


    Private Sub cmbTxFrqTable1_2_Enter(sender As Object, e As EventArgs) Handles cmbTxFrqTable1_2.Enter
        freqset = cmbTxFrqTable1_2.SelectedIndex
    End Sub

    Private Sub cmbTxFrqTable1_2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxFrqTable1_2.SelectedIndexChanged

        If Loading Then Exit Sub

        If cmbTxFrqTable1_2.SelectedIndex = 0 Then
            ' CAN_GMRS also refuses index 0 here, and the wideband box is editable only when index
            ' 0 is accepted.
            If MURS Or LiteProg Or CAN_GMRS Then
                cmbTxFrqTable1_2.SelectedIndex = freqset
                chkWidebandINPUT_2.Enabled = False
            Else
                chkWidebandINPUT_2.Enabled = True
            End If
        Else
            rtbTxFreq1_2.Text = FormatFreq(RadioData.FreqTable(cmbTxFrqTable1_2.SelectedIndex - 1))
            ' The box is checked when the BWTable entry for the chosen frequency is 0; for
            ' example, a zero at BWTable(4) checks it when item 5 is picked.
            chkWidebandINPUT_2.Checked = IIf(RadioData.BWTable(cmbTxFrqTable1_2.SelectedIndex - 1) = 0, True, False)
            chkWidebandINPUT_2.Enabled = False
        End If
    End Sub

    Private Sub cmbTxFrqTable1_2_Leave(sender As Object, e As EventArgs) Handles cmbTxFrqTable1_2.Leave
        ' A negative index (no selection) leaves freqset unchanged.
        If cmbTxFrqTable1_2.SelectedIndex < 0 Then
            Exit Sub
        Else
            freqset = cmbTxFrqTable1_2.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Uses its own freqset_3, so this combo's fallback does not depend on the other combos, and a
    ''' negative index is never stored.
    ''' </summary>
    Private Sub cmbTxFrqTable1_3_Enter(sender As Object, e As EventArgs) Handles cmbTxFrqTable1_3.Enter
        If Not cmbTxFrqTable1_3.SelectedIndex < 0 Then
            freqset_3 = cmbTxFrqTable1_3.SelectedIndex
        End If
    End Sub

    Private Sub cmbTxFrqTable1_3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxFrqTable1_3.SelectedIndexChanged
        If Loading Then Exit Sub

        If cmbTxFrqTable1_3.SelectedIndex = 0 Then
            If MURS Or LiteProg Or CAN_GMRS Then
                cmbTxFrqTable1_3.SelectedIndex = freqset_3
                chkWidebandINPUT_3.Enabled = False
            Else
                chkWidebandINPUT_3.Enabled = True
            End If
        Else
            rtbTxFreq1_3.Text = FormatFreq(RadioData.FreqTable(cmbTxFrqTable1_3.SelectedIndex - 1))

            ' Gives cmbTxScc1_3 a selection when it has none, once a table frequency is chosen.
            If cmbTxScc1_3.SelectedIndex < 0 Then cmbTxScc1_3.SelectedIndex = 0

            chkWidebandINPUT_3.Checked = IIf(RadioData.BWTable(cmbTxFrqTable1_3.SelectedIndex - 1) = 0, True, False)
            chkWidebandINPUT_3.Enabled = False
        End If

    End Sub

    Private Sub cmbTxFrqTable1_3_Leave(sender As Object, e As EventArgs) Handles cmbTxFrqTable1_3.Leave
        If cmbTxFrqTable1_3.SelectedIndex < 0 Then
            Exit Sub
        Else
            freqset_3 = cmbTxFrqTable1_3.SelectedIndex
        End If

    End Sub

    Private Sub cmbTxFrqTablePwr_Enter(sender As Object, e As EventArgs) Handles cmbTxFrqTablePwr.Enter
        freqset = cmbTxFrqTablePwr.SelectedIndex
    End Sub


    ''' <summary>
    ''' Has no Loading check, so it also runs when code sets the index while the form is being
    ''' filled.
    ''' </summary>
    Private Sub cmbTxFrqTablePwr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTxFrqTablePwr.SelectedIndexChanged
        If cmbTxFrqTablePwr.SelectedIndex = 0 Then
            If MURS Or LiteProg Then cmbTxFrqTablePwr.SelectedIndex = freqset
        Else
            rtbTxFreqPwr.Text = FormatFreq(RadioData.FreqTable(cmbTxFrqTablePwr.SelectedIndex - 1))

            If CAN Or BC Then
                chkWidebandPWR.Checked = True
            Else
                chkWidebandPWR.Checked = False
            End If
            chkWidebandPWR.Enabled = False
        End If
    End Sub

    Private Sub cmbTxFrqTablePwr_Leave(sender As Object, e As EventArgs) Handles cmbTxFrqTablePwr.Leave
        freqset = cmbTxFrqTablePwr.SelectedIndex
    End Sub

#End Region

#Region "Program Form"

    ''' <summary>
    ''' Form and grid setup run before any data load. ChanIndex is a shared field set before each
    ''' load and UpdateGrid pair, so each pair runs with the value set just before it: 1 to 4 go
    ''' with Load_Input_Data and 5 with Load_Power_Data.
    ''' </summary>
    Public Sub LoadMainFormData()
        SetUpForm()
        SetupGrid()
        LoadRadioOpt()

        ChanIndex = 1
        Load_Input_Data()
        UpdateGrid()

        ChanIndex = 2
        Load_Input_Data()
        UpdateGrid()

        ChanIndex = 3
        Load_Input_Data()
        UpdateGrid()

        ChanIndex = 4
        Load_Input_Data()
        UpdateGrid()

        ChanIndex = 5
        Load_Power_Data()
        UpdateGrid()

        Load_Selcall_Data()
        Load_Alingment_Data()
    End Sub

    ''' <summary>
    ''' Reads EscalatePlus, which ModelProperties sets only for fwrev 32.52 and above, so
    ''' ModelProperties must run first for these controls to match the firmware.
    ''' </summary>
    Public Sub LoadMainFormData2()
        gbMain_2.Visible = True

        If EscalatePlus = True Then
            chkShortAlertTone1_2.Enabled = True
            chkEscalateEn.Enabled = True
            lblTimeBetweenMsgESC.Enabled = True
            cmbTimeBetweenMsgESC.Enabled = True
            cmbEscMsgOn.Enabled = True
            lblEscMsgOn.Enabled = True
            cmdRecPwrFail_2.Enabled = True
            cmdPlayPwrFail_2.Enabled = True
            rtb_PwrFail_Time_2.Enabled = True
            lblPowerFail_2.Enabled = True
        Else
            chkShortAlertTone1_2.Enabled = False
            chkEscalateEn.Enabled = False
            lblTimeBetweenMsgESC.Enabled = False
            cmbTimeBetweenMsgESC.Enabled = False
            cmbEscMsgOn.Enabled = False
            lblEscMsgOn.Enabled = False
            cmdRecPwrFail_2.Enabled = False
            cmdPlayPwrFail_2.Enabled = False
            rtb_PwrFail_Time_2.Enabled = False
            lblPowerFail_2.Enabled = False
        End If

        Load_Expanded_Data()
        Load_Selcall_Data()
        Load_Alingment_Data()
    End Sub


    ''' <summary>
    ''' Fills the alignment boxes from currAlignmentData and the DTMF timing boxes from
    ''' RadioData.DTMFCodeTable; numeric values reach Text through implicit conversion.
    ''' </summary>
    Public Sub Load_Alingment_Data()

        '********     ALIGNMENT DATA     ********************
        txtAlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        rtb_AlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
        ' Shows how far FREF1 is from 255: FREF1 250 shows 5, and 255 shows 0.
        rtbAlignFreq.Text = Math.Abs(currAlignmentData.FREF1 - 255)
        rtbAlignFreq.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignFreq.BackColor = Color.White
        rtbAlignFreq.ForeColor = Color.Black

        rtbAdj_W_Voice_Dev.Text = currAlignmentData.WVDEV
        rtbAdj_N_Voice_Dev.Text = currAlignmentData.NVDEV
        rtbNVQCDEV.Text = currAlignmentData.NVQCDEV
        rtbAdj_W_Voice_Dev.SelectionAlignment = HorizontalAlignment.Center
        rtbAdj_N_Voice_Dev.SelectionAlignment = HorizontalAlignment.Center
        rtbNVQCDEV.SelectionAlignment = HorizontalAlignment.Center

        rtbAlignSubAudWide.Text = currAlignmentData.WQCDEV
        rtbAlignSubAudNar.Text = currAlignmentData.NQCDEV
        rtbAlignSubAudWide.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignSubAudNar.SelectionAlignment = HorizontalAlignment.Center

        rtbAlignBal.Text = currAlignmentData.MODBAL
        rtbAlignBal.SelectionAlignment = HorizontalAlignment.Center

        rtbAlignHiPwr.Text = currAlignmentData.PWRH
        rtbAlignLowPwr.Text = currAlignmentData.PWRL
        rtbAlignHiPwr.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignLowPwr.SelectionAlignment = HorizontalAlignment.Center

        rtbAlign_W_DTMF.Text = currAlignmentData.WDTMFDEV
        rtbAlign_W_DTMF.SelectionAlignment = HorizontalAlignment.Center
        rtbAlign_N_DTMF.Text = currAlignmentData.NDTMFDEV
        rtbAlign_N_DTMF.SelectionAlignment = HorizontalAlignment.Center

        ' Timing bytes are scaled by 1000/32 and truncated: 16 gives 500 and 254 gives Int(7937.5)
        ' = 7937. The value 255 is handled separately and shows 8000 instead of the 7968 the
        ' formula would give.
        If RadioData.DTMFCodeTable.DtmfDel = 255 Then
            rtbDtmfDel.Text = "8000"
        Else
            rtbDtmfDel.Text = Int(RadioData.DTMFCodeTable.DtmfDel / 32 * 1000).ToString
        End If
        rtbDtmfDel.SelectionAlignment = HorizontalAlignment.Center

        If RadioData.DTMFCodeTable.DtmfOn = 255 Then
            rtbDtmfOn.Text = "8000"
        Else
            rtbDtmfOn.Text = Int(RadioData.DTMFCodeTable.DtmfOn / 32 * 1000).ToString
        End If
        rtbDtmfOn.SelectionAlignment = HorizontalAlignment.Center

        If RadioData.DTMFCodeTable.DtmfOff = 255 Then
            rtbDtmfOff.Text = "8000"
        Else
            rtbDtmfOff.Text = Int(RadioData.DTMFCodeTable.DtmfOff / 32 * 1000).ToString
        End If
        rtbDtmfOff.SelectionAlignment = HorizontalAlignment.Center
        '********    End Alignment   *************

    End Sub

#End Region

#Region "Reset Form"
    ''' <summary>
    ''' Puts RestoreAlignmentData back into the boxes that Load_Alingment_Data fills, but leaves the
    ''' DTMF timing text and the box colours unchanged, and then calls Program_Align.
    ''' </summary>
    Public Sub Restore_Alingment_Data()

        '********     ALIGNMENT DATA     ********************
        txtAlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        rtb_AlignFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignFreq.Text = Math.Abs(RestoreAlignmentData.FREF1 - 255)

        rtbAdj_W_Voice_Dev.Text = RestoreAlignmentData.WVDEV
        rtbAdj_N_Voice_Dev.Text = RestoreAlignmentData.NVDEV
        rtbNVQCDEV.Text = RestoreAlignmentData.NVQCDEV

        rtbAlignSubAudWide.Text = RestoreAlignmentData.WQCDEV
        rtbAlignSubAudNar.Text = RestoreAlignmentData.NQCDEV
        rtbAlignBal.Text = RestoreAlignmentData.MODBAL
        rtbAlignHiPwr.Text = RestoreAlignmentData.PWRH
        rtbAlignLowPwr.Text = RestoreAlignmentData.PWRL

        rtbAlign_W_DTMF.Text = RestoreAlignmentData.WDTMFDEV
        rtbAlign_N_DTMF.Text = RestoreAlignmentData.NDTMFDEV
        '********    End Alignment   *************

        rtbAlignFreq.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignHiPwr.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignLowPwr.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignBal.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignSubAudWide.SelectionAlignment = HorizontalAlignment.Center
        rtbAlignSubAudNar.SelectionAlignment = HorizontalAlignment.Center
        rtbAdj_W_Voice_Dev.SelectionAlignment = HorizontalAlignment.Center
        rtbAdj_N_Voice_Dev.SelectionAlignment = HorizontalAlignment.Center
        rtbNVQCDEV.SelectionAlignment = HorizontalAlignment.Center
        rtbAlign_W_DTMF.SelectionAlignment = HorizontalAlignment.Center
        rtbAlign_N_DTMF.SelectionAlignment = HorizontalAlignment.Center
        rtbDtmfDel.SelectionAlignment = HorizontalAlignment.Center
        rtbDtmfOff.SelectionAlignment = HorizontalAlignment.Center
        rtbDtmfOn.SelectionAlignment = HorizontalAlignment.Center

        ' Runs only after every alignment box has been refilled with the restored values.
        Program_Align()


    End Sub
#End Region


End Class
