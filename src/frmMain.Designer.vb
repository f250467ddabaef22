Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Flash = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.USB1 = New SimpleUSB.SimpleUSB()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mfilePrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadRadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramRadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TerminalModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpgradeFirmwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.PTuneRadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioPersonalityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelcallMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.RQAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Input1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Input2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Input3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Input4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MessagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRENVERAUserManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRQAUserManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewAboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbMain = New System.Windows.Forms.GroupBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rtbCustID = New System.Windows.Forms.RichTextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.col_Input_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Input_2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Input_3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Input_4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Pwr_Opt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbMsgCfg = New System.Windows.Forms.GroupBox()
        Me.lblNumInp = New System.Windows.Forms.Label()
        Me.cmbNumInp = New System.Windows.Forms.ComboBox()
        Me.gbPlaySingMsg = New System.Windows.Forms.GroupBox()
        Me.chkSing_Both_1 = New System.Windows.Forms.CheckBox()
        Me.chkSing_Both_2 = New System.Windows.Forms.CheckBox()
        Me.chkSing_Both_3 = New System.Windows.Forms.CheckBox()
        Me.chkSing_Both_4 = New System.Windows.Forms.CheckBox()
        Me.pnlMsgGroups = New System.Windows.Forms.Panel()
        Me.rbGroupA = New System.Windows.Forms.RadioButton()
        Me.rbGroupB = New System.Windows.Forms.RadioButton()
        Me.rbGroupAB = New System.Windows.Forms.RadioButton()
        Me.lblMsgLength = New System.Windows.Forms.Label()
        Me.rtbGrpMsgLen = New System.Windows.Forms.RichTextBox()
        Me.lblsec2 = New System.Windows.Forms.Label()
        Me.gbPowerStrobe = New System.Windows.Forms.GroupBox()
        Me.rbPS250ms = New System.Windows.Forms.RadioButton()
        Me.rbPS1s = New System.Windows.Forms.RadioButton()
        Me.rbPS = New System.Windows.Forms.RadioButton()
        Me.lblMsgDlyTX = New System.Windows.Forms.Label()
        Me.rtbMsgDlyTX = New System.Windows.Forms.RichTextBox()
        Me.txtMsgDlyTX = New System.Windows.Forms.TextBox()
        Me.lblsec = New System.Windows.Forms.Label()
        Me.chkSupressMsg = New System.Windows.Forms.CheckBox()
        Me.chkAppPwrBattMsg = New System.Windows.Forms.CheckBox()
        Me.chkEPFAFB = New System.Windows.Forms.CheckBox()
        Me.chkLBFAFB = New System.Windows.Forms.CheckBox()
        Me.chkEnLocMsg = New System.Windows.Forms.CheckBox()
        Me.gbMain_2 = New System.Windows.Forms.GroupBox()
        Me.gbFreq_2 = New System.Windows.Forms.GroupBox()
        Me.lblTblFreq_2 = New System.Windows.Forms.Label()
        Me.cmbTxFrqTable1_2 = New System.Windows.Forms.ComboBox()
        Me.lblTX_Freq_2 = New System.Windows.Forms.Label()
        Me.rtbTxFreq1_2 = New System.Windows.Forms.RichTextBox()
        Me.lblHz_2 = New System.Windows.Forms.Label()
        Me.chkWidebandINPUT_2 = New System.Windows.Forms.CheckBox()
        Me.lblQC_2 = New System.Windows.Forms.Label()
        Me.cmbTxScc1_2 = New System.Windows.Forms.ComboBox()
        Me.chkQCEncodePol1_2 = New System.Windows.Forms.CheckBox()
        Me.chkTXAlertTone1_2 = New System.Windows.Forms.CheckBox()
        Me.pnlAlertTone_2 = New System.Windows.Forms.Panel()
        Me.rbAlertToneHigh_2 = New System.Windows.Forms.RadioButton()
        Me.rbAlertToneLow_2 = New System.Windows.Forms.RadioButton()
        Me.chkShortAlertTone1_2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbDTMF1_2 = New System.Windows.Forms.RadioButton()
        Me.rbSelcall1_2 = New System.Windows.Forms.RadioButton()
        Me.rbANINone1_2 = New System.Windows.Forms.RadioButton()
        Me.flpANI_2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlDTMF_1cl_2 = New System.Windows.Forms.Panel()
        Me.lblDTMF_1cl_2 = New System.Windows.Forms.Label()
        Me.rtbDTMF_1cl_2 = New System.Windows.Forms.RichTextBox()
        Me.pnllSelcall_1cl_2 = New System.Windows.Forms.Panel()
        Me.lblSelcall_1cl_2 = New System.Windows.Forms.Label()
        Me.rtbSelcall_1cl_2 = New System.Windows.Forms.RichTextBox()
        Me.pnlANINone1_2 = New System.Windows.Forms.Panel()
        Me.rtbANINone1_2 = New System.Windows.Forms.RichTextBox()
        Me.gbMessageRepeat_2 = New System.Windows.Forms.GroupBox()
        Me.lblRepMsgOnTx_2 = New System.Windows.Forms.Label()
        Me.lblNumMsgTxs_2 = New System.Windows.Forms.Label()
        Me.lblTimeBetnTxs_2 = New System.Windows.Forms.Label()
        Me.pnlMsgRepOpen_2 = New System.Windows.Forms.Panel()
        Me.lblMsgRepReset_2 = New System.Windows.Forms.Label()
        Me.cmbRepeatPhraseOP1_2 = New System.Windows.Forms.ComboBox()
        Me.pnlMsgRepClose_2 = New System.Windows.Forms.Panel()
        Me.lblMsgRepAssist_2 = New System.Windows.Forms.Label()
        Me.cmbRepeatPhraseCL1_2 = New System.Windows.Forms.ComboBox()
        Me.cmbRepeatMsgCL1_2 = New System.Windows.Forms.ComboBox()
        Me.cmbTimeBetweenMsgCL1_2 = New System.Windows.Forms.ComboBox()
        Me.gbVoiceMessages_2 = New System.Windows.Forms.GroupBox()
        Me.tlpVoiceMessages = New System.Windows.Forms.TableLayoutPanel()
        Me.lblVM_MaxRecTime = New System.Windows.Forms.Label()
        Me.lblVMReset_2 = New System.Windows.Forms.Label()
        Me.rtbOpen_Time1_2 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecordOpen1_2 = New System.Windows.Forms.Button()
        Me.cmdPlayOpen1_2 = New System.Windows.Forms.Button()
        Me.lblVMAssist_2 = New System.Windows.Forms.Label()
        Me.rtbClosed_Time1_2 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecordClosed1_2 = New System.Windows.Forms.Button()
        Me.cmdPlayClosed1_2 = New System.Windows.Forms.Button()
        Me.lbl_LoBat_Time_2 = New System.Windows.Forms.Label()
        Me.rtb_LoBat_Time_2 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoBat_2 = New System.Windows.Forms.Button()
        Me.cmdPlayLoBat_2 = New System.Windows.Forms.Button()
        Me.lblPowerFail_2 = New System.Windows.Forms.Label()
        Me.rtb_PwrFail_Time_2 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecPwrFail_2 = New System.Windows.Forms.Button()
        Me.cmdPlayPwrFail_2 = New System.Windows.Forms.Button()
        Me.chkPressNHoldRes_2 = New System.Windows.Forms.CheckBox()
        Me.chkPTTProgEn = New System.Windows.Forms.CheckBox()
        Me.chkLBFAFB_2 = New System.Windows.Forms.CheckBox()
        Me.lblMsgDlyTX_2 = New System.Windows.Forms.Label()
        Me.rtbMsgDlyTX_2 = New System.Windows.Forms.RichTextBox()
        Me.lblsec_2 = New System.Windows.Forms.Label()
        Me.lblEscMsgOn = New System.Windows.Forms.Label()
        Me.cmbEscMsgOn = New System.Windows.Forms.ComboBox()
        Me.lblTimeBetweenMsgESC = New System.Windows.Forms.Label()
        Me.cmbTimeBetweenMsgESC = New System.Windows.Forms.ComboBox()
        Me.chkEscalateEn = New System.Windows.Forms.CheckBox()
        Me.gbEscalateChannel = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbTxFrqTable1_3 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.rtbTxFreq1_3 = New System.Windows.Forms.RichTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.chkWidebandINPUT_3 = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbTxScc1_3 = New System.Windows.Forms.ComboBox()
        Me.chkQCEncodePol1_3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.pnlANISecondChannel = New System.Windows.Forms.Panel()
        Me.rbDTMF_ESC = New System.Windows.Forms.RadioButton()
        Me.rbSelcall_ESC = New System.Windows.Forms.RadioButton()
        Me.rbANINoneESC = New System.Windows.Forms.RadioButton()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlDTMF_ESC = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rtbDTMF_ESC = New System.Windows.Forms.RichTextBox()
        Me.pnllSelcall_ESC = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.rtbSelcall_ESC = New System.Windows.Forms.RichTextBox()
        Me.pnlANINoneESC = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.gbInput1 = New System.Windows.Forms.GroupBox()
        Me.lblInputNum = New System.Windows.Forms.Label()
        Me.gbFreq = New System.Windows.Forms.GroupBox()
        Me.lblTblFreq = New System.Windows.Forms.Label()
        Me.cmbTxFrqTable1 = New System.Windows.Forms.ComboBox()
        Me.lblTX_Freq = New System.Windows.Forms.Label()
        Me.rtbTxFreq1 = New System.Windows.Forms.RichTextBox()
        Me.lblMHz = New System.Windows.Forms.Label()
        Me.lblQC = New System.Windows.Forms.Label()
        Me.cmbTxScc1 = New System.Windows.Forms.ComboBox()
        Me.lblHz = New System.Windows.Forms.Label()
        Me.chkQCEncodePol1 = New System.Windows.Forms.CheckBox()
        Me.chkCompand1 = New System.Windows.Forms.CheckBox()
        Me.chkWidebandINPUT = New System.Windows.Forms.CheckBox()
        Me.chkTXAlertTone1 = New System.Windows.Forms.CheckBox()
        Me.gbAlertTone = New System.Windows.Forms.GroupBox()
        Me.pnlAlertTone = New System.Windows.Forms.Panel()
        Me.rbAlertToneHigh = New System.Windows.Forms.RadioButton()
        Me.rbAlertToneLow = New System.Windows.Forms.RadioButton()
        Me.gbInput1Type = New System.Windows.Forms.GroupBox()
        Me.rbContactClo1 = New System.Windows.Forms.RadioButton()
        Me.rbTermAlm1 = New System.Windows.Forms.RadioButton()
        Me.rbAnalog1 = New System.Windows.Forms.RadioButton()
        Me.rbKeyfob1 = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.gbAnalogSet1 = New System.Windows.Forms.GroupBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.rtbHiAnaSetPt1 = New System.Windows.Forms.RichTextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.rtbLoAnaSetPt1 = New System.Windows.Forms.RichTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rtbHyst1 = New System.Windows.Forms.RichTextBox()
        Me.gbLatching1 = New System.Windows.Forms.GroupBox()
        Me.rbLatchNone1 = New System.Windows.Forms.RadioButton()
        Me.rbLatchOpen1 = New System.Windows.Forms.RadioButton()
        Me.chkLatchOpen1 = New System.Windows.Forms.CheckBox()
        Me.rbLatchClosed1 = New System.Windows.Forms.RadioButton()
        Me.chkLatchClosed1 = New System.Windows.Forms.CheckBox()
        Me.chkPressNHoldRes = New System.Windows.Forms.CheckBox()
        Me.gbInOP1 = New System.Windows.Forms.GroupBox()
        Me.lblInputOpOpen = New System.Windows.Forms.Label()
        Me.lblInputOpReset = New System.Windows.Forms.Label()
        Me.lblInputOpKeyfobOp = New System.Windows.Forms.Label()
        Me.lblInputOpClosed = New System.Windows.Forms.Label()
        Me.lblInputOpAssist = New System.Windows.Forms.Label()
        Me.lblInputOpKeyfobCl = New System.Windows.Forms.Label()
        Me.pnlInOPOpen = New System.Windows.Forms.Panel()
        Me.cmbDebounceTimeOp1 = New System.Windows.Forms.ComboBox()
        Me.pnlInOPClosed = New System.Windows.Forms.Panel()
        Me.cmbDebounceTimeCl1 = New System.Windows.Forms.ComboBox()
        Me.gbANI1 = New System.Windows.Forms.GroupBox()
        Me.rbDTMF1 = New System.Windows.Forms.RadioButton()
        Me.rbSelcall1 = New System.Windows.Forms.RadioButton()
        Me.rbANINone1 = New System.Windows.Forms.RadioButton()
        Me.lblANIOpen = New System.Windows.Forms.Label()
        Me.lblANIReset = New System.Windows.Forms.Label()
        Me.lblANIKeyOp = New System.Windows.Forms.Label()
        Me.lblANIClosed = New System.Windows.Forms.Label()
        Me.lblANIAssist = New System.Windows.Forms.Label()
        Me.lblANIKeyCl = New System.Windows.Forms.Label()
        Me.pnlANIOpen = New System.Windows.Forms.Panel()
        Me.lblDTMF_1op = New System.Windows.Forms.Label()
        Me.rtbDTMF_1op = New System.Windows.Forms.RichTextBox()
        Me.lblSelcall_1op = New System.Windows.Forms.Label()
        Me.rtbSelcall_1op = New System.Windows.Forms.RichTextBox()
        Me.pnlANIClosed = New System.Windows.Forms.Panel()
        Me.lblDTMF_1cl = New System.Windows.Forms.Label()
        Me.rtbDTMF_1cl = New System.Windows.Forms.RichTextBox()
        Me.lblSelcall_1cl = New System.Windows.Forms.Label()
        Me.rtbSelcall_1cl = New System.Windows.Forms.RichTextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.lblRepMsgOnTx = New System.Windows.Forms.Label()
        Me.lblNumMsgTxs = New System.Windows.Forms.Label()
        Me.lblTimeBetnTxs = New System.Windows.Forms.Label()
        Me.lblMsgRepOp = New System.Windows.Forms.Label()
        Me.lblMsgRepReset = New System.Windows.Forms.Label()
        Me.lblMsgRepKeyfobOp = New System.Windows.Forms.Label()
        Me.lblMsgRepCl1 = New System.Windows.Forms.Label()
        Me.lblMsgRepAssist = New System.Windows.Forms.Label()
        Me.lblMsgRepKeyfobCl = New System.Windows.Forms.Label()
        Me.pnlMsgRepOpen = New System.Windows.Forms.Panel()
        Me.cmbRepeatPhraseOP1 = New System.Windows.Forms.ComboBox()
        Me.cmbRepeatMsgOP1 = New System.Windows.Forms.ComboBox()
        Me.cmbTimeBetweenMsgOP1 = New System.Windows.Forms.ComboBox()
        Me.pnlMsgRepClose = New System.Windows.Forms.Panel()
        Me.cmbRepeatPhraseCL1 = New System.Windows.Forms.ComboBox()
        Me.cmbRepeatMsgCL1 = New System.Windows.Forms.ComboBox()
        Me.cmbTimeBetweenMsgCL1 = New System.Windows.Forms.ComboBox()
        Me.gbVoiceMessages = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblVMOpen = New System.Windows.Forms.Label()
        Me.lblVMReset = New System.Windows.Forms.Label()
        Me.lblVMKeyfobOp = New System.Windows.Forms.Label()
        Me.lblVMClosed = New System.Windows.Forms.Label()
        Me.lblVMAssist = New System.Windows.Forms.Label()
        Me.lblVMKeyfobCl = New System.Windows.Forms.Label()
        Me.pnlVoiceMsgOpen = New System.Windows.Forms.Panel()
        Me.rtbMsgInp_1_Op_Rec = New System.Windows.Forms.RichTextBox()
        Me.rtbOpen_Time1 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecordOpen1 = New System.Windows.Forms.Button()
        Me.cmdPlayOpen1 = New System.Windows.Forms.Button()
        Me.pnlVoiceMsgClose = New System.Windows.Forms.Panel()
        Me.rtbMsgInp_1_Cl_Rec = New System.Windows.Forms.RichTextBox()
        Me.rtbClosed_Time1 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecordClosed1 = New System.Windows.Forms.Button()
        Me.cmdPlayClosed1 = New System.Windows.Forms.Button()
        Me.gbPower = New System.Windows.Forms.GroupBox()
        Me.lblPowOptions = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.cmbTxFrqTablePwr = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.rtbTxFreqPwr = New System.Windows.Forms.RichTextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.cmbTxSccPwr = New System.Windows.Forms.ComboBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.chkQCEncodePolPwr = New System.Windows.Forms.CheckBox()
        Me.chkCompandPwr = New System.Windows.Forms.CheckBox()
        Me.chkWidebandPWR = New System.Windows.Forms.CheckBox()
        Me.chkTXAlertTonePwr = New System.Windows.Forms.CheckBox()
        Me.gbAlertTonePwr = New System.Windows.Forms.GroupBox()
        Me.pnlAlertTonePwr = New System.Windows.Forms.Panel()
        Me.rbAlertToneHighPwr = New System.Windows.Forms.RadioButton()
        Me.rbAlertToneLowPwr = New System.Windows.Forms.RadioButton()
        Me.gbANIPower = New System.Windows.Forms.GroupBox()
        Me.rbDTMFPower = New System.Windows.Forms.RadioButton()
        Me.rbSelcallPower = New System.Windows.Forms.RadioButton()
        Me.rbANINonePower = New System.Windows.Forms.RadioButton()
        Me.lblDTMF_Power = New System.Windows.Forms.Label()
        Me.rtbDTMF_Power = New System.Windows.Forms.RichTextBox()
        Me.lblSelcall_Power = New System.Windows.Forms.Label()
        Me.rtbSelcall_Power = New System.Windows.Forms.RichTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.cmbRepeatPhrasePwr = New System.Windows.Forms.ComboBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.cmbTimeBetweenMsgPwr = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.rtbMsgLoBatRec = New System.Windows.Forms.RichTextBox()
        Me.rtb_LoBat_Time = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoBat = New System.Windows.Forms.Button()
        Me.cmdPlayLoBat = New System.Windows.Forms.Button()
        Me.lblPowerFail = New System.Windows.Forms.Label()
        Me.rtbMsgPwrFailRec = New System.Windows.Forms.RichTextBox()
        Me.rtb_PwrFail_Time = New System.Windows.Forms.RichTextBox()
        Me.cmdRecPwrFail = New System.Windows.Forms.Button()
        Me.cmdPlayPwrFail = New System.Windows.Forms.Button()
        Me.lblLoc1 = New System.Windows.Forms.Label()
        Me.rtbMsgLocRec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc1 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc1 = New System.Windows.Forms.Button()
        Me.pnlLoc1 = New System.Windows.Forms.Panel()
        Me.pnlLoc2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc2Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time2 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc2 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc3Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time3 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc3 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc3 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc4Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time4 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc4 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc4 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc5Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time5 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc5 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc5 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc6Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time6 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc6 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc6 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc7Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time7 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc7 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc7 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc8Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time8 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc8 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc8 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc9Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time9 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc9 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc9 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc10Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time10 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc10 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc10 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc11Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time11 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc11 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc11 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc12Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time12 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc12 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc12 = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc13Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time13 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc13 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc13 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc14Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time14 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc14 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc14 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.rtbMsgLoc15Rec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_Time15 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoc15 = New System.Windows.Forms.Button()
        Me.cmdPlayLoc15 = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.rtbMsgLocCCRec = New System.Windows.Forms.RichTextBox()
        Me.rtb_Loc_TimeCC = New System.Windows.Forms.RichTextBox()
        Me.cmdRecCleared = New System.Windows.Forms.Button()
        Me.cmdPlayCleared = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.gbterminal = New System.Windows.Forms.GroupBox()
        Me.rtbTerminal = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbReadEE = New System.Windows.Forms.RadioButton()
        Me.rbWriteEE = New System.Windows.Forms.RadioButton()
        Me.rbFirmVer = New System.Windows.Forms.RadioButton()
        Me.rtbFirmVer = New System.Windows.Forms.RichTextBox()
        Me.rbModel = New System.Windows.Forms.RadioButton()
        Me.rtbModel = New System.Windows.Forms.RichTextBox()
        Me.rbDumpEE = New System.Windows.Forms.RadioButton()
        Me.rb00 = New System.Windows.Forms.RadioButton()
        Me.rbSetChan = New System.Windows.Forms.RadioButton()
        Me.rbReadPot = New System.Windows.Forms.RadioButton()
        Me.rbReadPot2 = New System.Windows.Forms.RadioButton()
        Me.rbTermCmd = New System.Windows.Forms.RadioButton()
        Me.chkPTT2 = New System.Windows.Forms.CheckBox()
        Me.chkFeedThrough2 = New System.Windows.Forms.CheckBox()
        Me.txtPotDmp = New System.Windows.Forms.TextBox()
        Me.txtAlignFreq = New System.Windows.Forms.TextBox()
        Me.gbFlash = New System.Windows.Forms.GroupBox()
        Me.SetAddrBtn = New System.Windows.Forms.Button()
        Me.ReadFlashBtn = New System.Windows.Forms.Button()
        Me.WriteFlashBtn = New System.Windows.Forms.Button()
        Me.AddressRtb = New System.Windows.Forms.RichTextBox()
        Me.FlashDataRtb = New System.Windows.Forms.RichTextBox()
        Me.gbAlign = New System.Windows.Forms.GroupBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.rtb_AlignFreq = New System.Windows.Forms.RichTextBox()
        Me.lbluomAlignFreq = New System.Windows.Forms.Label()
        Me.gbAlignFrequency = New System.Windows.Forms.GroupBox()
        Me.rbAlignFreq = New System.Windows.Forms.RadioButton()
        Me.rtbAlignFreq = New System.Windows.Forms.RichTextBox()
        Me.txtFrequencyHLP = New System.Windows.Forms.TextBox()
        Me.gbAlignBalance = New System.Windows.Forms.GroupBox()
        Me.rbAlignBal = New System.Windows.Forms.RadioButton()
        Me.rtbAlignBal = New System.Windows.Forms.RichTextBox()
        Me.txtBalanceHLP = New System.Windows.Forms.TextBox()
        Me.gbAlignVoice = New System.Windows.Forms.GroupBox()
        Me.rbAdj_W_Voice_Dev = New System.Windows.Forms.RadioButton()
        Me.rtbAdj_W_Voice_Dev = New System.Windows.Forms.RichTextBox()
        Me.rbAdj_N_Voice_Dev = New System.Windows.Forms.RadioButton()
        Me.rtbAdj_N_Voice_Dev = New System.Windows.Forms.RichTextBox()
        Me.rbNVQCDEV = New System.Windows.Forms.RadioButton()
        Me.rtbNVQCDEV = New System.Windows.Forms.RichTextBox()
        Me.txtVoiceHLP = New System.Windows.Forms.TextBox()
        Me.gbAligntone = New System.Windows.Forms.GroupBox()
        Me.rbAlignWideQCDev = New System.Windows.Forms.RadioButton()
        Me.rtbAlignSubAudWide = New System.Windows.Forms.RichTextBox()
        Me.rbAlignNarQCDev = New System.Windows.Forms.RadioButton()
        Me.rtbAlignSubAudNar = New System.Windows.Forms.RichTextBox()
        Me.txtToneHLP = New System.Windows.Forms.TextBox()
        Me.gbAlignDTMF = New System.Windows.Forms.GroupBox()
        Me.rbAlign_W_DTMF = New System.Windows.Forms.RadioButton()
        Me.rtbAlign_W_DTMF = New System.Windows.Forms.RichTextBox()
        Me.rbAlign_N_DTMF = New System.Windows.Forms.RadioButton()
        Me.rtbAlign_N_DTMF = New System.Windows.Forms.RichTextBox()
        Me.rbDtmfDel = New System.Windows.Forms.RadioButton()
        Me.rtbDtmfDel = New System.Windows.Forms.RichTextBox()
        Me.rbDtmfOn = New System.Windows.Forms.RadioButton()
        Me.rtbDtmfOn = New System.Windows.Forms.RichTextBox()
        Me.rbDtmfOff = New System.Windows.Forms.RadioButton()
        Me.rtbDtmfOff = New System.Windows.Forms.RichTextBox()
        Me.txtDTMFHLP = New System.Windows.Forms.TextBox()
        Me.gbAlignPower = New System.Windows.Forms.GroupBox()
        Me.rbAlignHiPwr = New System.Windows.Forms.RadioButton()
        Me.rtbAlignHiPwr = New System.Windows.Forms.RichTextBox()
        Me.rbAlignLowPwr = New System.Windows.Forms.RadioButton()
        Me.rtbAlignLowPwr = New System.Windows.Forms.RichTextBox()
        Me.txtPowerHLP = New System.Windows.Forms.TextBox()
        Me.gbScroll = New System.Windows.Forms.GroupBox()
        Me.hsAlign = New System.Windows.Forms.HScrollBar()
        Me.cmdTune = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.cmdResetTune = New System.Windows.Forms.Button()
        Me.chkPTT = New System.Windows.Forms.CheckBox()
        Me.chkFeedThrough = New System.Windows.Forms.CheckBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.gbAlignSelect = New System.Windows.Forms.GroupBox()
        Me.cmdFrequency = New System.Windows.Forms.Button()
        Me.cmdBalance = New System.Windows.Forms.Button()
        Me.cmdVoice = New System.Windows.Forms.Button()
        Me.cmdTone = New System.Windows.Forms.Button()
        Me.cmdDTMF = New System.Windows.Forms.Button()
        Me.cmdPower = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.gbSelcall = New System.Windows.Forms.GroupBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.rtbIDCode0 = New System.Windows.Forms.RichTextBox()
        Me.lblhz0 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.rtbIDCode1 = New System.Windows.Forms.RichTextBox()
        Me.lblhz1 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.rtbIDCode2 = New System.Windows.Forms.RichTextBox()
        Me.lblhz2 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.rtbIDCode3 = New System.Windows.Forms.RichTextBox()
        Me.lblhz3 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.rtbIDCode4 = New System.Windows.Forms.RichTextBox()
        Me.lblhz4 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.rtbIDCode5 = New System.Windows.Forms.RichTextBox()
        Me.lblhz5 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.rtbIDCode6 = New System.Windows.Forms.RichTextBox()
        Me.lblhz6 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.rtbIDCode7 = New System.Windows.Forms.RichTextBox()
        Me.lblhz7 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.rtbIDCode8 = New System.Windows.Forms.RichTextBox()
        Me.lblhz8 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.rtbIDCode9 = New System.Windows.Forms.RichTextBox()
        Me.lblhz9 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.rtbIDCodeE = New System.Windows.Forms.RichTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.rtbIDDelay = New System.Windows.Forms.RichTextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.rtbIDDuration = New System.Windows.Forms.RichTextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.gbProgID = New System.Windows.Forms.GroupBox()
        Me.gbRadioID = New System.Windows.Forms.GroupBox()
        Me.lblFWRev = New System.Windows.Forms.Label()
        Me.lblSERIALN = New System.Windows.Forms.Label()
        Me.lblBoardSerNum = New System.Windows.Forms.Label()
        Me.lblEEDOM = New System.Windows.Forms.Label()
        Me.lblFCCID = New System.Windows.Forms.Label()
        Me.gbRFD = New System.Windows.Forms.GroupBox()
        Me.lblMaxFreq = New System.Windows.Forms.Label()
        Me.lblMinFreq = New System.Windows.Forms.Label()
        Me.lblAlignFreq = New System.Windows.Forms.Label()
        Me.gbPD = New System.Windows.Forms.GroupBox()
        Me.lblDLFW = New System.Windows.Forms.Label()
        Me.lblFingerCode = New System.Windows.Forms.Label()
        Me.rtbFinger = New System.Windows.Forms.RichTextBox()
        Me.gbDebug = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.gbStatus = New System.Windows.Forms.GroupBox()
        Me.lblProg = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.tlpOK_Cancel = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.gbMain.SuspendLayout()
        Me.gbMsgCfg.SuspendLayout()
        Me.gbPlaySingMsg.SuspendLayout()
        Me.pnlMsgGroups.SuspendLayout()
        Me.gbPowerStrobe.SuspendLayout()
        Me.gbMain_2.SuspendLayout()
        Me.gbFreq_2.SuspendLayout()
        Me.pnlAlertTone_2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.flpANI_2.SuspendLayout()
        Me.pnlDTMF_1cl_2.SuspendLayout()
        Me.pnllSelcall_1cl_2.SuspendLayout()
        Me.pnlANINone1_2.SuspendLayout()
        Me.gbMessageRepeat_2.SuspendLayout()
        Me.pnlMsgRepOpen_2.SuspendLayout()
        Me.pnlMsgRepClose_2.SuspendLayout()
        Me.gbVoiceMessages_2.SuspendLayout()
        Me.tlpVoiceMessages.SuspendLayout()
        Me.gbEscalateChannel.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.pnlANISecondChannel.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.pnlDTMF_ESC.SuspendLayout()
        Me.pnllSelcall_ESC.SuspendLayout()
        Me.pnlANINoneESC.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.gbInput1.SuspendLayout()
        Me.gbFreq.SuspendLayout()
        Me.gbAlertTone.SuspendLayout()
        Me.pnlAlertTone.SuspendLayout()
        Me.gbInput1Type.SuspendLayout()
        Me.gbAnalogSet1.SuspendLayout()
        Me.gbLatching1.SuspendLayout()
        Me.gbInOP1.SuspendLayout()
        Me.pnlInOPOpen.SuspendLayout()
        Me.pnlInOPClosed.SuspendLayout()
        Me.gbANI1.SuspendLayout()
        Me.pnlANIOpen.SuspendLayout()
        Me.pnlANIClosed.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.pnlMsgRepOpen.SuspendLayout()
        Me.pnlMsgRepClose.SuspendLayout()
        Me.gbVoiceMessages.SuspendLayout()
        Me.pnlVoiceMsgOpen.SuspendLayout()
        Me.pnlVoiceMsgClose.SuspendLayout()
        Me.gbPower.SuspendLayout()
        Me.gbAlertTonePwr.SuspendLayout()
        Me.pnlAlertTonePwr.SuspendLayout()
        Me.gbANIPower.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.pnlLoc1.SuspendLayout()
        Me.pnlLoc2.SuspendLayout()
        Me.gbterminal.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbFlash.SuspendLayout()
        Me.gbAlign.SuspendLayout()
        Me.gbAlignFrequency.SuspendLayout()
        Me.gbAlignBalance.SuspendLayout()
        Me.gbAlignVoice.SuspendLayout()
        Me.gbAligntone.SuspendLayout()
        Me.gbAlignDTMF.SuspendLayout()
        Me.gbAlignPower.SuspendLayout()
        Me.gbScroll.SuspendLayout()
        Me.gbAlignSelect.SuspendLayout()
        Me.gbSelcall.SuspendLayout()
        Me.gbProgID.SuspendLayout()
        Me.gbRadioID.SuspendLayout()
        Me.gbRFD.SuspendLayout()
        Me.gbPD.SuspendLayout()
        Me.gbDebug.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gbStatus.SuspendLayout()
        Me.tlpOK_Cancel.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFileToolStripMenuItem, Me.SaveFileToolStripMenuItem, Me.ToolStripMenuItem1, Me.PrintToolStripMenuItem, Me.mfilePrintPreview, Me.ToolStripMenuItem2, Me.QuitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        Me.OpenFileToolStripMenuItem.Name = "OpenFileToolStripMenuItem"
        Me.OpenFileToolStripMenuItem.Text = "&Open File..."
        Me.SaveFileToolStripMenuItem.Enabled = False
        Me.SaveFileToolStripMenuItem.Name = "SaveFileToolStripMenuItem"
        Me.SaveFileToolStripMenuItem.Text = "&Save File..."
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.PrintToolStripMenuItem.Enabled = False
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.mfilePrintPreview.Enabled = False
        Me.mfilePrintPreview.Name = "mfilePrintPreview"
        Me.mfilePrintPreview.Text = "Print Pre&view"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.Text = "&Quit"
        Me.RadioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadRadioToolStripMenuItem, Me.ProgramRadioToolStripMenuItem, Me.ToolStripMenuItem3, Me.TerminalModeToolStripMenuItem, Me.UpgradeFirmwareToolStripMenuItem, Me.ToolStripMenuItem4, Me.PTuneRadioToolStripMenuItem, Me.DebugToolStripMenuItem})
        Me.RadioToolStripMenuItem.Name = "RadioToolStripMenuItem"
        Me.RadioToolStripMenuItem.Text = "&Radio"
        Me.ReadRadioToolStripMenuItem.Enabled = False
        Me.ReadRadioToolStripMenuItem.Name = "ReadRadioToolStripMenuItem"
        Me.ReadRadioToolStripMenuItem.Text = "&Read Radio"
        Me.ProgramRadioToolStripMenuItem.Enabled = False
        Me.ProgramRadioToolStripMenuItem.Name = "ProgramRadioToolStripMenuItem"
        Me.ProgramRadioToolStripMenuItem.Text = "&Program Radio"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.TerminalModeToolStripMenuItem.Enabled = False
        Me.TerminalModeToolStripMenuItem.Name = "TerminalModeToolStripMenuItem"
        Me.TerminalModeToolStripMenuItem.Text = "&Terminal Mode"
        Me.UpgradeFirmwareToolStripMenuItem.Enabled = False
        Me.UpgradeFirmwareToolStripMenuItem.Name = "UpgradeFirmwareToolStripMenuItem"
        Me.UpgradeFirmwareToolStripMenuItem.Text = "&Upgrade Firmware"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.PTuneRadioToolStripMenuItem.Enabled = False
        Me.PTuneRadioToolStripMenuItem.Name = "PTuneRadioToolStripMenuItem"
        Me.PTuneRadioToolStripMenuItem.Text = "PT&une Radio"
        Me.DebugToolStripMenuItem.Enabled = False
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.Text = "&Debug"
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RadioPersonalityToolStripMenuItem, Me.ProgramIDToolStripMenuItem, Me.SelcallMenuItem, Me.ToolStripMenuItem5, Me.RQAToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Text = "&Edit"
        Me.RadioPersonalityToolStripMenuItem.Name = "RadioPersonalityToolStripMenuItem"
        Me.RadioPersonalityToolStripMenuItem.Text = "Radio &Personality"
        Me.ProgramIDToolStripMenuItem.Enabled = False
        Me.ProgramIDToolStripMenuItem.Name = "ProgramIDToolStripMenuItem"
        Me.ProgramIDToolStripMenuItem.Text = "Program &ID"
        Me.SelcallMenuItem.Enabled = False
        Me.SelcallMenuItem.Name = "SelcallMenuItem"
        Me.SelcallMenuItem.Text = "&Selcall"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.RQAToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Input1ToolStripMenuItem, Me.Input2ToolStripMenuItem, Me.Input3ToolStripMenuItem, Me.Input4ToolStripMenuItem, Me.MessagesToolStripMenuItem})
        Me.RQAToolStripMenuItem.Name = "RQAToolStripMenuItem"
        Me.RQAToolStripMenuItem.Text = "RQA"
        Me.RQAToolStripMenuItem.Visible = False
        Me.Input1ToolStripMenuItem.Name = "Input1ToolStripMenuItem"
        Me.Input1ToolStripMenuItem.Text = "Input 1"
        Me.Input2ToolStripMenuItem.Name = "Input2ToolStripMenuItem"
        Me.Input2ToolStripMenuItem.Text = "Input 2"
        Me.Input3ToolStripMenuItem.Name = "Input3ToolStripMenuItem"
        Me.Input3ToolStripMenuItem.Text = "Input 3"
        Me.Input4ToolStripMenuItem.Name = "Input4ToolStripMenuItem"
        Me.Input4ToolStripMenuItem.Text = "Input 4"
        Me.MessagesToolStripMenuItem.Name = "MessagesToolStripMenuItem"
        Me.MessagesToolStripMenuItem.Text = "Messages"
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewHelpToolStripMenuItem, Me.tsmRENVERAUserManual, Me.tsmRQAUserManual, Me.ToolStripSeparator1, Me.ViewAboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "&Help"
        Me.ViewHelpToolStripMenuItem.Enabled = False
        Me.ViewHelpToolStripMenuItem.Name = "ViewHelpToolStripMenuItem"
        Me.ViewHelpToolStripMenuItem.Text = "View &Help"
        Me.tsmRENVERAUserManual.Name = "tsmRENVERAUserManual"
        Me.tsmRENVERAUserManual.Text = "RENVERA User Manual"
        Me.tsmRQAUserManual.Name = "tsmRQAUserManual"
        Me.tsmRQAUserManual.Text = "RQA User Manual"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ViewAboutToolStripMenuItem.Name = "ViewAboutToolStripMenuItem"
        Me.ViewAboutToolStripMenuItem.Text = "&About..."
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RadioToolStripMenuItem, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.Text = "DisConnected"
        Me.gbMain.Controls.Add(Me.lblModel)
        Me.gbMain.Controls.Add(Me.Label11)
        Me.gbMain.Controls.Add(Me.rtbCustID)
        Me.gbMain.Controls.Add(Me.DataGridView1)
        Me.gbMain.Controls.Add(Me.gbMsgCfg)
        Me.gbMain.Controls.Add(Me.gbPowerStrobe)
        Me.gbMain.Controls.Add(Me.lblMsgDlyTX)
        Me.gbMain.Controls.Add(Me.rtbMsgDlyTX)
        Me.gbMain.Controls.Add(Me.txtMsgDlyTX)
        Me.gbMain.Controls.Add(Me.lblsec)
        Me.gbMain.Controls.Add(Me.chkSupressMsg)
        Me.gbMain.Controls.Add(Me.chkAppPwrBattMsg)
        Me.gbMain.Controls.Add(Me.chkEPFAFB)
        Me.gbMain.Controls.Add(Me.chkLBFAFB)
        Me.gbMain.Controls.Add(Me.chkEnLocMsg)
        Me.gbMain.Location = New System.Drawing.Point(2, 54)
        Me.gbMain.Name = "gbMain"
        Me.gbMain.Size = New System.Drawing.Size(996, 596)
        Me.gbMain.Visible = False
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(12, 20)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(40, 13)
        Me.lblModel.Text = "Model:"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.Text = "Customer ID:"
        Me.rtbCustID.Enabled = False
        Me.rtbCustID.Location = New System.Drawing.Point(110, 43)
        Me.rtbCustID.MaxLength = 35
        Me.rtbCustID.Multiline = False
        Me.rtbCustID.Name = "rtbCustID"
        Me.rtbCustID.Size = New System.Drawing.Size(300, 20)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Input_1, Me.col_Input_2, Me.col_Input_3, Me.col_Input_4, Me.col_Pwr_Opt})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 72)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidth = 250
        Me.DataGridView1.Size = New System.Drawing.Size(702, 516)
        Me.col_Input_1.HeaderText = "Input 1"
        Me.col_Input_1.Name = "col_Input_1"
        Me.col_Input_1.ReadOnly = True
        Me.col_Input_1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Input_1.Width = 85
        Me.col_Input_2.HeaderText = "Input 2"
        Me.col_Input_2.Name = "col_Input_2"
        Me.col_Input_2.ReadOnly = True
        Me.col_Input_2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Input_2.Width = 85
        Me.col_Input_3.HeaderText = "Input 3"
        Me.col_Input_3.Name = "col_Input_3"
        Me.col_Input_3.ReadOnly = True
        Me.col_Input_3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Input_3.Width = 85
        Me.col_Input_4.HeaderText = "Input 4"
        Me.col_Input_4.Name = "col_Input_4"
        Me.col_Input_4.ReadOnly = True
        Me.col_Input_4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Input_4.Width = 85
        Me.col_Pwr_Opt.HeaderText = "Power Options"
        Me.col_Pwr_Opt.Name = "col_Pwr_Opt"
        Me.col_Pwr_Opt.ReadOnly = True
        Me.col_Pwr_Opt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_Pwr_Opt.Width = 95
        Me.gbMsgCfg.Controls.Add(Me.lblNumInp)
        Me.gbMsgCfg.Controls.Add(Me.cmbNumInp)
        Me.gbMsgCfg.Controls.Add(Me.gbPlaySingMsg)
        Me.gbMsgCfg.Controls.Add(Me.pnlMsgGroups)
        Me.gbMsgCfg.Location = New System.Drawing.Point(720, 14)
        Me.gbMsgCfg.Name = "gbMsgCfg"
        Me.gbMsgCfg.Size = New System.Drawing.Size(268, 164)
        Me.gbMsgCfg.Text = "Message Configuration"
        Me.lblNumInp.AutoSize = True
        Me.lblNumInp.Location = New System.Drawing.Point(9, 23)
        Me.lblNumInp.Name = "lblNumInp"
        Me.lblNumInp.Size = New System.Drawing.Size(100, 13)
        Me.lblNumInp.Text = "Number of inputs"
        Me.cmbNumInp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumInp.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmbNumInp.Location = New System.Drawing.Point(160, 20)
        Me.cmbNumInp.Name = "cmbNumInp"
        Me.cmbNumInp.Size = New System.Drawing.Size(60, 21)
        Me.gbPlaySingMsg.Controls.Add(Me.chkSing_Both_1)
        Me.gbPlaySingMsg.Controls.Add(Me.chkSing_Both_2)
        Me.gbPlaySingMsg.Controls.Add(Me.chkSing_Both_3)
        Me.gbPlaySingMsg.Controls.Add(Me.chkSing_Both_4)
        Me.gbPlaySingMsg.Location = New System.Drawing.Point(9, 54)
        Me.gbPlaySingMsg.Name = "gbPlaySingMsg"
        Me.gbPlaySingMsg.Size = New System.Drawing.Size(250, 100)
        Me.gbPlaySingMsg.Text = "Play Single Message"
        Me.chkSing_Both_1.AutoSize = True
        Me.chkSing_Both_1.Location = New System.Drawing.Point(12, 24)
        Me.chkSing_Both_1.Name = "chkSing_Both_1"
        Me.chkSing_Both_1.Size = New System.Drawing.Size(66, 17)
        Me.chkSing_Both_1.Text = "Input 1"
        Me.chkSing_Both_2.AutoSize = True
        Me.chkSing_Both_2.Location = New System.Drawing.Point(130, 24)
        Me.chkSing_Both_2.Name = "chkSing_Both_2"
        Me.chkSing_Both_2.Size = New System.Drawing.Size(66, 17)
        Me.chkSing_Both_2.Text = "Input 2"
        Me.chkSing_Both_3.AutoSize = True
        Me.chkSing_Both_3.Location = New System.Drawing.Point(12, 56)
        Me.chkSing_Both_3.Name = "chkSing_Both_3"
        Me.chkSing_Both_3.Size = New System.Drawing.Size(66, 17)
        Me.chkSing_Both_3.Text = "Input 3"
        Me.chkSing_Both_4.AutoSize = True
        Me.chkSing_Both_4.Location = New System.Drawing.Point(130, 56)
        Me.chkSing_Both_4.Name = "chkSing_Both_4"
        Me.chkSing_Both_4.Size = New System.Drawing.Size(66, 17)
        Me.chkSing_Both_4.Text = "Input 4"
        Me.pnlMsgGroups.Controls.Add(Me.rbGroupA)
        Me.pnlMsgGroups.Controls.Add(Me.rbGroupB)
        Me.pnlMsgGroups.Controls.Add(Me.rbGroupAB)
        Me.pnlMsgGroups.Controls.Add(Me.lblMsgLength)
        Me.pnlMsgGroups.Controls.Add(Me.rtbGrpMsgLen)
        Me.pnlMsgGroups.Controls.Add(Me.lblsec2)
        Me.pnlMsgGroups.Location = New System.Drawing.Point(9, 54)
        Me.pnlMsgGroups.Name = "pnlMsgGroups"
        Me.pnlMsgGroups.Size = New System.Drawing.Size(250, 100)
        Me.pnlMsgGroups.Visible = False
        Me.rbGroupA.AutoSize = True
        Me.rbGroupA.Location = New System.Drawing.Point(6, 8)
        Me.rbGroupA.Name = "rbGroupA"
        Me.rbGroupA.Size = New System.Drawing.Size(66, 17)
        Me.rbGroupA.Text = "Group A"
        Me.rbGroupB.AutoSize = True
        Me.rbGroupB.Location = New System.Drawing.Point(6, 38)
        Me.rbGroupB.Name = "rbGroupB"
        Me.rbGroupB.Size = New System.Drawing.Size(66, 17)
        Me.rbGroupB.Text = "Group B"
        Me.rbGroupAB.AutoSize = True
        Me.rbGroupAB.Location = New System.Drawing.Point(6, 68)
        Me.rbGroupAB.Name = "rbGroupAB"
        Me.rbGroupAB.Size = New System.Drawing.Size(102, 17)
        Me.rbGroupAB.Text = "Group A and B"
        Me.lblMsgLength.AutoSize = True
        Me.lblMsgLength.Location = New System.Drawing.Point(130, 10)
        Me.lblMsgLength.Name = "lblMsgLength"
        Me.lblMsgLength.Size = New System.Drawing.Size(88, 13)
        Me.lblMsgLength.Text = "Message length"
        Me.rtbGrpMsgLen.Location = New System.Drawing.Point(130, 30)
        Me.rtbGrpMsgLen.Multiline = False
        Me.rtbGrpMsgLen.Name = "rtbGrpMsgLen"
        Me.rtbGrpMsgLen.ReadOnly = True
        Me.rtbGrpMsgLen.Size = New System.Drawing.Size(50, 20)
        Me.lblsec2.AutoSize = True
        Me.lblsec2.Location = New System.Drawing.Point(186, 33)
        Me.lblsec2.Name = "lblsec2"
        Me.lblsec2.Size = New System.Drawing.Size(22, 13)
        Me.lblsec2.Text = "SEC"
        Me.gbPowerStrobe.Controls.Add(Me.rbPS250ms)
        Me.gbPowerStrobe.Controls.Add(Me.rbPS1s)
        Me.gbPowerStrobe.Controls.Add(Me.rbPS)
        Me.gbPowerStrobe.Location = New System.Drawing.Point(720, 184)
        Me.gbPowerStrobe.Name = "gbPowerStrobe"
        Me.gbPowerStrobe.Size = New System.Drawing.Size(268, 50)
        Me.gbPowerStrobe.Text = "Check Inputs Every"
        Me.rbPS250ms.AutoSize = True
        Me.rbPS250ms.Checked = True
        Me.rbPS250ms.Location = New System.Drawing.Point(12, 20)
        Me.rbPS250ms.Name = "rbPS250ms"
        Me.rbPS250ms.Size = New System.Drawing.Size(60, 17)
        Me.rbPS250ms.Text = "250 ms"
        Me.rbPS1s.AutoSize = True
        Me.rbPS1s.Location = New System.Drawing.Point(110, 20)
        Me.rbPS1s.Name = "rbPS1s"
        Me.rbPS1s.Size = New System.Drawing.Size(54, 17)
        Me.rbPS1s.Text = "1 Sec"
        Me.rbPS.AutoSize = True
        Me.rbPS.Location = New System.Drawing.Point(190, 20)
        Me.rbPS.Name = "rbPS"
        Me.rbPS.Size = New System.Drawing.Size(36, 17)
        Me.rbPS.Text = "PS"
        Me.rbPS.Visible = False
        Me.lblMsgDlyTX.AutoSize = True
        Me.lblMsgDlyTX.Location = New System.Drawing.Point(724, 247)
        Me.lblMsgDlyTX.Name = "lblMsgDlyTX"
        Me.lblMsgDlyTX.Size = New System.Drawing.Size(118, 13)
        Me.lblMsgDlyTX.Text = "Message delay on TX"
        Me.rtbMsgDlyTX.Location = New System.Drawing.Point(870, 244)
        Me.rtbMsgDlyTX.MaxLength = 4
        Me.rtbMsgDlyTX.Multiline = False
        Me.rtbMsgDlyTX.Name = "rtbMsgDlyTX"
        Me.rtbMsgDlyTX.Size = New System.Drawing.Size(50, 20)
        Me.rtbMsgDlyTX.Tag = "V|.25|5|"
        Me.txtMsgDlyTX.Location = New System.Drawing.Point(870, 244)
        Me.txtMsgDlyTX.Name = "txtMsgDlyTX"
        Me.txtMsgDlyTX.Size = New System.Drawing.Size(50, 20)
        Me.txtMsgDlyTX.Visible = False
        Me.lblsec.AutoSize = True
        Me.lblsec.Location = New System.Drawing.Point(926, 247)
        Me.lblsec.Name = "lblsec"
        Me.lblsec.Size = New System.Drawing.Size(22, 13)
        Me.lblsec.Text = "SEC"
        Me.chkSupressMsg.AutoSize = True
        Me.chkSupressMsg.Location = New System.Drawing.Point(724, 276)
        Me.chkSupressMsg.Name = "chkSupressMsg"
        Me.chkSupressMsg.Size = New System.Drawing.Size(222, 17)
        Me.chkSupressMsg.Text = "Transmit input status on power up"
        Me.chkAppPwrBattMsg.AutoSize = True
        Me.chkAppPwrBattMsg.Location = New System.Drawing.Point(724, 302)
        Me.chkAppPwrBattMsg.Name = "chkAppPwrBattMsg"
        Me.chkAppPwrBattMsg.Size = New System.Drawing.Size(234, 17)
        Me.chkAppPwrBattMsg.Text = "Append power fail / battery message"
        Me.chkEPFAFB.AutoSize = True
        Me.chkEPFAFB.Location = New System.Drawing.Point(724, 328)
        Me.chkEPFAFB.Name = "chkEPFAFB"
        Me.chkEPFAFB.Size = New System.Drawing.Size(216, 17)
        Me.chkEPFAFB.Text = "External power fail alarm enable"
        Me.chkLBFAFB.AutoSize = True
        Me.chkLBFAFB.Location = New System.Drawing.Point(724, 354)
        Me.chkLBFAFB.Name = "chkLBFAFB"
        Me.chkLBFAFB.Size = New System.Drawing.Size(198, 17)
        Me.chkLBFAFB.Text = "Low battery fail alarm enable"
        Me.chkEnLocMsg.AutoSize = True
        Me.chkEnLocMsg.Location = New System.Drawing.Point(724, 380)
        Me.chkEnLocMsg.Name = "chkEnLocMsg"
        Me.chkEnLocMsg.Size = New System.Drawing.Size(150, 17)
        Me.chkEnLocMsg.Text = "Play Location Message"
        Me.gbMain_2.Controls.Add(Me.gbFreq_2)
        Me.gbMain_2.Controls.Add(Me.GroupBox2)
        Me.gbMain_2.Controls.Add(Me.gbMessageRepeat_2)
        Me.gbMain_2.Controls.Add(Me.gbVoiceMessages_2)
        Me.gbMain_2.Controls.Add(Me.chkPressNHoldRes_2)
        Me.gbMain_2.Controls.Add(Me.chkPTTProgEn)
        Me.gbMain_2.Controls.Add(Me.chkLBFAFB_2)
        Me.gbMain_2.Controls.Add(Me.lblMsgDlyTX_2)
        Me.gbMain_2.Controls.Add(Me.rtbMsgDlyTX_2)
        Me.gbMain_2.Controls.Add(Me.lblsec_2)
        Me.gbMain_2.Controls.Add(Me.lblEscMsgOn)
        Me.gbMain_2.Controls.Add(Me.cmbEscMsgOn)
        Me.gbMain_2.Controls.Add(Me.lblTimeBetweenMsgESC)
        Me.gbMain_2.Controls.Add(Me.cmbTimeBetweenMsgESC)
        Me.gbMain_2.Controls.Add(Me.chkEscalateEn)
        Me.gbMain_2.Controls.Add(Me.gbEscalateChannel)
        Me.gbMain_2.Controls.Add(Me.GroupBox8)
        Me.gbMain_2.Controls.Add(Me.TableLayoutPanel2)
        Me.gbMain_2.Controls.Add(Me.TableLayoutPanel3)
        Me.gbMain_2.Controls.Add(Me.Label35)
        Me.gbMain_2.Location = New System.Drawing.Point(2, 54)
        Me.gbMain_2.Name = "gbMain_2"
        Me.gbMain_2.Size = New System.Drawing.Size(996, 596)
        Me.gbMain_2.Visible = False
        Me.gbFreq_2.Controls.Add(Me.lblTblFreq_2)
        Me.gbFreq_2.Controls.Add(Me.cmbTxFrqTable1_2)
        Me.gbFreq_2.Controls.Add(Me.lblTX_Freq_2)
        Me.gbFreq_2.Controls.Add(Me.rtbTxFreq1_2)
        Me.gbFreq_2.Controls.Add(Me.lblHz_2)
        Me.gbFreq_2.Controls.Add(Me.chkWidebandINPUT_2)
        Me.gbFreq_2.Controls.Add(Me.lblQC_2)
        Me.gbFreq_2.Controls.Add(Me.cmbTxScc1_2)
        Me.gbFreq_2.Controls.Add(Me.chkQCEncodePol1_2)
        Me.gbFreq_2.Controls.Add(Me.chkTXAlertTone1_2)
        Me.gbFreq_2.Controls.Add(Me.pnlAlertTone_2)
        Me.gbFreq_2.Controls.Add(Me.chkShortAlertTone1_2)
        Me.gbFreq_2.Location = New System.Drawing.Point(6, 14)
        Me.gbFreq_2.Name = "gbFreq_2"
        Me.gbFreq_2.Size = New System.Drawing.Size(484, 150)
        Me.gbFreq_2.Text = "Radio Operation"
        Me.lblTblFreq_2.AutoSize = True
        Me.lblTblFreq_2.Location = New System.Drawing.Point(10, 25)
        Me.lblTblFreq_2.Name = "lblTblFreq_2"
        Me.lblTblFreq_2.Size = New System.Drawing.Size(106, 13)
        Me.lblTblFreq_2.Text = "Table Frequencies"
        Me.cmbTxFrqTable1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxFrqTable1_2.Location = New System.Drawing.Point(126, 21)
        Me.cmbTxFrqTable1_2.Name = "cmbTxFrqTable1_2"
        Me.cmbTxFrqTable1_2.Size = New System.Drawing.Size(200, 21)
        Me.lblTX_Freq_2.AutoSize = True
        Me.lblTX_Freq_2.Location = New System.Drawing.Point(10, 52)
        Me.lblTX_Freq_2.Name = "lblTX_Freq_2"
        Me.lblTX_Freq_2.Size = New System.Drawing.Size(76, 13)
        Me.lblTX_Freq_2.Text = "TX Frequency"
        Me.rtbTxFreq1_2.Location = New System.Drawing.Point(126, 49)
        Me.rtbTxFreq1_2.MaxLength = 10
        Me.rtbTxFreq1_2.Multiline = False
        Me.rtbTxFreq1_2.Name = "rtbTxFreq1_2"
        Me.rtbTxFreq1_2.Size = New System.Drawing.Size(90, 20)
        Me.lblHz_2.AutoSize = True
        Me.lblHz_2.Location = New System.Drawing.Point(222, 52)
        Me.lblHz_2.Name = "lblHz_2"
        Me.lblHz_2.Size = New System.Drawing.Size(22, 13)
        Me.lblHz_2.Text = "MHz"
        Me.chkWidebandINPUT_2.AutoSize = True
        Me.chkWidebandINPUT_2.Enabled = False
        Me.chkWidebandINPUT_2.Location = New System.Drawing.Point(300, 51)
        Me.chkWidebandINPUT_2.Name = "chkWidebandINPUT_2"
        Me.chkWidebandINPUT_2.Size = New System.Drawing.Size(72, 17)
        Me.chkWidebandINPUT_2.Text = "Wideband"
        Me.lblQC_2.AutoSize = True
        Me.lblQC_2.Location = New System.Drawing.Point(10, 79)
        Me.lblQC_2.Name = "lblQC_2"
        Me.lblQC_2.Size = New System.Drawing.Size(40, 13)
        Me.lblQC_2.Text = "QC/DQC"
        Me.cmbTxScc1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxScc1_2.Items.AddRange(New Object() {"0:      None()", "1:      QC 67", "2:      QC 71.9", "3:      QC 74.4", "4:      QC 77.0", "5:      QC 79.7", "6:      QC 82.5", "7:      QC 85.4", "8:      QC 88.5", "9:      QC 91.5", "10:     QC 94.8", "11:     QC 97.4", "12:     QC 100.0", "13:     QC 103.5", "14:     QC 107.2", "15:     QC 110.9", "16:     QC 114.8", "17:     QC 118.8", "18:     QC 123.0", "19:     QC 127.3", "20:     QC 131.8", "21:     QC 136.5", "22:     QC 141.3", "23:     QC 146.2", "24:     QC 151.4", "25:     QC 156.7", "26:     QC 162.2", "27:     QC 167.9", "28:     QC 173.8", "29:     QC 179.9", "30:     QC 186.2", "31:     QC 192.8", "32:     QC 203.5", "33:     QC 210.7", "34:     QC 218.1", "35:     QC 225.7", "36:     QC 233.6", "37:     QC 241.8", "38:     QC 250.3", "39:     QC 69.4", "40:     QC 159.8", "41:     QC 165.5", "42:     QC 171.3", "43:     QC 177.3", "44:     None()", "45:     QC 183.5", "46:     QC 189.9", "47:     QC 196.6", "48:     QC 199.5", "49:     QC 206.5", "50:     QC 229.1", "51:     QC 254.1", "DQC 23", "DQC 25", "DQC 26", "DQC 31", "DQC 32", "DQC 36", "DQC 43", "DQC 47", "DQC 51", "DQC 53", "DQC 54", "DQC 65", "DQC 71", "DQC 72", "DQC 73", "DQC 74", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        Me.cmbTxScc1_2.Location = New System.Drawing.Point(126, 75)
        Me.cmbTxScc1_2.Name = "cmbTxScc1_2"
        Me.cmbTxScc1_2.Size = New System.Drawing.Size(150, 21)
        Me.chkQCEncodePol1_2.AutoSize = True
        Me.chkQCEncodePol1_2.Location = New System.Drawing.Point(300, 77)
        Me.chkQCEncodePol1_2.Name = "chkQCEncodePol1_2"
        Me.chkQCEncodePol1_2.Size = New System.Drawing.Size(84, 17)
        Me.chkQCEncodePol1_2.Text = "DQC Invert"
        Me.chkTXAlertTone1_2.AutoSize = True
        Me.chkTXAlertTone1_2.Location = New System.Drawing.Point(10, 112)
        Me.chkTXAlertTone1_2.Name = "chkTXAlertTone1_2"
        Me.chkTXAlertTone1_2.Size = New System.Drawing.Size(102, 17)
        Me.chkTXAlertTone1_2.Text = "TX Alert Tone"
        Me.pnlAlertTone_2.Controls.Add(Me.rbAlertToneHigh_2)
        Me.pnlAlertTone_2.Controls.Add(Me.rbAlertToneLow_2)
        Me.pnlAlertTone_2.Location = New System.Drawing.Point(126, 106)
        Me.pnlAlertTone_2.Name = "pnlAlertTone_2"
        Me.pnlAlertTone_2.Size = New System.Drawing.Size(160, 28)
        Me.rbAlertToneHigh_2.AutoSize = True
        Me.rbAlertToneHigh_2.Location = New System.Drawing.Point(3, 5)
        Me.rbAlertToneHigh_2.Name = "rbAlertToneHigh_2"
        Me.rbAlertToneHigh_2.Size = New System.Drawing.Size(48, 17)
        Me.rbAlertToneHigh_2.Text = "High"
        Me.rbAlertToneLow_2.AutoSize = True
        Me.rbAlertToneLow_2.Location = New System.Drawing.Point(80, 5)
        Me.rbAlertToneLow_2.Name = "rbAlertToneLow_2"
        Me.rbAlertToneLow_2.Size = New System.Drawing.Size(42, 17)
        Me.rbAlertToneLow_2.Text = "Low"
        Me.chkShortAlertTone1_2.AutoSize = True
        Me.chkShortAlertTone1_2.Location = New System.Drawing.Point(300, 112)
        Me.chkShortAlertTone1_2.Name = "chkShortAlertTone1_2"
        Me.chkShortAlertTone1_2.Size = New System.Drawing.Size(120, 17)
        Me.chkShortAlertTone1_2.Text = "Short Alert Tone"
        Me.GroupBox2.Controls.Add(Me.rbDTMF1_2)
        Me.GroupBox2.Controls.Add(Me.rbSelcall1_2)
        Me.GroupBox2.Controls.Add(Me.rbANINone1_2)
        Me.GroupBox2.Controls.Add(Me.flpANI_2)
        Me.GroupBox2.Location = New System.Drawing.Point(500, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(490, 150)
        Me.GroupBox2.Text = "ANI"
        Me.rbDTMF1_2.AutoSize = True
        Me.rbDTMF1_2.Location = New System.Drawing.Point(12, 24)
        Me.rbDTMF1_2.Name = "rbDTMF1_2"
        Me.rbDTMF1_2.Size = New System.Drawing.Size(48, 17)
        Me.rbDTMF1_2.Text = "DTMF"
        Me.rbSelcall1_2.AutoSize = True
        Me.rbSelcall1_2.Location = New System.Drawing.Point(12, 52)
        Me.rbSelcall1_2.Name = "rbSelcall1_2"
        Me.rbSelcall1_2.Size = New System.Drawing.Size(66, 17)
        Me.rbSelcall1_2.Text = "Selcall"
        Me.rbANINone1_2.AutoSize = True
        Me.rbANINone1_2.Location = New System.Drawing.Point(12, 80)
        Me.rbANINone1_2.Name = "rbANINone1_2"
        Me.rbANINone1_2.Size = New System.Drawing.Size(48, 17)
        Me.rbANINone1_2.Text = "None"
        Me.flpANI_2.Controls.Add(Me.pnlDTMF_1cl_2)
        Me.flpANI_2.Controls.Add(Me.pnllSelcall_1cl_2)
        Me.flpANI_2.Controls.Add(Me.pnlANINone1_2)
        Me.flpANI_2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpANI_2.Location = New System.Drawing.Point(120, 20)
        Me.flpANI_2.Name = "flpANI_2"
        Me.flpANI_2.Size = New System.Drawing.Size(360, 34)
        Me.flpANI_2.WrapContents = False
        Me.pnlDTMF_1cl_2.Controls.Add(Me.lblDTMF_1cl_2)
        Me.pnlDTMF_1cl_2.Controls.Add(Me.rtbDTMF_1cl_2)
        Me.pnlDTMF_1cl_2.Location = New System.Drawing.Point(0, 0)
        Me.pnlDTMF_1cl_2.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDTMF_1cl_2.Name = "pnlDTMF_1cl_2"
        Me.pnlDTMF_1cl_2.Size = New System.Drawing.Size(350, 30)
        Me.lblDTMF_1cl_2.AutoSize = True
        Me.lblDTMF_1cl_2.Location = New System.Drawing.Point(3, 8)
        Me.lblDTMF_1cl_2.Name = "lblDTMF_1cl_2"
        Me.lblDTMF_1cl_2.Size = New System.Drawing.Size(58, 13)
        Me.lblDTMF_1cl_2.Text = "DTMF code"
        Me.rtbDTMF_1cl_2.Location = New System.Drawing.Point(100, 5)
        Me.rtbDTMF_1cl_2.MaxLength = 9
        Me.rtbDTMF_1cl_2.Multiline = False
        Me.rtbDTMF_1cl_2.Name = "rtbDTMF_1cl_2"
        Me.rtbDTMF_1cl_2.Size = New System.Drawing.Size(120, 20)
        Me.pnllSelcall_1cl_2.Controls.Add(Me.lblSelcall_1cl_2)
        Me.pnllSelcall_1cl_2.Controls.Add(Me.rtbSelcall_1cl_2)
        Me.pnllSelcall_1cl_2.Location = New System.Drawing.Point(0, 30)
        Me.pnllSelcall_1cl_2.Margin = New System.Windows.Forms.Padding(0)
        Me.pnllSelcall_1cl_2.Name = "pnllSelcall_1cl_2"
        Me.pnllSelcall_1cl_2.Size = New System.Drawing.Size(350, 30)
        Me.pnllSelcall_1cl_2.Visible = False
        Me.lblSelcall_1cl_2.AutoSize = True
        Me.lblSelcall_1cl_2.Location = New System.Drawing.Point(3, 8)
        Me.lblSelcall_1cl_2.Name = "lblSelcall_1cl_2"
        Me.lblSelcall_1cl_2.Size = New System.Drawing.Size(64, 13)
        Me.lblSelcall_1cl_2.Text = "Selcall ID"
        Me.rtbSelcall_1cl_2.Location = New System.Drawing.Point(100, 5)
        Me.rtbSelcall_1cl_2.MaxLength = 7
        Me.rtbSelcall_1cl_2.Multiline = False
        Me.rtbSelcall_1cl_2.Name = "rtbSelcall_1cl_2"
        Me.rtbSelcall_1cl_2.Size = New System.Drawing.Size(120, 20)
        Me.pnlANINone1_2.Controls.Add(Me.rtbANINone1_2)
        Me.pnlANINone1_2.Location = New System.Drawing.Point(0, 60)
        Me.pnlANINone1_2.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlANINone1_2.Name = "pnlANINone1_2"
        Me.pnlANINone1_2.Size = New System.Drawing.Size(350, 30)
        Me.pnlANINone1_2.Visible = False
        Me.rtbANINone1_2.Location = New System.Drawing.Point(100, 5)
        Me.rtbANINone1_2.Multiline = False
        Me.rtbANINone1_2.Name = "rtbANINone1_2"
        Me.rtbANINone1_2.ReadOnly = True
        Me.rtbANINone1_2.Size = New System.Drawing.Size(120, 20)
        Me.rtbANINone1_2.Text = "None"
        Me.gbMessageRepeat_2.Controls.Add(Me.lblRepMsgOnTx_2)
        Me.gbMessageRepeat_2.Controls.Add(Me.lblNumMsgTxs_2)
        Me.gbMessageRepeat_2.Controls.Add(Me.lblTimeBetnTxs_2)
        Me.gbMessageRepeat_2.Controls.Add(Me.pnlMsgRepOpen_2)
        Me.gbMessageRepeat_2.Controls.Add(Me.pnlMsgRepClose_2)
        Me.gbMessageRepeat_2.Location = New System.Drawing.Point(6, 170)
        Me.gbMessageRepeat_2.Name = "gbMessageRepeat_2"
        Me.gbMessageRepeat_2.Size = New System.Drawing.Size(484, 140)
        Me.gbMessageRepeat_2.Text = "Message Repeat"
        Me.lblRepMsgOnTx_2.AutoSize = True
        Me.lblRepMsgOnTx_2.Location = New System.Drawing.Point(10, 45)
        Me.lblRepMsgOnTx_2.Name = "lblRepMsgOnTx_2"
        Me.lblRepMsgOnTx_2.Size = New System.Drawing.Size(202, 13)
        Me.lblRepMsgOnTx_2.Text = "Play message on each transmission"
        Me.lblNumMsgTxs_2.AutoSize = True
        Me.lblNumMsgTxs_2.Location = New System.Drawing.Point(10, 73)
        Me.lblNumMsgTxs_2.Name = "lblNumMsgTxs_2"
        Me.lblNumMsgTxs_2.Size = New System.Drawing.Size(190, 13)
        Me.lblNumMsgTxs_2.Text = "Number of message transmissions"
        Me.lblTimeBetnTxs_2.AutoSize = True
        Me.lblTimeBetnTxs_2.Location = New System.Drawing.Point(10, 101)
        Me.lblTimeBetnTxs_2.Name = "lblTimeBetnTxs_2"
        Me.lblTimeBetnTxs_2.Size = New System.Drawing.Size(160, 13)
        Me.lblTimeBetnTxs_2.Text = "Time between transmissions"
        Me.pnlMsgRepOpen_2.Controls.Add(Me.lblMsgRepReset_2)
        Me.pnlMsgRepOpen_2.Controls.Add(Me.cmbRepeatPhraseOP1_2)
        Me.pnlMsgRepOpen_2.Location = New System.Drawing.Point(236, 16)
        Me.pnlMsgRepOpen_2.Name = "pnlMsgRepOpen_2"
        Me.pnlMsgRepOpen_2.Size = New System.Drawing.Size(100, 56)
        Me.lblMsgRepReset_2.AutoSize = True
        Me.lblMsgRepReset_2.Location = New System.Drawing.Point(3, 5)
        Me.lblMsgRepReset_2.Name = "lblMsgRepReset_2"
        Me.lblMsgRepReset_2.Size = New System.Drawing.Size(34, 13)
        Me.lblMsgRepReset_2.Text = "RESET"
        Me.cmbRepeatPhraseOP1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRepeatPhraseOP1_2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbRepeatPhraseOP1_2.Location = New System.Drawing.Point(3, 24)
        Me.cmbRepeatPhraseOP1_2.Name = "cmbRepeatPhraseOP1_2"
        Me.cmbRepeatPhraseOP1_2.Size = New System.Drawing.Size(90, 21)
        Me.pnlMsgRepClose_2.Controls.Add(Me.lblMsgRepAssist_2)
        Me.pnlMsgRepClose_2.Controls.Add(Me.cmbRepeatPhraseCL1_2)
        Me.pnlMsgRepClose_2.Controls.Add(Me.cmbRepeatMsgCL1_2)
        Me.pnlMsgRepClose_2.Controls.Add(Me.cmbTimeBetweenMsgCL1_2)
        Me.pnlMsgRepClose_2.Location = New System.Drawing.Point(344, 16)
        Me.pnlMsgRepClose_2.Name = "pnlMsgRepClose_2"
        Me.pnlMsgRepClose_2.Size = New System.Drawing.Size(134, 112)
        Me.lblMsgRepAssist_2.AutoSize = True
        Me.lblMsgRepAssist_2.Location = New System.Drawing.Point(3, 5)
        Me.lblMsgRepAssist_2.Name = "lblMsgRepAssist_2"
        Me.lblMsgRepAssist_2.Size = New System.Drawing.Size(40, 13)
        Me.lblMsgRepAssist_2.Text = "ASSIST"
        Me.cmbRepeatPhraseCL1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRepeatPhraseCL1_2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbRepeatPhraseCL1_2.Location = New System.Drawing.Point(3, 24)
        Me.cmbRepeatPhraseCL1_2.Name = "cmbRepeatPhraseCL1_2"
        Me.cmbRepeatPhraseCL1_2.Size = New System.Drawing.Size(125, 21)
        Me.cmbRepeatMsgCL1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRepeatMsgCL1_2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbRepeatMsgCL1_2.Location = New System.Drawing.Point(3, 52)
        Me.cmbRepeatMsgCL1_2.Name = "cmbRepeatMsgCL1_2"
        Me.cmbRepeatMsgCL1_2.Size = New System.Drawing.Size(125, 21)
        Me.cmbTimeBetweenMsgCL1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimeBetweenMsgCL1_2.Items.AddRange(New Object() {"15 Seconds", "30 Seconds", "45 Seconds", "1 Minute", "2 Minutes", "3 Minutes", "4 Minutes", "5 Minutes", "10 Minutes", "15 Minutes", "20 Minutes", "30 Minutes", "45 Minutes", "1 Hour", "2 Hours"})
        Me.cmbTimeBetweenMsgCL1_2.Location = New System.Drawing.Point(3, 80)
        Me.cmbTimeBetweenMsgCL1_2.Name = "cmbTimeBetweenMsgCL1_2"
        Me.cmbTimeBetweenMsgCL1_2.Size = New System.Drawing.Size(125, 21)
        Me.gbVoiceMessages_2.Controls.Add(Me.tlpVoiceMessages)
        Me.gbVoiceMessages_2.Location = New System.Drawing.Point(500, 170)
        Me.gbVoiceMessages_2.Name = "gbVoiceMessages_2"
        Me.gbVoiceMessages_2.Size = New System.Drawing.Size(490, 140)
        Me.gbVoiceMessages_2.Text = "Voice Messages"
        Me.tlpVoiceMessages.ColumnCount = 4
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 134.0!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.tlpVoiceMessages.Controls.Add(Me.lblVM_MaxRecTime, 1, 0)
        Me.tlpVoiceMessages.Controls.Add(Me.lblVMReset_2, 0, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.rtbOpen_Time1_2, 1, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdRecordOpen1_2, 2, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdPlayOpen1_2, 3, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.lblVMAssist_2, 0, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.rtbClosed_Time1_2, 1, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdRecordClosed1_2, 2, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdPlayClosed1_2, 3, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.lbl_LoBat_Time_2, 0, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.rtb_LoBat_Time_2, 1, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdRecLoBat_2, 2, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdPlayLoBat_2, 3, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.lblPowerFail_2, 0, 4)
        Me.tlpVoiceMessages.Controls.Add(Me.rtb_PwrFail_Time_2, 1, 4)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdRecPwrFail_2, 2, 4)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdPlayPwrFail_2, 3, 4)
        Me.tlpVoiceMessages.Location = New System.Drawing.Point(8, 18)
        Me.tlpVoiceMessages.Name = "tlpVoiceMessages"
        Me.tlpVoiceMessages.Size = New System.Drawing.Size(474, 115)
        Me.tlpVoiceMessages.RowCount = 5
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.lblVM_MaxRecTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblVM_MaxRecTime.AutoSize = True
        Me.lblVM_MaxRecTime.Location = New System.Drawing.Point(133, 5)
        Me.lblVM_MaxRecTime.Name = "lblVM_MaxRecTime"
        Me.lblVM_MaxRecTime.Size = New System.Drawing.Size(100, 13)
        Me.lblVM_MaxRecTime.Text = "Max. record time"
        Me.lblVMReset_2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblVMReset_2.AutoSize = True
        Me.lblVMReset_2.Location = New System.Drawing.Point(3, 28)
        Me.lblVMReset_2.Name = "lblVMReset_2"
        Me.lblVMReset_2.Size = New System.Drawing.Size(34, 13)
        Me.lblVMReset_2.Text = "RESET"
        Me.rtbOpen_Time1_2.Location = New System.Drawing.Point(133, 24)
        Me.rtbOpen_Time1_2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.rtbOpen_Time1_2.Multiline = False
        Me.rtbOpen_Time1_2.Name = "rtbOpen_Time1_2"
        Me.rtbOpen_Time1_2.ReadOnly = True
        Me.rtbOpen_Time1_2.Size = New System.Drawing.Size(120, 20)
        Me.cmdRecordOpen1_2.Location = New System.Drawing.Point(267, 23)
        Me.cmdRecordOpen1_2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdRecordOpen1_2.Name = "cmdRecordOpen1_2"
        Me.cmdRecordOpen1_2.Size = New System.Drawing.Size(95, 22)
        Me.cmdRecordOpen1_2.Text = "Record"
        Me.cmdPlayOpen1_2.Location = New System.Drawing.Point(372, 23)
        Me.cmdPlayOpen1_2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdPlayOpen1_2.Name = "cmdPlayOpen1_2"
        Me.cmdPlayOpen1_2.Size = New System.Drawing.Size(95, 22)
        Me.cmdPlayOpen1_2.Text = "Play"
        Me.lblVMAssist_2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblVMAssist_2.AutoSize = True
        Me.lblVMAssist_2.Location = New System.Drawing.Point(3, 51)
        Me.lblVMAssist_2.Name = "lblVMAssist_2"
        Me.lblVMAssist_2.Size = New System.Drawing.Size(40, 13)
        Me.lblVMAssist_2.Text = "ASSIST"
        Me.rtbClosed_Time1_2.Location = New System.Drawing.Point(133, 47)
        Me.rtbClosed_Time1_2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.rtbClosed_Time1_2.Multiline = False
        Me.rtbClosed_Time1_2.Name = "rtbClosed_Time1_2"
        Me.rtbClosed_Time1_2.ReadOnly = True
        Me.rtbClosed_Time1_2.Size = New System.Drawing.Size(120, 20)
        Me.cmdRecordClosed1_2.Location = New System.Drawing.Point(267, 46)
        Me.cmdRecordClosed1_2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdRecordClosed1_2.Name = "cmdRecordClosed1_2"
        Me.cmdRecordClosed1_2.Size = New System.Drawing.Size(95, 22)
        Me.cmdRecordClosed1_2.Text = "Record"
        Me.cmdPlayClosed1_2.Location = New System.Drawing.Point(372, 46)
        Me.cmdPlayClosed1_2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdPlayClosed1_2.Name = "cmdPlayClosed1_2"
        Me.cmdPlayClosed1_2.Size = New System.Drawing.Size(95, 22)
        Me.cmdPlayClosed1_2.Text = "Play"
        Me.lbl_LoBat_Time_2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_LoBat_Time_2.AutoSize = True
        Me.lbl_LoBat_Time_2.Location = New System.Drawing.Point(3, 74)
        Me.lbl_LoBat_Time_2.Name = "lbl_LoBat_Time_2"
        Me.lbl_LoBat_Time_2.Size = New System.Drawing.Size(70, 13)
        Me.lbl_LoBat_Time_2.Text = "Low Battery"
        Me.rtb_LoBat_Time_2.Location = New System.Drawing.Point(133, 70)
        Me.rtb_LoBat_Time_2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.rtb_LoBat_Time_2.Multiline = False
        Me.rtb_LoBat_Time_2.Name = "rtb_LoBat_Time_2"
        Me.rtb_LoBat_Time_2.ReadOnly = True
        Me.rtb_LoBat_Time_2.Size = New System.Drawing.Size(120, 20)
        Me.cmdRecLoBat_2.Location = New System.Drawing.Point(267, 69)
        Me.cmdRecLoBat_2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdRecLoBat_2.Name = "cmdRecLoBat_2"
        Me.cmdRecLoBat_2.Size = New System.Drawing.Size(95, 22)
        Me.cmdRecLoBat_2.Text = "Record"
        Me.cmdPlayLoBat_2.Location = New System.Drawing.Point(372, 69)
        Me.cmdPlayLoBat_2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdPlayLoBat_2.Name = "cmdPlayLoBat_2"
        Me.cmdPlayLoBat_2.Size = New System.Drawing.Size(95, 22)
        Me.cmdPlayLoBat_2.Text = "Play"
        Me.lblPowerFail_2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPowerFail_2.AutoSize = True
        Me.lblPowerFail_2.Location = New System.Drawing.Point(3, 97)
        Me.lblPowerFail_2.Name = "lblPowerFail_2"
        Me.lblPowerFail_2.Size = New System.Drawing.Size(52, 13)
        Me.lblPowerFail_2.Text = "Escalate"
        Me.rtb_PwrFail_Time_2.Location = New System.Drawing.Point(133, 93)
        Me.rtb_PwrFail_Time_2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.rtb_PwrFail_Time_2.Multiline = False
        Me.rtb_PwrFail_Time_2.Name = "rtb_PwrFail_Time_2"
        Me.rtb_PwrFail_Time_2.ReadOnly = True
        Me.rtb_PwrFail_Time_2.Size = New System.Drawing.Size(120, 20)
        Me.cmdRecPwrFail_2.Location = New System.Drawing.Point(267, 92)
        Me.cmdRecPwrFail_2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdRecPwrFail_2.Name = "cmdRecPwrFail_2"
        Me.cmdRecPwrFail_2.Size = New System.Drawing.Size(95, 22)
        Me.cmdRecPwrFail_2.Text = "Record"
        Me.cmdPlayPwrFail_2.Location = New System.Drawing.Point(372, 92)
        Me.cmdPlayPwrFail_2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.cmdPlayPwrFail_2.Name = "cmdPlayPwrFail_2"
        Me.cmdPlayPwrFail_2.Size = New System.Drawing.Size(95, 22)
        Me.cmdPlayPwrFail_2.Text = "Play"
        Me.chkPressNHoldRes_2.AutoSize = True
        Me.chkPressNHoldRes_2.Location = New System.Drawing.Point(14, 320)
        Me.chkPressNHoldRes_2.Name = "chkPressNHoldRes_2"
        Me.chkPressNHoldRes_2.Size = New System.Drawing.Size(144, 17)
        Me.chkPressNHoldRes_2.Text = "Press and Hold Reset"
        Me.chkPTTProgEn.AutoSize = True
        Me.chkPTTProgEn.Location = New System.Drawing.Point(14, 346)
        Me.chkPTTProgEn.Name = "chkPTTProgEn"
        Me.chkPTTProgEn.Size = New System.Drawing.Size(168, 17)
        Me.chkPTTProgEn.Text = "Field Programming Enable"
        Me.chkLBFAFB_2.AutoSize = True
        Me.chkLBFAFB_2.Location = New System.Drawing.Point(14, 372)
        Me.chkLBFAFB_2.Name = "chkLBFAFB_2"
        Me.chkLBFAFB_2.Size = New System.Drawing.Size(198, 17)
        Me.chkLBFAFB_2.Text = "Low battery fail alarm enable"
        Me.lblMsgDlyTX_2.AutoSize = True
        Me.lblMsgDlyTX_2.Location = New System.Drawing.Point(14, 401)
        Me.lblMsgDlyTX_2.Name = "lblMsgDlyTX_2"
        Me.lblMsgDlyTX_2.Size = New System.Drawing.Size(118, 13)
        Me.lblMsgDlyTX_2.Text = "Message delay on TX"
        Me.rtbMsgDlyTX_2.Location = New System.Drawing.Point(160, 398)
        Me.rtbMsgDlyTX_2.MaxLength = 4
        Me.rtbMsgDlyTX_2.Multiline = False
        Me.rtbMsgDlyTX_2.Name = "rtbMsgDlyTX_2"
        Me.rtbMsgDlyTX_2.Size = New System.Drawing.Size(50, 20)
        Me.rtbMsgDlyTX_2.Tag = "V|.25|5|"
        Me.lblsec_2.AutoSize = True
        Me.lblsec_2.Location = New System.Drawing.Point(216, 401)
        Me.lblsec_2.Name = "lblsec_2"
        Me.lblsec_2.Size = New System.Drawing.Size(22, 13)
        Me.lblsec_2.Text = "SEC"
        Me.lblEscMsgOn.AutoSize = True
        Me.lblEscMsgOn.Location = New System.Drawing.Point(504, 323)
        Me.lblEscMsgOn.Name = "lblEscMsgOn"
        Me.lblEscMsgOn.Size = New System.Drawing.Size(100, 13)
        Me.lblEscMsgOn.Text = "Escalate message"
        Me.cmbEscMsgOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEscMsgOn.Items.AddRange(New Object() {"Off", "Transmission 1", "Transmission 2", "Transmission 3", "Transmission 4", "Transmission 5", "Transmission 6", "Transmission 7", "Transmission 8", "Transmission 9", "Transmission 10", "Transmission 11", "Transmission 12", "Transmission 13", "Transmission 14", "Transmission 15"})
        Me.cmbEscMsgOn.Location = New System.Drawing.Point(760, 320)
        Me.cmbEscMsgOn.Name = "cmbEscMsgOn"
        Me.cmbEscMsgOn.Size = New System.Drawing.Size(150, 21)
        Me.lblTimeBetweenMsgESC.AutoSize = True
        Me.lblTimeBetweenMsgESC.Location = New System.Drawing.Point(504, 351)
        Me.lblTimeBetweenMsgESC.Name = "lblTimeBetweenMsgESC"
        Me.lblTimeBetweenMsgESC.Size = New System.Drawing.Size(214, 13)
        Me.lblTimeBetweenMsgESC.Text = "Time between Escalate transmissions"
        Me.cmbTimeBetweenMsgESC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimeBetweenMsgESC.Items.AddRange(New Object() {"No Message", "30 Seconds", "45 Seconds", "1 Minute", "2 Minutes", "3 Minutes", "4 Minutes", "5 Minutes", "10 Minutes", "15 Minutes", "20 Minutes", "30 Minutes", "45 Minutes", "1 Hour", "2 Hours"})
        Me.cmbTimeBetweenMsgESC.Location = New System.Drawing.Point(760, 348)
        Me.cmbTimeBetweenMsgESC.Name = "cmbTimeBetweenMsgESC"
        Me.cmbTimeBetweenMsgESC.Size = New System.Drawing.Size(150, 21)
        Me.chkEscalateEn.AutoSize = True
        Me.chkEscalateEn.Location = New System.Drawing.Point(504, 378)
        Me.chkEscalateEn.Name = "chkEscalateEn"
        Me.chkEscalateEn.Size = New System.Drawing.Size(186, 17)
        Me.chkEscalateEn.Text = "Enable 2nd Escalate Channel"
        Me.gbEscalateChannel.Controls.Add(Me.Label30)
        Me.gbEscalateChannel.Controls.Add(Me.cmbTxFrqTable1_3)
        Me.gbEscalateChannel.Controls.Add(Me.Label31)
        Me.gbEscalateChannel.Controls.Add(Me.rtbTxFreq1_3)
        Me.gbEscalateChannel.Controls.Add(Me.Label33)
        Me.gbEscalateChannel.Controls.Add(Me.chkWidebandINPUT_3)
        Me.gbEscalateChannel.Controls.Add(Me.Label32)
        Me.gbEscalateChannel.Controls.Add(Me.cmbTxScc1_3)
        Me.gbEscalateChannel.Controls.Add(Me.chkQCEncodePol1_3)
        Me.gbEscalateChannel.Enabled = False
        Me.gbEscalateChannel.Location = New System.Drawing.Point(6, 430)
        Me.gbEscalateChannel.Name = "gbEscalateChannel"
        Me.gbEscalateChannel.Size = New System.Drawing.Size(484, 118)
        Me.gbEscalateChannel.Text = "2nd Escalate Channel"
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 25)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(106, 13)
        Me.Label30.Text = "Table Frequencies"
        Me.cmbTxFrqTable1_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxFrqTable1_3.Location = New System.Drawing.Point(126, 21)
        Me.cmbTxFrqTable1_3.Name = "cmbTxFrqTable1_3"
        Me.cmbTxFrqTable1_3.Size = New System.Drawing.Size(200, 21)
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 13)
        Me.Label31.Text = "TX Frequency"
        Me.rtbTxFreq1_3.Location = New System.Drawing.Point(126, 49)
        Me.rtbTxFreq1_3.MaxLength = 10
        Me.rtbTxFreq1_3.Multiline = False
        Me.rtbTxFreq1_3.Name = "rtbTxFreq1_3"
        Me.rtbTxFreq1_3.Size = New System.Drawing.Size(90, 20)
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(222, 52)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(22, 13)
        Me.Label33.Text = "MHz"
        Me.chkWidebandINPUT_3.AutoSize = True
        Me.chkWidebandINPUT_3.Enabled = False
        Me.chkWidebandINPUT_3.Location = New System.Drawing.Point(300, 51)
        Me.chkWidebandINPUT_3.Name = "chkWidebandINPUT_3"
        Me.chkWidebandINPUT_3.Size = New System.Drawing.Size(72, 17)
        Me.chkWidebandINPUT_3.Text = "Wideband"
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 79)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 13)
        Me.Label32.Text = "QC/DQC"
        Me.cmbTxScc1_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxScc1_3.Items.AddRange(New Object() {"0:      None()", "1:      QC 67", "2:      QC 71.9", "3:      QC 74.4", "4:      QC 77.0", "5:      QC 79.7", "6:      QC 82.5", "7:      QC 85.4", "8:      QC 88.5", "9:      QC 91.5", "10:     QC 94.8", "11:     QC 97.4", "12:     QC 100.0", "13:     QC 103.5", "14:     QC 107.2", "15:     QC 110.9", "16:     QC 114.8", "17:     QC 118.8", "18:     QC 123.0", "19:     QC 127.3", "20:     QC 131.8", "21:     QC 136.5", "22:     QC 141.3", "23:     QC 146.2", "24:     QC 151.4", "25:     QC 156.7", "26:     QC 162.2", "27:     QC 167.9", "28:     QC 173.8", "29:     QC 179.9", "30:     QC 186.2", "31:     QC 192.8", "32:     QC 203.5", "33:     QC 210.7", "34:     QC 218.1", "35:     QC 225.7", "36:     QC 233.6", "37:     QC 241.8", "38:     QC 250.3", "39:     QC 69.4", "40:     QC 159.8", "41:     QC 165.5", "42:     QC 171.3", "43:     QC 177.3", "44:     None()", "45:     QC 183.5", "46:     QC 189.9", "47:     QC 196.6", "48:     QC 199.5", "49:     QC 206.5", "50:     QC 229.1", "51:     QC 254.1", "DQC 23", "DQC 25", "DQC 26", "DQC 31", "DQC 32", "DQC 36", "DQC 43", "DQC 47", "DQC 51", "DQC 53", "DQC 54", "DQC 65", "DQC 71", "DQC 72", "DQC 73", "DQC 74", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        Me.cmbTxScc1_3.Location = New System.Drawing.Point(126, 75)
        Me.cmbTxScc1_3.Name = "cmbTxScc1_3"
        Me.cmbTxScc1_3.Size = New System.Drawing.Size(150, 21)
        Me.chkQCEncodePol1_3.AutoSize = True
        Me.chkQCEncodePol1_3.Location = New System.Drawing.Point(300, 77)
        Me.chkQCEncodePol1_3.Name = "chkQCEncodePol1_3"
        Me.chkQCEncodePol1_3.Size = New System.Drawing.Size(84, 17)
        Me.chkQCEncodePol1_3.Text = "DQC Invert"
        Me.GroupBox8.Controls.Add(Me.pnlANISecondChannel)
        Me.GroupBox8.Location = New System.Drawing.Point(500, 430)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(490, 118)
        Me.GroupBox8.Text = "2nd Escalate Channel ANI"
        Me.pnlANISecondChannel.Controls.Add(Me.rbDTMF_ESC)
        Me.pnlANISecondChannel.Controls.Add(Me.rbSelcall_ESC)
        Me.pnlANISecondChannel.Controls.Add(Me.rbANINoneESC)
        Me.pnlANISecondChannel.Controls.Add(Me.FlowLayoutPanel2)
        Me.pnlANISecondChannel.Enabled = False
        Me.pnlANISecondChannel.Location = New System.Drawing.Point(6, 16)
        Me.pnlANISecondChannel.Name = "pnlANISecondChannel"
        Me.pnlANISecondChannel.Size = New System.Drawing.Size(478, 96)
        Me.rbDTMF_ESC.AutoSize = True
        Me.rbDTMF_ESC.Location = New System.Drawing.Point(6, 8)
        Me.rbDTMF_ESC.Name = "rbDTMF_ESC"
        Me.rbDTMF_ESC.Size = New System.Drawing.Size(48, 17)
        Me.rbDTMF_ESC.Text = "DTMF"
        Me.rbSelcall_ESC.AutoSize = True
        Me.rbSelcall_ESC.Location = New System.Drawing.Point(6, 36)
        Me.rbSelcall_ESC.Name = "rbSelcall_ESC"
        Me.rbSelcall_ESC.Size = New System.Drawing.Size(66, 17)
        Me.rbSelcall_ESC.Text = "Selcall"
        Me.rbANINoneESC.AutoSize = True
        Me.rbANINoneESC.Location = New System.Drawing.Point(6, 64)
        Me.rbANINoneESC.Name = "rbANINoneESC"
        Me.rbANINoneESC.Size = New System.Drawing.Size(48, 17)
        Me.rbANINoneESC.Text = "None"
        Me.FlowLayoutPanel2.Controls.Add(Me.pnlDTMF_ESC)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnllSelcall_ESC)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnlANINoneESC)
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(114, 4)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(360, 34)
        Me.FlowLayoutPanel2.WrapContents = False
        Me.pnlDTMF_ESC.Controls.Add(Me.Label2)
        Me.pnlDTMF_ESC.Controls.Add(Me.rtbDTMF_ESC)
        Me.pnlDTMF_ESC.Location = New System.Drawing.Point(0, 0)
        Me.pnlDTMF_ESC.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDTMF_ESC.Name = "pnlDTMF_ESC"
        Me.pnlDTMF_ESC.Size = New System.Drawing.Size(350, 30)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.Text = "DTMF code"
        Me.rtbDTMF_ESC.Location = New System.Drawing.Point(100, 5)
        Me.rtbDTMF_ESC.MaxLength = 9
        Me.rtbDTMF_ESC.Multiline = False
        Me.rtbDTMF_ESC.Name = "rtbDTMF_ESC"
        Me.rtbDTMF_ESC.Size = New System.Drawing.Size(120, 20)
        Me.pnllSelcall_ESC.Controls.Add(Me.Label34)
        Me.pnllSelcall_ESC.Controls.Add(Me.rtbSelcall_ESC)
        Me.pnllSelcall_ESC.Location = New System.Drawing.Point(0, 30)
        Me.pnllSelcall_ESC.Margin = New System.Windows.Forms.Padding(0)
        Me.pnllSelcall_ESC.Name = "pnllSelcall_ESC"
        Me.pnllSelcall_ESC.Size = New System.Drawing.Size(350, 30)
        Me.pnllSelcall_ESC.Visible = False
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 13)
        Me.Label34.Text = "Selcall ID"
        Me.rtbSelcall_ESC.Location = New System.Drawing.Point(100, 5)
        Me.rtbSelcall_ESC.MaxLength = 7
        Me.rtbSelcall_ESC.Multiline = False
        Me.rtbSelcall_ESC.Name = "rtbSelcall_ESC"
        Me.rtbSelcall_ESC.Size = New System.Drawing.Size(120, 20)
        Me.pnlANINoneESC.Controls.Add(Me.Label13)
        Me.pnlANINoneESC.Controls.Add(Me.RichTextBox2)
        Me.pnlANINoneESC.Location = New System.Drawing.Point(0, 60)
        Me.pnlANINoneESC.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlANINoneESC.Name = "pnlANINoneESC"
        Me.pnlANINoneESC.Size = New System.Drawing.Size(350, 30)
        Me.pnlANINoneESC.Visible = False
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(4, 13)
        Me.Label13.Text = ""
        Me.RichTextBox2.Location = New System.Drawing.Point(100, 5)
        Me.RichTextBox2.Multiline = False
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.Size = New System.Drawing.Size(120, 20)
        Me.RichTextBox2.Text = "None"
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(500, 560)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 30)
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(720, 560)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(200, 30)
        Me.TableLayoutPanel3.RowCount = 1
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(14, 566)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(4, 13)
        Me.Label35.Text = ""
        Me.gbInput1.Controls.Add(Me.lblInputNum)
        Me.gbInput1.Controls.Add(Me.gbFreq)
        Me.gbInput1.Controls.Add(Me.gbInput1Type)
        Me.gbInput1.Controls.Add(Me.gbAnalogSet1)
        Me.gbInput1.Controls.Add(Me.gbLatching1)
        Me.gbInput1.Controls.Add(Me.chkPressNHoldRes)
        Me.gbInput1.Controls.Add(Me.gbInOP1)
        Me.gbInput1.Controls.Add(Me.gbANI1)
        Me.gbInput1.Controls.Add(Me.GroupBox9)
        Me.gbInput1.Controls.Add(Me.gbVoiceMessages)
        Me.gbInput1.Location = New System.Drawing.Point(2, 54)
        Me.gbInput1.Name = "gbInput1"
        Me.gbInput1.Size = New System.Drawing.Size(996, 596)
        Me.gbInput1.Visible = False
        Me.lblInputNum.AutoSize = True
        Me.lblInputNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputNum.Location = New System.Drawing.Point(10, 16)
        Me.lblInputNum.Name = "lblInputNum"
        Me.lblInputNum.Size = New System.Drawing.Size(60, 16)
        Me.lblInputNum.Text = "Input 1"
        Me.gbFreq.Controls.Add(Me.lblTblFreq)
        Me.gbFreq.Controls.Add(Me.cmbTxFrqTable1)
        Me.gbFreq.Controls.Add(Me.lblTX_Freq)
        Me.gbFreq.Controls.Add(Me.rtbTxFreq1)
        Me.gbFreq.Controls.Add(Me.lblMHz)
        Me.gbFreq.Controls.Add(Me.lblQC)
        Me.gbFreq.Controls.Add(Me.cmbTxScc1)
        Me.gbFreq.Controls.Add(Me.lblHz)
        Me.gbFreq.Controls.Add(Me.chkQCEncodePol1)
        Me.gbFreq.Controls.Add(Me.chkCompand1)
        Me.gbFreq.Controls.Add(Me.chkWidebandINPUT)
        Me.gbFreq.Controls.Add(Me.chkTXAlertTone1)
        Me.gbFreq.Controls.Add(Me.gbAlertTone)
        Me.gbFreq.Location = New System.Drawing.Point(6, 40)
        Me.gbFreq.Name = "gbFreq"
        Me.gbFreq.Size = New System.Drawing.Size(340, 172)
        Me.gbFreq.Text = "Radio Operation"
        Me.lblTblFreq.AutoSize = True
        Me.lblTblFreq.Location = New System.Drawing.Point(10, 25)
        Me.lblTblFreq.Name = "lblTblFreq"
        Me.lblTblFreq.Size = New System.Drawing.Size(106, 13)
        Me.lblTblFreq.Text = "Table Frequencies"
        Me.cmbTxFrqTable1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxFrqTable1.Location = New System.Drawing.Point(126, 21)
        Me.cmbTxFrqTable1.Name = "cmbTxFrqTable1"
        Me.cmbTxFrqTable1.Size = New System.Drawing.Size(200, 21)
        Me.lblTX_Freq.AutoSize = True
        Me.lblTX_Freq.Location = New System.Drawing.Point(10, 52)
        Me.lblTX_Freq.Name = "lblTX_Freq"
        Me.lblTX_Freq.Size = New System.Drawing.Size(76, 13)
        Me.lblTX_Freq.Text = "TX Frequency"
        Me.rtbTxFreq1.Location = New System.Drawing.Point(126, 49)
        Me.rtbTxFreq1.MaxLength = 10
        Me.rtbTxFreq1.Multiline = False
        Me.rtbTxFreq1.Name = "rtbTxFreq1"
        Me.rtbTxFreq1.Size = New System.Drawing.Size(90, 20)
        Me.lblMHz.AutoSize = True
        Me.lblMHz.Location = New System.Drawing.Point(222, 52)
        Me.lblMHz.Name = "lblMHz"
        Me.lblMHz.Size = New System.Drawing.Size(22, 13)
        Me.lblMHz.Text = "MHz"
        Me.lblQC.AutoSize = True
        Me.lblQC.Location = New System.Drawing.Point(10, 79)
        Me.lblQC.Name = "lblQC"
        Me.lblQC.Size = New System.Drawing.Size(40, 13)
        Me.lblQC.Text = "QC/DQC"
        Me.cmbTxScc1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxScc1.Items.AddRange(New Object() {"0:      None()", "1:      QC 67", "2:      QC 71.9", "3:      QC 74.4", "4:      QC 77.0", "5:      QC 79.7", "6:      QC 82.5", "7:      QC 85.4", "8:      QC 88.5", "9:      QC 91.5", "10:     QC 94.8", "11:     QC 97.4", "12:     QC 100.0", "13:     QC 103.5", "14:     QC 107.2", "15:     QC 110.9", "16:     QC 114.8", "17:     QC 118.8", "18:     QC 123.0", "19:     QC 127.3", "20:     QC 131.8", "21:     QC 136.5", "22:     QC 141.3", "23:     QC 146.2", "24:     QC 151.4", "25:     QC 156.7", "26:     QC 162.2", "27:     QC 167.9", "28:     QC 173.8", "29:     QC 179.9", "30:     QC 186.2", "31:     QC 192.8", "32:     QC 203.5", "33:     QC 210.7", "34:     QC 218.1", "35:     QC 225.7", "36:     QC 233.6", "37:     QC 241.8", "38:     QC 250.3", "39:     QC 69.4", "40:     QC 159.8", "41:     QC 165.5", "42:     QC 171.3", "43:     QC 177.3", "44:     None()", "45:     QC 183.5", "46:     QC 189.9", "47:     QC 196.6", "48:     QC 199.5", "49:     QC 206.5", "50:     QC 229.1", "51:     QC 254.1", "DQC 23", "DQC 25", "DQC 26", "DQC 31", "DQC 32", "DQC 36", "DQC 43", "DQC 47", "DQC 51", "DQC 53", "DQC 54", "DQC 65", "DQC 71", "DQC 72", "DQC 73", "DQC 74", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        Me.cmbTxScc1.Location = New System.Drawing.Point(126, 75)
        Me.cmbTxScc1.Name = "cmbTxScc1"
        Me.cmbTxScc1.Size = New System.Drawing.Size(150, 21)
        Me.lblHz.AutoSize = True
        Me.lblHz.Location = New System.Drawing.Point(282, 79)
        Me.lblHz.Name = "lblHz"
        Me.lblHz.Size = New System.Drawing.Size(16, 13)
        Me.lblHz.Text = "Hz"
        Me.chkQCEncodePol1.AutoSize = True
        Me.chkQCEncodePol1.Enabled = False
        Me.chkQCEncodePol1.Location = New System.Drawing.Point(10, 104)
        Me.chkQCEncodePol1.Name = "chkQCEncodePol1"
        Me.chkQCEncodePol1.Size = New System.Drawing.Size(84, 17)
        Me.chkQCEncodePol1.Text = "DQC Invert"
        Me.chkCompand1.AutoSize = True
        Me.chkCompand1.Location = New System.Drawing.Point(126, 104)
        Me.chkCompand1.Name = "chkCompand1"
        Me.chkCompand1.Size = New System.Drawing.Size(84, 17)
        Me.chkCompand1.Text = "Companding"
        Me.chkWidebandINPUT.AutoSize = True
        Me.chkWidebandINPUT.Enabled = False
        Me.chkWidebandINPUT.Location = New System.Drawing.Point(238, 104)
        Me.chkWidebandINPUT.Name = "chkWidebandINPUT"
        Me.chkWidebandINPUT.Size = New System.Drawing.Size(72, 17)
        Me.chkWidebandINPUT.Text = "Wideband"
        Me.chkTXAlertTone1.AutoSize = True
        Me.chkTXAlertTone1.Location = New System.Drawing.Point(10, 142)
        Me.chkTXAlertTone1.Name = "chkTXAlertTone1"
        Me.chkTXAlertTone1.Size = New System.Drawing.Size(102, 17)
        Me.chkTXAlertTone1.Text = "TX Alert Tone"
        Me.gbAlertTone.Controls.Add(Me.pnlAlertTone)
        Me.gbAlertTone.Location = New System.Drawing.Point(126, 124)
        Me.gbAlertTone.Name = "gbAlertTone"
        Me.gbAlertTone.Size = New System.Drawing.Size(170, 42)
        Me.gbAlertTone.Text = "Alert Tone Level"
        Me.pnlAlertTone.Controls.Add(Me.rbAlertToneHigh)
        Me.pnlAlertTone.Controls.Add(Me.rbAlertToneLow)
        Me.pnlAlertTone.Location = New System.Drawing.Point(6, 14)
        Me.pnlAlertTone.Name = "pnlAlertTone"
        Me.pnlAlertTone.Size = New System.Drawing.Size(158, 24)
        Me.rbAlertToneHigh.AutoSize = True
        Me.rbAlertToneHigh.Location = New System.Drawing.Point(3, 3)
        Me.rbAlertToneHigh.Name = "rbAlertToneHigh"
        Me.rbAlertToneHigh.Size = New System.Drawing.Size(48, 17)
        Me.rbAlertToneHigh.Text = "High"
        Me.rbAlertToneLow.AutoSize = True
        Me.rbAlertToneLow.Location = New System.Drawing.Point(80, 3)
        Me.rbAlertToneLow.Name = "rbAlertToneLow"
        Me.rbAlertToneLow.Size = New System.Drawing.Size(42, 17)
        Me.rbAlertToneLow.Text = "Low"
        Me.gbInput1Type.Controls.Add(Me.rbContactClo1)
        Me.gbInput1Type.Controls.Add(Me.rbTermAlm1)
        Me.gbInput1Type.Controls.Add(Me.rbAnalog1)
        Me.gbInput1Type.Controls.Add(Me.rbKeyfob1)
        Me.gbInput1Type.Controls.Add(Me.Label8)
        Me.gbInput1Type.Controls.Add(Me.Label9)
        Me.gbInput1Type.Location = New System.Drawing.Point(6, 218)
        Me.gbInput1Type.Name = "gbInput1Type"
        Me.gbInput1Type.Size = New System.Drawing.Size(340, 72)
        Me.gbInput1Type.Text = "Input Type"
        Me.rbContactClo1.AutoSize = True
        Me.rbContactClo1.Location = New System.Drawing.Point(10, 20)
        Me.rbContactClo1.Name = "rbContactClo1"
        Me.rbContactClo1.Size = New System.Drawing.Size(114, 17)
        Me.rbContactClo1.Text = "Contact Closure"
        Me.rbTermAlm1.AutoSize = True
        Me.rbTermAlm1.Location = New System.Drawing.Point(10, 46)
        Me.rbTermAlm1.Name = "rbTermAlm1"
        Me.rbTermAlm1.Size = New System.Drawing.Size(156, 17)
        Me.rbTermAlm1.Text = "Terminated Alarm Input"
        Me.rbAnalog1.AutoSize = True
        Me.rbAnalog1.Location = New System.Drawing.Point(200, 20)
        Me.rbAnalog1.Name = "rbAnalog1"
        Me.rbAnalog1.Size = New System.Drawing.Size(96, 17)
        Me.rbAnalog1.Text = "Analog Input"
        Me.rbKeyfob1.AutoSize = True
        Me.rbKeyfob1.Location = New System.Drawing.Point(200, 46)
        Me.rbKeyfob1.Name = "rbKeyfob1"
        Me.rbKeyfob1.Size = New System.Drawing.Size(60, 17)
        Me.rbKeyfob1.Text = "Keyfob"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(320, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(4, 13)
        Me.Label8.Text = ""
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(320, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(4, 13)
        Me.Label9.Text = ""
        Me.gbAnalogSet1.Controls.Add(Me.Label113)
        Me.gbAnalogSet1.Controls.Add(Me.rtbHiAnaSetPt1)
        Me.gbAnalogSet1.Controls.Add(Me.Label111)
        Me.gbAnalogSet1.Controls.Add(Me.rtbLoAnaSetPt1)
        Me.gbAnalogSet1.Controls.Add(Me.Label7)
        Me.gbAnalogSet1.Controls.Add(Me.rtbHyst1)
        Me.gbAnalogSet1.Location = New System.Drawing.Point(6, 296)
        Me.gbAnalogSet1.Name = "gbAnalogSet1"
        Me.gbAnalogSet1.Size = New System.Drawing.Size(340, 100)
        Me.gbAnalogSet1.Text = "Analog Settings"
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(10, 25)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(160, 13)
        Me.Label113.Text = "High Analog Setpoint (VDC)"
        Me.rtbHiAnaSetPt1.Location = New System.Drawing.Point(236, 22)
        Me.rtbHiAnaSetPt1.MaxLength = 5
        Me.rtbHiAnaSetPt1.Multiline = False
        Me.rtbHiAnaSetPt1.Name = "rtbHiAnaSetPt1"
        Me.rtbHiAnaSetPt1.Size = New System.Drawing.Size(70, 20)
        Me.rtbHiAnaSetPt1.Tag = "V|0|5|"
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(10, 51)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(154, 13)
        Me.Label111.Text = "Low Analog Setpoint (VDC)"
        Me.rtbLoAnaSetPt1.Location = New System.Drawing.Point(236, 48)
        Me.rtbLoAnaSetPt1.MaxLength = 5
        Me.rtbLoAnaSetPt1.Multiline = False
        Me.rtbLoAnaSetPt1.Name = "rtbLoAnaSetPt1"
        Me.rtbLoAnaSetPt1.Size = New System.Drawing.Size(70, 20)
        Me.rtbLoAnaSetPt1.Tag = "V|0|5|"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 13)
        Me.Label7.Text = "Hysteresis (VDC)"
        Me.rtbHyst1.Location = New System.Drawing.Point(236, 74)
        Me.rtbHyst1.MaxLength = 5
        Me.rtbHyst1.Multiline = False
        Me.rtbHyst1.Name = "rtbHyst1"
        Me.rtbHyst1.Size = New System.Drawing.Size(70, 20)
        Me.rtbHyst1.Tag = "V|0|5|"
        Me.gbLatching1.Controls.Add(Me.rbLatchNone1)
        Me.gbLatching1.Controls.Add(Me.rbLatchOpen1)
        Me.gbLatching1.Controls.Add(Me.chkLatchOpen1)
        Me.gbLatching1.Controls.Add(Me.rbLatchClosed1)
        Me.gbLatching1.Controls.Add(Me.chkLatchClosed1)
        Me.gbLatching1.Location = New System.Drawing.Point(6, 402)
        Me.gbLatching1.Name = "gbLatching1"
        Me.gbLatching1.Size = New System.Drawing.Size(340, 72)
        Me.gbLatching1.Text = "Latching"
        Me.rbLatchNone1.AutoSize = True
        Me.rbLatchNone1.Location = New System.Drawing.Point(10, 20)
        Me.rbLatchNone1.Name = "rbLatchNone1"
        Me.rbLatchNone1.Size = New System.Drawing.Size(48, 17)
        Me.rbLatchNone1.Text = "None"
        Me.rbLatchOpen1.AutoSize = True
        Me.rbLatchOpen1.Location = New System.Drawing.Point(10, 46)
        Me.rbLatchOpen1.Name = "rbLatchOpen1"
        Me.rbLatchOpen1.Size = New System.Drawing.Size(84, 17)
        Me.rbLatchOpen1.Text = "Latch Open"
        Me.chkLatchOpen1.AutoSize = True
        Me.chkLatchOpen1.Location = New System.Drawing.Point(10, 46)
        Me.chkLatchOpen1.Name = "chkLatchOpen1"
        Me.chkLatchOpen1.Size = New System.Drawing.Size(84, 17)
        Me.chkLatchOpen1.Text = "Latch Open"
        Me.chkLatchOpen1.Visible = False
        Me.rbLatchClosed1.AutoSize = True
        Me.rbLatchClosed1.Location = New System.Drawing.Point(170, 46)
        Me.rbLatchClosed1.Name = "rbLatchClosed1"
        Me.rbLatchClosed1.Size = New System.Drawing.Size(96, 17)
        Me.rbLatchClosed1.Text = "Latch Closed"
        Me.chkLatchClosed1.AutoSize = True
        Me.chkLatchClosed1.Location = New System.Drawing.Point(170, 46)
        Me.chkLatchClosed1.Name = "chkLatchClosed1"
        Me.chkLatchClosed1.Size = New System.Drawing.Size(96, 17)
        Me.chkLatchClosed1.Text = "Latch Closed"
        Me.chkLatchClosed1.Visible = False
        Me.chkPressNHoldRes.AutoSize = True
        Me.chkPressNHoldRes.Location = New System.Drawing.Point(16, 484)
        Me.chkPressNHoldRes.Name = "chkPressNHoldRes"
        Me.chkPressNHoldRes.Size = New System.Drawing.Size(144, 17)
        Me.chkPressNHoldRes.Text = "Press and Hold Reset"
        Me.gbInOP1.Controls.Add(Me.lblInputOpOpen)
        Me.gbInOP1.Controls.Add(Me.lblInputOpReset)
        Me.gbInOP1.Controls.Add(Me.lblInputOpKeyfobOp)
        Me.gbInOP1.Controls.Add(Me.lblInputOpClosed)
        Me.gbInOP1.Controls.Add(Me.lblInputOpAssist)
        Me.gbInOP1.Controls.Add(Me.lblInputOpKeyfobCl)
        Me.gbInOP1.Controls.Add(Me.pnlInOPOpen)
        Me.gbInOP1.Controls.Add(Me.pnlInOPClosed)
        Me.gbInOP1.Location = New System.Drawing.Point(352, 40)
        Me.gbInOP1.Name = "gbInOP1"
        Me.gbInOP1.Size = New System.Drawing.Size(638, 72)
        Me.gbInOP1.Text = "Input Operation"
        Me.lblInputOpOpen.AutoSize = True
        Me.lblInputOpOpen.Location = New System.Drawing.Point(253, 15)
        Me.lblInputOpOpen.Name = "lblInputOpOpen"
        Me.lblInputOpOpen.Size = New System.Drawing.Size(28, 13)
        Me.lblInputOpOpen.Text = "OPEN"
        Me.lblInputOpReset.AutoSize = True
        Me.lblInputOpReset.Location = New System.Drawing.Point(253, 15)
        Me.lblInputOpReset.Name = "lblInputOpReset"
        Me.lblInputOpReset.Size = New System.Drawing.Size(34, 13)
        Me.lblInputOpReset.Text = "RESET"
        Me.lblInputOpReset.Visible = False
        Me.lblInputOpKeyfobOp.AutoSize = True
        Me.lblInputOpKeyfobOp.Location = New System.Drawing.Point(253, 15)
        Me.lblInputOpKeyfobOp.Name = "lblInputOpKeyfobOp"
        Me.lblInputOpKeyfobOp.Size = New System.Drawing.Size(100, 13)
        Me.lblInputOpKeyfobOp.Text = "RENVERA-KEYFOB-1"
        Me.lblInputOpKeyfobOp.Visible = False
        Me.lblInputOpClosed.AutoSize = True
        Me.lblInputOpClosed.Location = New System.Drawing.Point(449, 15)
        Me.lblInputOpClosed.Name = "lblInputOpClosed"
        Me.lblInputOpClosed.Size = New System.Drawing.Size(40, 13)
        Me.lblInputOpClosed.Text = "CLOSED"
        Me.lblInputOpAssist.AutoSize = True
        Me.lblInputOpAssist.Location = New System.Drawing.Point(449, 15)
        Me.lblInputOpAssist.Name = "lblInputOpAssist"
        Me.lblInputOpAssist.Size = New System.Drawing.Size(40, 13)
        Me.lblInputOpAssist.Text = "ASSIST"
        Me.lblInputOpAssist.Visible = False
        Me.lblInputOpKeyfobCl.AutoSize = True
        Me.lblInputOpKeyfobCl.Location = New System.Drawing.Point(449, 15)
        Me.lblInputOpKeyfobCl.Name = "lblInputOpKeyfobCl"
        Me.lblInputOpKeyfobCl.Size = New System.Drawing.Size(100, 13)
        Me.lblInputOpKeyfobCl.Text = "RENVERA-KEYFOB-2"
        Me.lblInputOpKeyfobCl.Visible = False
        Me.pnlInOPOpen.Controls.Add(Me.cmbDebounceTimeOp1)
        Me.pnlInOPOpen.Location = New System.Drawing.Point(250, 34)
        Me.pnlInOPOpen.Name = "pnlInOPOpen"
        Me.pnlInOPOpen.Size = New System.Drawing.Size(184, 30)
        Me.cmbDebounceTimeOp1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDebounceTimeOp1.Items.AddRange(New Object() {"Normal", "Dwell 1", "Dwell 2", "Dwell 3", "Dwell 4", "Dwell 5", "Holdoff 1", "Holdoff 2", "Holdoff 3", "Holdoff 4", "Holdoff 5"})
        Me.cmbDebounceTimeOp1.Location = New System.Drawing.Point(3, 4)
        Me.cmbDebounceTimeOp1.Name = "cmbDebounceTimeOp1"
        Me.cmbDebounceTimeOp1.Size = New System.Drawing.Size(172, 21)
        Me.pnlInOPClosed.Controls.Add(Me.cmbDebounceTimeCl1)
        Me.pnlInOPClosed.Location = New System.Drawing.Point(446, 34)
        Me.pnlInOPClosed.Name = "pnlInOPClosed"
        Me.pnlInOPClosed.Size = New System.Drawing.Size(184, 30)
        Me.cmbDebounceTimeCl1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDebounceTimeCl1.Items.AddRange(New Object() {"Normal", "Dwell 1", "Dwell 2", "Dwell 3", "Dwell 4", "Dwell 5", "Holdoff 1", "Holdoff 2", "Holdoff 3", "Holdoff 4", "Holdoff 5"})
        Me.cmbDebounceTimeCl1.Location = New System.Drawing.Point(3, 4)
        Me.cmbDebounceTimeCl1.Name = "cmbDebounceTimeCl1"
        Me.cmbDebounceTimeCl1.Size = New System.Drawing.Size(172, 21)
        Me.gbANI1.Controls.Add(Me.rbDTMF1)
        Me.gbANI1.Controls.Add(Me.rbSelcall1)
        Me.gbANI1.Controls.Add(Me.rbANINone1)
        Me.gbANI1.Controls.Add(Me.lblANIOpen)
        Me.gbANI1.Controls.Add(Me.lblANIReset)
        Me.gbANI1.Controls.Add(Me.lblANIKeyOp)
        Me.gbANI1.Controls.Add(Me.lblANIClosed)
        Me.gbANI1.Controls.Add(Me.lblANIAssist)
        Me.gbANI1.Controls.Add(Me.lblANIKeyCl)
        Me.gbANI1.Controls.Add(Me.pnlANIOpen)
        Me.gbANI1.Controls.Add(Me.pnlANIClosed)
        Me.gbANI1.Location = New System.Drawing.Point(352, 118)
        Me.gbANI1.Name = "gbANI1"
        Me.gbANI1.Size = New System.Drawing.Size(638, 72)
        Me.gbANI1.Text = "ANI"
        Me.rbDTMF1.AutoSize = True
        Me.rbDTMF1.Location = New System.Drawing.Point(10, 40)
        Me.rbDTMF1.Name = "rbDTMF1"
        Me.rbDTMF1.Size = New System.Drawing.Size(48, 17)
        Me.rbDTMF1.Text = "DTMF"
        Me.rbSelcall1.AutoSize = True
        Me.rbSelcall1.Location = New System.Drawing.Point(78, 40)
        Me.rbSelcall1.Name = "rbSelcall1"
        Me.rbSelcall1.Size = New System.Drawing.Size(66, 17)
        Me.rbSelcall1.Text = "Selcall"
        Me.rbANINone1.AutoSize = True
        Me.rbANINone1.Location = New System.Drawing.Point(160, 40)
        Me.rbANINone1.Name = "rbANINone1"
        Me.rbANINone1.Size = New System.Drawing.Size(48, 17)
        Me.rbANINone1.Text = "None"
        Me.lblANIOpen.AutoSize = True
        Me.lblANIOpen.Location = New System.Drawing.Point(253, 15)
        Me.lblANIOpen.Name = "lblANIOpen"
        Me.lblANIOpen.Size = New System.Drawing.Size(28, 13)
        Me.lblANIOpen.Text = "OPEN"
        Me.lblANIReset.AutoSize = True
        Me.lblANIReset.Location = New System.Drawing.Point(253, 15)
        Me.lblANIReset.Name = "lblANIReset"
        Me.lblANIReset.Size = New System.Drawing.Size(34, 13)
        Me.lblANIReset.Text = "RESET"
        Me.lblANIReset.Visible = False
        Me.lblANIKeyOp.AutoSize = True
        Me.lblANIKeyOp.Location = New System.Drawing.Point(253, 15)
        Me.lblANIKeyOp.Name = "lblANIKeyOp"
        Me.lblANIKeyOp.Size = New System.Drawing.Size(100, 13)
        Me.lblANIKeyOp.Text = "RENVERA-KEYFOB-1"
        Me.lblANIKeyOp.Visible = False
        Me.lblANIClosed.AutoSize = True
        Me.lblANIClosed.Location = New System.Drawing.Point(449, 15)
        Me.lblANIClosed.Name = "lblANIClosed"
        Me.lblANIClosed.Size = New System.Drawing.Size(40, 13)
        Me.lblANIClosed.Text = "CLOSED"
        Me.lblANIAssist.AutoSize = True
        Me.lblANIAssist.Location = New System.Drawing.Point(449, 15)
        Me.lblANIAssist.Name = "lblANIAssist"
        Me.lblANIAssist.Size = New System.Drawing.Size(40, 13)
        Me.lblANIAssist.Text = "ASSIST"
        Me.lblANIAssist.Visible = False
        Me.lblANIKeyCl.AutoSize = True
        Me.lblANIKeyCl.Location = New System.Drawing.Point(449, 15)
        Me.lblANIKeyCl.Name = "lblANIKeyCl"
        Me.lblANIKeyCl.Size = New System.Drawing.Size(100, 13)
        Me.lblANIKeyCl.Text = "RENVERA-KEYFOB-2"
        Me.lblANIKeyCl.Visible = False
        Me.pnlANIOpen.Controls.Add(Me.lblDTMF_1op)
        Me.pnlANIOpen.Controls.Add(Me.rtbDTMF_1op)
        Me.pnlANIOpen.Controls.Add(Me.lblSelcall_1op)
        Me.pnlANIOpen.Controls.Add(Me.rtbSelcall_1op)
        Me.pnlANIOpen.Location = New System.Drawing.Point(250, 34)
        Me.pnlANIOpen.Name = "pnlANIOpen"
        Me.pnlANIOpen.Size = New System.Drawing.Size(184, 30)
        Me.lblDTMF_1op.AutoSize = True
        Me.lblDTMF_1op.Location = New System.Drawing.Point(3, 8)
        Me.lblDTMF_1op.Name = "lblDTMF_1op"
        Me.lblDTMF_1op.Size = New System.Drawing.Size(28, 13)
        Me.lblDTMF_1op.Text = "DTMF"
        Me.rtbDTMF_1op.Location = New System.Drawing.Point(70, 5)
        Me.rtbDTMF_1op.MaxLength = 9
        Me.rtbDTMF_1op.Multiline = False
        Me.rtbDTMF_1op.Name = "rtbDTMF_1op"
        Me.rtbDTMF_1op.Size = New System.Drawing.Size(110, 20)
        Me.lblSelcall_1op.AutoSize = True
        Me.lblSelcall_1op.Location = New System.Drawing.Point(3, 8)
        Me.lblSelcall_1op.Name = "lblSelcall_1op"
        Me.lblSelcall_1op.Size = New System.Drawing.Size(64, 13)
        Me.lblSelcall_1op.Text = "Selcall ID"
        Me.lblSelcall_1op.Visible = False
        Me.rtbSelcall_1op.Location = New System.Drawing.Point(70, 5)
        Me.rtbSelcall_1op.MaxLength = 7
        Me.rtbSelcall_1op.Multiline = False
        Me.rtbSelcall_1op.Name = "rtbSelcall_1op"
        Me.rtbSelcall_1op.Size = New System.Drawing.Size(110, 20)
        Me.rtbSelcall_1op.Visible = False
        Me.pnlANIClosed.Controls.Add(Me.lblDTMF_1cl)
        Me.pnlANIClosed.Controls.Add(Me.rtbDTMF_1cl)
        Me.pnlANIClosed.Controls.Add(Me.lblSelcall_1cl)
        Me.pnlANIClosed.Controls.Add(Me.rtbSelcall_1cl)
        Me.pnlANIClosed.Location = New System.Drawing.Point(446, 34)
        Me.pnlANIClosed.Name = "pnlANIClosed"
        Me.pnlANIClosed.Size = New System.Drawing.Size(184, 30)
        Me.lblDTMF_1cl.AutoSize = True
        Me.lblDTMF_1cl.Location = New System.Drawing.Point(3, 8)
        Me.lblDTMF_1cl.Name = "lblDTMF_1cl"
        Me.lblDTMF_1cl.Size = New System.Drawing.Size(28, 13)
        Me.lblDTMF_1cl.Text = "DTMF"
        Me.rtbDTMF_1cl.Location = New System.Drawing.Point(70, 5)
        Me.rtbDTMF_1cl.MaxLength = 9
        Me.rtbDTMF_1cl.Multiline = False
        Me.rtbDTMF_1cl.Name = "rtbDTMF_1cl"
        Me.rtbDTMF_1cl.Size = New System.Drawing.Size(110, 20)
        Me.lblSelcall_1cl.AutoSize = True
        Me.lblSelcall_1cl.Location = New System.Drawing.Point(3, 8)
        Me.lblSelcall_1cl.Name = "lblSelcall_1cl"
        Me.lblSelcall_1cl.Size = New System.Drawing.Size(64, 13)
        Me.lblSelcall_1cl.Text = "Selcall ID"
        Me.lblSelcall_1cl.Visible = False
        Me.rtbSelcall_1cl.Location = New System.Drawing.Point(70, 5)
        Me.rtbSelcall_1cl.MaxLength = 7
        Me.rtbSelcall_1cl.Multiline = False
        Me.rtbSelcall_1cl.Name = "rtbSelcall_1cl"
        Me.rtbSelcall_1cl.Size = New System.Drawing.Size(110, 20)
        Me.rtbSelcall_1cl.Visible = False
        Me.GroupBox9.Controls.Add(Me.lblRepMsgOnTx)
        Me.GroupBox9.Controls.Add(Me.lblNumMsgTxs)
        Me.GroupBox9.Controls.Add(Me.lblTimeBetnTxs)
        Me.GroupBox9.Controls.Add(Me.lblMsgRepOp)
        Me.GroupBox9.Controls.Add(Me.lblMsgRepReset)
        Me.GroupBox9.Controls.Add(Me.lblMsgRepKeyfobOp)
        Me.GroupBox9.Controls.Add(Me.lblMsgRepCl1)
        Me.GroupBox9.Controls.Add(Me.lblMsgRepAssist)
        Me.GroupBox9.Controls.Add(Me.lblMsgRepKeyfobCl)
        Me.GroupBox9.Controls.Add(Me.pnlMsgRepOpen)
        Me.GroupBox9.Controls.Add(Me.pnlMsgRepClose)
        Me.GroupBox9.Location = New System.Drawing.Point(352, 196)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(638, 126)
        Me.GroupBox9.Text = "Message Repeat"
        Me.lblRepMsgOnTx.AutoSize = True
        Me.lblRepMsgOnTx.Location = New System.Drawing.Point(10, 41)
        Me.lblRepMsgOnTx.Name = "lblRepMsgOnTx"
        Me.lblRepMsgOnTx.Size = New System.Drawing.Size(202, 13)
        Me.lblRepMsgOnTx.Text = "Play message on each transmission"
        Me.lblNumMsgTxs.AutoSize = True
        Me.lblNumMsgTxs.Location = New System.Drawing.Point(10, 69)
        Me.lblNumMsgTxs.Name = "lblNumMsgTxs"
        Me.lblNumMsgTxs.Size = New System.Drawing.Size(190, 13)
        Me.lblNumMsgTxs.Text = "Number of message transmissions"
        Me.lblTimeBetnTxs.AutoSize = True
        Me.lblTimeBetnTxs.Location = New System.Drawing.Point(10, 97)
        Me.lblTimeBetnTxs.Name = "lblTimeBetnTxs"
        Me.lblTimeBetnTxs.Size = New System.Drawing.Size(160, 13)
        Me.lblTimeBetnTxs.Text = "Time between transmissions"
        Me.lblMsgRepOp.AutoSize = True
        Me.lblMsgRepOp.Location = New System.Drawing.Point(253, 15)
        Me.lblMsgRepOp.Name = "lblMsgRepOp"
        Me.lblMsgRepOp.Size = New System.Drawing.Size(28, 13)
        Me.lblMsgRepOp.Text = "OPEN"
        Me.lblMsgRepReset.AutoSize = True
        Me.lblMsgRepReset.Location = New System.Drawing.Point(253, 15)
        Me.lblMsgRepReset.Name = "lblMsgRepReset"
        Me.lblMsgRepReset.Size = New System.Drawing.Size(34, 13)
        Me.lblMsgRepReset.Text = "RESET"
        Me.lblMsgRepReset.Visible = False
        Me.lblMsgRepKeyfobOp.AutoSize = True
        Me.lblMsgRepKeyfobOp.Location = New System.Drawing.Point(253, 15)
        Me.lblMsgRepKeyfobOp.Name = "lblMsgRepKeyfobOp"
        Me.lblMsgRepKeyfobOp.Size = New System.Drawing.Size(100, 13)
        Me.lblMsgRepKeyfobOp.Text = "RENVERA-KEYFOB-1"
        Me.lblMsgRepKeyfobOp.Visible = False
        Me.lblMsgRepCl1.AutoSize = True
        Me.lblMsgRepCl1.Location = New System.Drawing.Point(449, 15)
        Me.lblMsgRepCl1.Name = "lblMsgRepCl1"
        Me.lblMsgRepCl1.Size = New System.Drawing.Size(40, 13)
        Me.lblMsgRepCl1.Text = "CLOSED"
        Me.lblMsgRepAssist.AutoSize = True
        Me.lblMsgRepAssist.Location = New System.Drawing.Point(449, 15)
        Me.lblMsgRepAssist.Name = "lblMsgRepAssist"
        Me.lblMsgRepAssist.Size = New System.Drawing.Size(40, 13)
        Me.lblMsgRepAssist.Text = "ASSIST"
        Me.lblMsgRepAssist.Visible = False
        Me.lblMsgRepKeyfobCl.AutoSize = True
        Me.lblMsgRepKeyfobCl.Location = New System.Drawing.Point(449, 15)
        Me.lblMsgRepKeyfobCl.Name = "lblMsgRepKeyfobCl"
        Me.lblMsgRepKeyfobCl.Size = New System.Drawing.Size(100, 13)
        Me.lblMsgRepKeyfobCl.Text = "RENVERA-KEYFOB-2"
        Me.lblMsgRepKeyfobCl.Visible = False
        Me.pnlMsgRepOpen.Controls.Add(Me.cmbRepeatPhraseOP1)
        Me.pnlMsgRepOpen.Controls.Add(Me.cmbRepeatMsgOP1)
        Me.pnlMsgRepOpen.Controls.Add(Me.cmbTimeBetweenMsgOP1)
        Me.pnlMsgRepOpen.Location = New System.Drawing.Point(250, 34)
        Me.pnlMsgRepOpen.Name = "pnlMsgRepOpen"
        Me.pnlMsgRepOpen.Size = New System.Drawing.Size(184, 86)
        Me.cmbRepeatPhraseOP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRepeatPhraseOP1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbRepeatPhraseOP1.Location = New System.Drawing.Point(3, 4)
        Me.cmbRepeatPhraseOP1.Name = "cmbRepeatPhraseOP1"
        Me.cmbRepeatPhraseOP1.Size = New System.Drawing.Size(172, 21)
        Me.cmbRepeatMsgOP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRepeatMsgOP1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbRepeatMsgOP1.Location = New System.Drawing.Point(3, 32)
        Me.cmbRepeatMsgOP1.Name = "cmbRepeatMsgOP1"
        Me.cmbRepeatMsgOP1.Size = New System.Drawing.Size(172, 21)
        Me.cmbTimeBetweenMsgOP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimeBetweenMsgOP1.Items.AddRange(New Object() {"No Message", "15 Seconds", "30 Seconds", "45 Seconds", "1 Minute", "2 Minutes", "3 Minutes", "4 Minutes", "5 Minutes", "10 Minutes", "15 Minutes", "20 Minutes", "30 Minutes", "45 Minutes", "1 Hour", "2 Hours"})
        Me.cmbTimeBetweenMsgOP1.Location = New System.Drawing.Point(3, 60)
        Me.cmbTimeBetweenMsgOP1.Name = "cmbTimeBetweenMsgOP1"
        Me.cmbTimeBetweenMsgOP1.Size = New System.Drawing.Size(172, 21)
        Me.pnlMsgRepClose.Controls.Add(Me.cmbRepeatPhraseCL1)
        Me.pnlMsgRepClose.Controls.Add(Me.cmbRepeatMsgCL1)
        Me.pnlMsgRepClose.Controls.Add(Me.cmbTimeBetweenMsgCL1)
        Me.pnlMsgRepClose.Location = New System.Drawing.Point(446, 34)
        Me.pnlMsgRepClose.Name = "pnlMsgRepClose"
        Me.pnlMsgRepClose.Size = New System.Drawing.Size(184, 86)
        Me.cmbRepeatPhraseCL1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRepeatPhraseCL1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbRepeatPhraseCL1.Location = New System.Drawing.Point(3, 4)
        Me.cmbRepeatPhraseCL1.Name = "cmbRepeatPhraseCL1"
        Me.cmbRepeatPhraseCL1.Size = New System.Drawing.Size(172, 21)
        Me.cmbRepeatMsgCL1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRepeatMsgCL1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbRepeatMsgCL1.Location = New System.Drawing.Point(3, 32)
        Me.cmbRepeatMsgCL1.Name = "cmbRepeatMsgCL1"
        Me.cmbRepeatMsgCL1.Size = New System.Drawing.Size(172, 21)
        Me.cmbTimeBetweenMsgCL1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimeBetweenMsgCL1.Items.AddRange(New Object() {"No Message", "15 Seconds", "30 Seconds", "45 Seconds", "1 Minute", "2 Minutes", "3 Minutes", "4 Minutes", "5 Minutes", "10 Minutes", "15 Minutes", "20 Minutes", "30 Minutes", "45 Minutes", "1 Hour", "2 Hours"})
        Me.cmbTimeBetweenMsgCL1.Location = New System.Drawing.Point(3, 60)
        Me.cmbTimeBetweenMsgCL1.Name = "cmbTimeBetweenMsgCL1"
        Me.cmbTimeBetweenMsgCL1.Size = New System.Drawing.Size(172, 21)
        Me.gbVoiceMessages.Controls.Add(Me.Label20)
        Me.gbVoiceMessages.Controls.Add(Me.Label23)
        Me.gbVoiceMessages.Controls.Add(Me.lblVMOpen)
        Me.gbVoiceMessages.Controls.Add(Me.lblVMReset)
        Me.gbVoiceMessages.Controls.Add(Me.lblVMKeyfobOp)
        Me.gbVoiceMessages.Controls.Add(Me.lblVMClosed)
        Me.gbVoiceMessages.Controls.Add(Me.lblVMAssist)
        Me.gbVoiceMessages.Controls.Add(Me.lblVMKeyfobCl)
        Me.gbVoiceMessages.Controls.Add(Me.pnlVoiceMsgOpen)
        Me.gbVoiceMessages.Controls.Add(Me.pnlVoiceMsgClose)
        Me.gbVoiceMessages.Location = New System.Drawing.Point(352, 328)
        Me.gbVoiceMessages.Name = "gbVoiceMessages"
        Me.gbVoiceMessages.Size = New System.Drawing.Size(638, 126)
        Me.gbVoiceMessages.Text = "Voice Messages"
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 13)
        Me.Label20.Text = "Recorded"
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 69)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 13)
        Me.Label23.Text = "Allotted time"
        Me.lblVMOpen.AutoSize = True
        Me.lblVMOpen.Location = New System.Drawing.Point(253, 15)
        Me.lblVMOpen.Name = "lblVMOpen"
        Me.lblVMOpen.Size = New System.Drawing.Size(28, 13)
        Me.lblVMOpen.Text = "OPEN"
        Me.lblVMReset.AutoSize = True
        Me.lblVMReset.Location = New System.Drawing.Point(253, 15)
        Me.lblVMReset.Name = "lblVMReset"
        Me.lblVMReset.Size = New System.Drawing.Size(34, 13)
        Me.lblVMReset.Text = "RESET"
        Me.lblVMReset.Visible = False
        Me.lblVMKeyfobOp.AutoSize = True
        Me.lblVMKeyfobOp.Location = New System.Drawing.Point(253, 15)
        Me.lblVMKeyfobOp.Name = "lblVMKeyfobOp"
        Me.lblVMKeyfobOp.Size = New System.Drawing.Size(100, 13)
        Me.lblVMKeyfobOp.Text = "RENVERA-KEYFOB-1"
        Me.lblVMKeyfobOp.Visible = False
        Me.lblVMClosed.AutoSize = True
        Me.lblVMClosed.Location = New System.Drawing.Point(449, 15)
        Me.lblVMClosed.Name = "lblVMClosed"
        Me.lblVMClosed.Size = New System.Drawing.Size(40, 13)
        Me.lblVMClosed.Text = "CLOSED"
        Me.lblVMAssist.AutoSize = True
        Me.lblVMAssist.Location = New System.Drawing.Point(449, 15)
        Me.lblVMAssist.Name = "lblVMAssist"
        Me.lblVMAssist.Size = New System.Drawing.Size(40, 13)
        Me.lblVMAssist.Text = "ASSIST"
        Me.lblVMAssist.Visible = False
        Me.lblVMKeyfobCl.AutoSize = True
        Me.lblVMKeyfobCl.Location = New System.Drawing.Point(449, 15)
        Me.lblVMKeyfobCl.Name = "lblVMKeyfobCl"
        Me.lblVMKeyfobCl.Size = New System.Drawing.Size(100, 13)
        Me.lblVMKeyfobCl.Text = "RENVERA-KEYFOB-2"
        Me.lblVMKeyfobCl.Visible = False
        Me.pnlVoiceMsgOpen.Controls.Add(Me.rtbMsgInp_1_Op_Rec)
        Me.pnlVoiceMsgOpen.Controls.Add(Me.rtbOpen_Time1)
        Me.pnlVoiceMsgOpen.Controls.Add(Me.cmdRecordOpen1)
        Me.pnlVoiceMsgOpen.Controls.Add(Me.cmdPlayOpen1)
        Me.pnlVoiceMsgOpen.Location = New System.Drawing.Point(250, 34)
        Me.pnlVoiceMsgOpen.Name = "pnlVoiceMsgOpen"
        Me.pnlVoiceMsgOpen.Size = New System.Drawing.Size(184, 86)
        Me.rtbMsgInp_1_Op_Rec.Location = New System.Drawing.Point(3, 4)
        Me.rtbMsgInp_1_Op_Rec.Multiline = False
        Me.rtbMsgInp_1_Op_Rec.Name = "rtbMsgInp_1_Op_Rec"
        Me.rtbMsgInp_1_Op_Rec.ReadOnly = True
        Me.rtbMsgInp_1_Op_Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtbOpen_Time1.Location = New System.Drawing.Point(3, 32)
        Me.rtbOpen_Time1.Multiline = False
        Me.rtbOpen_Time1.Name = "rtbOpen_Time1"
        Me.rtbOpen_Time1.ReadOnly = True
        Me.rtbOpen_Time1.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecordOpen1.Location = New System.Drawing.Point(3, 58)
        Me.cmdRecordOpen1.Name = "cmdRecordOpen1"
        Me.cmdRecordOpen1.Size = New System.Drawing.Size(85, 23)
        Me.cmdRecordOpen1.Text = "Record"
        Me.cmdPlayOpen1.Location = New System.Drawing.Point(95, 58)
        Me.cmdPlayOpen1.Name = "cmdPlayOpen1"
        Me.cmdPlayOpen1.Size = New System.Drawing.Size(85, 23)
        Me.cmdPlayOpen1.Text = "Play"
        Me.pnlVoiceMsgClose.Controls.Add(Me.rtbMsgInp_1_Cl_Rec)
        Me.pnlVoiceMsgClose.Controls.Add(Me.rtbClosed_Time1)
        Me.pnlVoiceMsgClose.Controls.Add(Me.cmdRecordClosed1)
        Me.pnlVoiceMsgClose.Controls.Add(Me.cmdPlayClosed1)
        Me.pnlVoiceMsgClose.Location = New System.Drawing.Point(446, 34)
        Me.pnlVoiceMsgClose.Name = "pnlVoiceMsgClose"
        Me.pnlVoiceMsgClose.Size = New System.Drawing.Size(184, 86)
        Me.rtbMsgInp_1_Cl_Rec.Location = New System.Drawing.Point(3, 4)
        Me.rtbMsgInp_1_Cl_Rec.Multiline = False
        Me.rtbMsgInp_1_Cl_Rec.Name = "rtbMsgInp_1_Cl_Rec"
        Me.rtbMsgInp_1_Cl_Rec.ReadOnly = True
        Me.rtbMsgInp_1_Cl_Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtbClosed_Time1.Location = New System.Drawing.Point(3, 32)
        Me.rtbClosed_Time1.Multiline = False
        Me.rtbClosed_Time1.Name = "rtbClosed_Time1"
        Me.rtbClosed_Time1.ReadOnly = True
        Me.rtbClosed_Time1.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecordClosed1.Location = New System.Drawing.Point(3, 58)
        Me.cmdRecordClosed1.Name = "cmdRecordClosed1"
        Me.cmdRecordClosed1.Size = New System.Drawing.Size(85, 23)
        Me.cmdRecordClosed1.Text = "Record"
        Me.cmdPlayClosed1.Location = New System.Drawing.Point(95, 58)
        Me.cmdPlayClosed1.Name = "cmdPlayClosed1"
        Me.cmdPlayClosed1.Size = New System.Drawing.Size(85, 23)
        Me.cmdPlayClosed1.Text = "Play"
        Me.gbPower.Controls.Add(Me.lblPowOptions)
        Me.gbPower.Controls.Add(Me.Label81)
        Me.gbPower.Controls.Add(Me.cmbTxFrqTablePwr)
        Me.gbPower.Controls.Add(Me.Label21)
        Me.gbPower.Controls.Add(Me.rtbTxFreqPwr)
        Me.gbPower.Controls.Add(Me.Label41)
        Me.gbPower.Controls.Add(Me.Label79)
        Me.gbPower.Controls.Add(Me.cmbTxSccPwr)
        Me.gbPower.Controls.Add(Me.Label80)
        Me.gbPower.Controls.Add(Me.chkQCEncodePolPwr)
        Me.gbPower.Controls.Add(Me.chkCompandPwr)
        Me.gbPower.Controls.Add(Me.chkWidebandPWR)
        Me.gbPower.Controls.Add(Me.chkTXAlertTonePwr)
        Me.gbPower.Controls.Add(Me.gbAlertTonePwr)
        Me.gbPower.Controls.Add(Me.gbANIPower)
        Me.gbPower.Controls.Add(Me.GroupBox3)
        Me.gbPower.Controls.Add(Me.GroupBox7)
        Me.gbPower.Location = New System.Drawing.Point(2, 54)
        Me.gbPower.Name = "gbPower"
        Me.gbPower.Size = New System.Drawing.Size(996, 596)
        Me.gbPower.Visible = False
        Me.lblPowOptions.AutoSize = True
        Me.lblPowOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPowOptions.Location = New System.Drawing.Point(10, 16)
        Me.lblPowOptions.Name = "lblPowOptions"
        Me.lblPowOptions.Size = New System.Drawing.Size(110, 16)
        Me.lblPowOptions.Text = "Power Options"
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(14, 47)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(106, 13)
        Me.Label81.Text = "Table Frequencies"
        Me.cmbTxFrqTablePwr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxFrqTablePwr.Location = New System.Drawing.Point(130, 43)
        Me.cmbTxFrqTablePwr.Name = "cmbTxFrqTablePwr"
        Me.cmbTxFrqTablePwr.Size = New System.Drawing.Size(200, 21)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 13)
        Me.Label21.Text = "TX Frequency"
        Me.rtbTxFreqPwr.Location = New System.Drawing.Point(130, 71)
        Me.rtbTxFreqPwr.MaxLength = 10
        Me.rtbTxFreqPwr.Multiline = False
        Me.rtbTxFreqPwr.Name = "rtbTxFreqPwr"
        Me.rtbTxFreqPwr.Size = New System.Drawing.Size(90, 20)
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(226, 74)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(22, 13)
        Me.Label41.Text = "MHz"
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(14, 101)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(40, 13)
        Me.Label79.Text = "QC/DQC"
        Me.cmbTxSccPwr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTxSccPwr.Items.AddRange(New Object() {"0:      None()", "1:      QC 67", "2:      QC 71.9", "3:      QC 74.4", "4:      QC 77.0", "5:      QC 79.7", "6:      QC 82.5", "7:      QC 85.4", "8:      QC 88.5", "9:      QC 91.5", "10:     QC 94.8", "11:     QC 97.4", "12:     QC 100.0", "13:     QC 103.5", "14:     QC 107.2", "15:     QC 110.9", "16:     QC 114.8", "17:     QC 118.8", "18:     QC 123.0", "19:     QC 127.3", "20:     QC 131.8", "21:     QC 136.5", "22:     QC 141.3", "23:     QC 146.2", "24:     QC 151.4", "25:     QC 156.7", "26:     QC 162.2", "27:     QC 167.9", "28:     QC 173.8", "29:     QC 179.9", "30:     QC 186.2", "31:     QC 192.8", "32:     QC 203.5", "33:     QC 210.7", "34:     QC 218.1", "35:     QC 225.7", "36:     QC 233.6", "37:     QC 241.8", "38:     QC 250.3", "39:     QC 69.4", "40:     QC 159.8", "41:     QC 165.5", "42:     QC 171.3", "43:     QC 177.3", "44:     None()", "45:     QC 183.5", "46:     QC 189.9", "47:     QC 196.6", "48:     QC 199.5", "49:     QC 206.5", "50:     QC 229.1", "51:     QC 254.1", "DQC 23", "DQC 25", "DQC 26", "DQC 31", "DQC 32", "DQC 36", "DQC 43", "DQC 47", "DQC 51", "DQC 53", "DQC 54", "DQC 65", "DQC 71", "DQC 72", "DQC 73", "DQC 74", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        Me.cmbTxSccPwr.Location = New System.Drawing.Point(130, 97)
        Me.cmbTxSccPwr.Name = "cmbTxSccPwr"
        Me.cmbTxSccPwr.Size = New System.Drawing.Size(150, 21)
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(286, 101)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(16, 13)
        Me.Label80.Text = "Hz"
        Me.chkQCEncodePolPwr.AutoSize = True
        Me.chkQCEncodePolPwr.Enabled = False
        Me.chkQCEncodePolPwr.Location = New System.Drawing.Point(14, 126)
        Me.chkQCEncodePolPwr.Name = "chkQCEncodePolPwr"
        Me.chkQCEncodePolPwr.Size = New System.Drawing.Size(84, 17)
        Me.chkQCEncodePolPwr.Text = "DQC Invert"
        Me.chkCompandPwr.AutoSize = True
        Me.chkCompandPwr.Location = New System.Drawing.Point(130, 126)
        Me.chkCompandPwr.Name = "chkCompandPwr"
        Me.chkCompandPwr.Size = New System.Drawing.Size(84, 17)
        Me.chkCompandPwr.Text = "Companding"
        Me.chkWidebandPWR.AutoSize = True
        Me.chkWidebandPWR.Enabled = False
        Me.chkWidebandPWR.Location = New System.Drawing.Point(242, 126)
        Me.chkWidebandPWR.Name = "chkWidebandPWR"
        Me.chkWidebandPWR.Size = New System.Drawing.Size(72, 17)
        Me.chkWidebandPWR.Text = "Wideband"
        Me.chkTXAlertTonePwr.AutoSize = True
        Me.chkTXAlertTonePwr.Location = New System.Drawing.Point(14, 164)
        Me.chkTXAlertTonePwr.Name = "chkTXAlertTonePwr"
        Me.chkTXAlertTonePwr.Size = New System.Drawing.Size(102, 17)
        Me.chkTXAlertTonePwr.Text = "TX Alert Tone"
        Me.gbAlertTonePwr.Controls.Add(Me.pnlAlertTonePwr)
        Me.gbAlertTonePwr.Location = New System.Drawing.Point(130, 146)
        Me.gbAlertTonePwr.Name = "gbAlertTonePwr"
        Me.gbAlertTonePwr.Size = New System.Drawing.Size(170, 42)
        Me.gbAlertTonePwr.Text = "Alert Tone Level"
        Me.pnlAlertTonePwr.Controls.Add(Me.rbAlertToneHighPwr)
        Me.pnlAlertTonePwr.Controls.Add(Me.rbAlertToneLowPwr)
        Me.pnlAlertTonePwr.Location = New System.Drawing.Point(6, 14)
        Me.pnlAlertTonePwr.Name = "pnlAlertTonePwr"
        Me.pnlAlertTonePwr.Size = New System.Drawing.Size(158, 24)
        Me.rbAlertToneHighPwr.AutoSize = True
        Me.rbAlertToneHighPwr.Location = New System.Drawing.Point(3, 3)
        Me.rbAlertToneHighPwr.Name = "rbAlertToneHighPwr"
        Me.rbAlertToneHighPwr.Size = New System.Drawing.Size(48, 17)
        Me.rbAlertToneHighPwr.Text = "High"
        Me.rbAlertToneLowPwr.AutoSize = True
        Me.rbAlertToneLowPwr.Location = New System.Drawing.Point(80, 3)
        Me.rbAlertToneLowPwr.Name = "rbAlertToneLowPwr"
        Me.rbAlertToneLowPwr.Size = New System.Drawing.Size(42, 17)
        Me.rbAlertToneLowPwr.Text = "Low"
        Me.gbANIPower.Controls.Add(Me.rbDTMFPower)
        Me.gbANIPower.Controls.Add(Me.rbSelcallPower)
        Me.gbANIPower.Controls.Add(Me.rbANINonePower)
        Me.gbANIPower.Controls.Add(Me.lblDTMF_Power)
        Me.gbANIPower.Controls.Add(Me.rtbDTMF_Power)
        Me.gbANIPower.Controls.Add(Me.lblSelcall_Power)
        Me.gbANIPower.Controls.Add(Me.rtbSelcall_Power)
        Me.gbANIPower.Location = New System.Drawing.Point(6, 200)
        Me.gbANIPower.Name = "gbANIPower"
        Me.gbANIPower.Size = New System.Drawing.Size(484, 80)
        Me.gbANIPower.Text = "ANI"
        Me.rbDTMFPower.AutoSize = True
        Me.rbDTMFPower.Location = New System.Drawing.Point(10, 20)
        Me.rbDTMFPower.Name = "rbDTMFPower"
        Me.rbDTMFPower.Size = New System.Drawing.Size(48, 17)
        Me.rbDTMFPower.Text = "DTMF"
        Me.rbSelcallPower.AutoSize = True
        Me.rbSelcallPower.Location = New System.Drawing.Point(90, 20)
        Me.rbSelcallPower.Name = "rbSelcallPower"
        Me.rbSelcallPower.Size = New System.Drawing.Size(66, 17)
        Me.rbSelcallPower.Text = "Selcall"
        Me.rbANINonePower.AutoSize = True
        Me.rbANINonePower.Location = New System.Drawing.Point(180, 20)
        Me.rbANINonePower.Name = "rbANINonePower"
        Me.rbANINonePower.Size = New System.Drawing.Size(48, 17)
        Me.rbANINonePower.Text = "None"
        Me.lblDTMF_Power.AutoSize = True
        Me.lblDTMF_Power.Location = New System.Drawing.Point(10, 52)
        Me.lblDTMF_Power.Name = "lblDTMF_Power"
        Me.lblDTMF_Power.Size = New System.Drawing.Size(28, 13)
        Me.lblDTMF_Power.Text = "DTMF"
        Me.rtbDTMF_Power.Location = New System.Drawing.Point(90, 49)
        Me.rtbDTMF_Power.MaxLength = 9
        Me.rtbDTMF_Power.Multiline = False
        Me.rtbDTMF_Power.Name = "rtbDTMF_Power"
        Me.rtbDTMF_Power.Size = New System.Drawing.Size(120, 20)
        Me.lblSelcall_Power.AutoSize = True
        Me.lblSelcall_Power.Location = New System.Drawing.Point(10, 52)
        Me.lblSelcall_Power.Name = "lblSelcall_Power"
        Me.lblSelcall_Power.Size = New System.Drawing.Size(64, 13)
        Me.lblSelcall_Power.Text = "Selcall ID"
        Me.lblSelcall_Power.Visible = False
        Me.rtbSelcall_Power.Location = New System.Drawing.Point(90, 49)
        Me.rtbSelcall_Power.MaxLength = 7
        Me.rtbSelcall_Power.Multiline = False
        Me.rtbSelcall_Power.Name = "rtbSelcall_Power"
        Me.rtbSelcall_Power.Size = New System.Drawing.Size(120, 20)
        Me.rtbSelcall_Power.Visible = False
        Me.GroupBox3.Controls.Add(Me.Label126)
        Me.GroupBox3.Controls.Add(Me.cmbRepeatPhrasePwr)
        Me.GroupBox3.Controls.Add(Me.Label127)
        Me.GroupBox3.Controls.Add(Me.cmbTimeBetweenMsgPwr)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 286)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(484, 80)
        Me.GroupBox3.Text = "Message Repeat"
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(10, 25)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(202, 13)
        Me.Label126.Text = "Play message on each transmission"
        Me.cmbRepeatPhrasePwr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRepeatPhrasePwr.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbRepeatPhrasePwr.Location = New System.Drawing.Point(250, 21)
        Me.cmbRepeatPhrasePwr.Name = "cmbRepeatPhrasePwr"
        Me.cmbRepeatPhrasePwr.Size = New System.Drawing.Size(175, 21)
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(10, 53)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(160, 13)
        Me.Label127.Text = "Time between transmissions"
        Me.cmbTimeBetweenMsgPwr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimeBetweenMsgPwr.Items.AddRange(New Object() {"No Message", "15 Seconds", "30 Seconds", "45 Seconds", "1 Minute", "2 Minutes", "3 Minutes", "4 Minutes", "5 Minutes", "10 Minutes", "15 Minutes", "20 Minutes", "30 Minutes", "45 Minutes", "1 Hour", "2 Hours"})
        Me.cmbTimeBetweenMsgPwr.Location = New System.Drawing.Point(250, 49)
        Me.cmbTimeBetweenMsgPwr.Name = "cmbTimeBetweenMsgPwr"
        Me.cmbTimeBetweenMsgPwr.Size = New System.Drawing.Size(175, 21)
        Me.GroupBox7.Controls.Add(Me.Label139)
        Me.GroupBox7.Controls.Add(Me.Label140)
        Me.GroupBox7.Controls.Add(Me.Label138)
        Me.GroupBox7.Controls.Add(Me.rtbMsgLoBatRec)
        Me.GroupBox7.Controls.Add(Me.rtb_LoBat_Time)
        Me.GroupBox7.Controls.Add(Me.cmdRecLoBat)
        Me.GroupBox7.Controls.Add(Me.cmdPlayLoBat)
        Me.GroupBox7.Controls.Add(Me.lblPowerFail)
        Me.GroupBox7.Controls.Add(Me.rtbMsgPwrFailRec)
        Me.GroupBox7.Controls.Add(Me.rtb_PwrFail_Time)
        Me.GroupBox7.Controls.Add(Me.cmdRecPwrFail)
        Me.GroupBox7.Controls.Add(Me.cmdPlayPwrFail)
        Me.GroupBox7.Controls.Add(Me.lblLoc1)
        Me.GroupBox7.Controls.Add(Me.rtbMsgLocRec)
        Me.GroupBox7.Controls.Add(Me.rtb_Loc_Time)
        Me.GroupBox7.Controls.Add(Me.cmdRecLoc1)
        Me.GroupBox7.Controls.Add(Me.cmdPlayLoc1)
        Me.GroupBox7.Controls.Add(Me.pnlLoc1)
        Me.GroupBox7.Controls.Add(Me.pnlLoc2)
        Me.GroupBox7.Location = New System.Drawing.Point(500, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(490, 520)
        Me.GroupBox7.Text = "Voice Messages"
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(126, 18)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(52, 13)
        Me.Label139.Text = "Recorded"
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(196, 18)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(82, 13)
        Me.Label140.Text = "Allotted time"
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(8, 40)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(70, 13)
        Me.Label138.Text = "Low Battery"
        Me.rtbMsgLoBatRec.Location = New System.Drawing.Point(126, 36)
        Me.rtbMsgLoBatRec.Multiline = False
        Me.rtbMsgLoBatRec.Name = "rtbMsgLoBatRec"
        Me.rtbMsgLoBatRec.ReadOnly = True
        Me.rtbMsgLoBatRec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_LoBat_Time.Location = New System.Drawing.Point(196, 36)
        Me.rtb_LoBat_Time.Multiline = False
        Me.rtb_LoBat_Time.Name = "rtb_LoBat_Time"
        Me.rtb_LoBat_Time.ReadOnly = True
        Me.rtb_LoBat_Time.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoBat.Location = New System.Drawing.Point(318, 35)
        Me.cmdRecLoBat.Name = "cmdRecLoBat"
        Me.cmdRecLoBat.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoBat.Text = "Record"
        Me.cmdPlayLoBat.Location = New System.Drawing.Point(400, 35)
        Me.cmdPlayLoBat.Name = "cmdPlayLoBat"
        Me.cmdPlayLoBat.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoBat.Text = "Play"
        Me.lblPowerFail.AutoSize = True
        Me.lblPowerFail.Location = New System.Drawing.Point(8, 66)
        Me.lblPowerFail.Name = "lblPowerFail"
        Me.lblPowerFail.Size = New System.Drawing.Size(64, 13)
        Me.lblPowerFail.Text = "Power Fail"
        Me.rtbMsgPwrFailRec.Location = New System.Drawing.Point(126, 62)
        Me.rtbMsgPwrFailRec.Multiline = False
        Me.rtbMsgPwrFailRec.Name = "rtbMsgPwrFailRec"
        Me.rtbMsgPwrFailRec.ReadOnly = True
        Me.rtbMsgPwrFailRec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_PwrFail_Time.Location = New System.Drawing.Point(196, 62)
        Me.rtb_PwrFail_Time.Multiline = False
        Me.rtb_PwrFail_Time.Name = "rtb_PwrFail_Time"
        Me.rtb_PwrFail_Time.ReadOnly = True
        Me.rtb_PwrFail_Time.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecPwrFail.Location = New System.Drawing.Point(318, 61)
        Me.cmdRecPwrFail.Name = "cmdRecPwrFail"
        Me.cmdRecPwrFail.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecPwrFail.Text = "Record"
        Me.cmdPlayPwrFail.Location = New System.Drawing.Point(400, 61)
        Me.cmdPlayPwrFail.Name = "cmdPlayPwrFail"
        Me.cmdPlayPwrFail.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayPwrFail.Text = "Play"
        Me.lblLoc1.AutoSize = True
        Me.lblLoc1.Location = New System.Drawing.Point(8, 92)
        Me.lblLoc1.Name = "lblLoc1"
        Me.lblLoc1.Size = New System.Drawing.Size(52, 13)
        Me.lblLoc1.Text = "Location"
        Me.rtbMsgLocRec.Location = New System.Drawing.Point(126, 88)
        Me.rtbMsgLocRec.Multiline = False
        Me.rtbMsgLocRec.Name = "rtbMsgLocRec"
        Me.rtbMsgLocRec.ReadOnly = True
        Me.rtbMsgLocRec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time.Location = New System.Drawing.Point(196, 88)
        Me.rtb_Loc_Time.Multiline = False
        Me.rtb_Loc_Time.Name = "rtb_Loc_Time"
        Me.rtb_Loc_Time.ReadOnly = True
        Me.rtb_Loc_Time.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc1.Location = New System.Drawing.Point(318, 87)
        Me.cmdRecLoc1.Name = "cmdRecLoc1"
        Me.cmdRecLoc1.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc1.Text = "Record"
        Me.cmdPlayLoc1.Location = New System.Drawing.Point(400, 87)
        Me.cmdPlayLoc1.Name = "cmdPlayLoc1"
        Me.cmdPlayLoc1.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc1.Text = "Play"
        Me.pnlLoc1.Controls.Add(Me.Label3)
        Me.pnlLoc1.Controls.Add(Me.rtbMsgLoc2Rec)
        Me.pnlLoc1.Controls.Add(Me.rtb_Loc_Time2)
        Me.pnlLoc1.Controls.Add(Me.cmdRecLoc2)
        Me.pnlLoc1.Controls.Add(Me.cmdPlayLoc2)
        Me.pnlLoc1.Controls.Add(Me.Label4)
        Me.pnlLoc1.Controls.Add(Me.rtbMsgLoc3Rec)
        Me.pnlLoc1.Controls.Add(Me.rtb_Loc_Time3)
        Me.pnlLoc1.Controls.Add(Me.cmdRecLoc3)
        Me.pnlLoc1.Controls.Add(Me.cmdPlayLoc3)
        Me.pnlLoc1.Controls.Add(Me.Label16)
        Me.pnlLoc1.Controls.Add(Me.rtbMsgLoc4Rec)
        Me.pnlLoc1.Controls.Add(Me.rtb_Loc_Time4)
        Me.pnlLoc1.Controls.Add(Me.cmdRecLoc4)
        Me.pnlLoc1.Controls.Add(Me.cmdPlayLoc4)
        Me.pnlLoc1.Controls.Add(Me.Label17)
        Me.pnlLoc1.Controls.Add(Me.rtbMsgLoc5Rec)
        Me.pnlLoc1.Controls.Add(Me.rtb_Loc_Time5)
        Me.pnlLoc1.Controls.Add(Me.cmdRecLoc5)
        Me.pnlLoc1.Controls.Add(Me.cmdPlayLoc5)
        Me.pnlLoc1.Controls.Add(Me.Label18)
        Me.pnlLoc1.Controls.Add(Me.rtbMsgLoc6Rec)
        Me.pnlLoc1.Controls.Add(Me.rtb_Loc_Time6)
        Me.pnlLoc1.Controls.Add(Me.cmdRecLoc6)
        Me.pnlLoc1.Controls.Add(Me.cmdPlayLoc6)
        Me.pnlLoc1.Controls.Add(Me.Label19)
        Me.pnlLoc1.Controls.Add(Me.rtbMsgLoc7Rec)
        Me.pnlLoc1.Controls.Add(Me.rtb_Loc_Time7)
        Me.pnlLoc1.Controls.Add(Me.cmdRecLoc7)
        Me.pnlLoc1.Controls.Add(Me.cmdPlayLoc7)
        Me.pnlLoc1.Controls.Add(Me.Label5)
        Me.pnlLoc1.Controls.Add(Me.rtbMsgLoc8Rec)
        Me.pnlLoc1.Controls.Add(Me.rtb_Loc_Time8)
        Me.pnlLoc1.Controls.Add(Me.cmdRecLoc8)
        Me.pnlLoc1.Controls.Add(Me.cmdPlayLoc8)
        Me.pnlLoc1.Controls.Add(Me.Label28)
        Me.pnlLoc1.Location = New System.Drawing.Point(3, 113)
        Me.pnlLoc1.Name = "pnlLoc1"
        Me.pnlLoc1.Size = New System.Drawing.Size(482, 182)
        Me.pnlLoc1.Visible = False
        Me.pnlLoc2.Controls.Add(Me.Label6)
        Me.pnlLoc2.Controls.Add(Me.rtbMsgLoc9Rec)
        Me.pnlLoc2.Controls.Add(Me.rtb_Loc_Time9)
        Me.pnlLoc2.Controls.Add(Me.cmdRecLoc9)
        Me.pnlLoc2.Controls.Add(Me.cmdPlayLoc9)
        Me.pnlLoc2.Controls.Add(Me.Label14)
        Me.pnlLoc2.Controls.Add(Me.rtbMsgLoc10Rec)
        Me.pnlLoc2.Controls.Add(Me.rtb_Loc_Time10)
        Me.pnlLoc2.Controls.Add(Me.cmdRecLoc10)
        Me.pnlLoc2.Controls.Add(Me.cmdPlayLoc10)
        Me.pnlLoc2.Controls.Add(Me.Label15)
        Me.pnlLoc2.Controls.Add(Me.rtbMsgLoc11Rec)
        Me.pnlLoc2.Controls.Add(Me.rtb_Loc_Time11)
        Me.pnlLoc2.Controls.Add(Me.cmdRecLoc11)
        Me.pnlLoc2.Controls.Add(Me.cmdPlayLoc11)
        Me.pnlLoc2.Controls.Add(Me.Label27)
        Me.pnlLoc2.Controls.Add(Me.rtbMsgLoc12Rec)
        Me.pnlLoc2.Controls.Add(Me.rtb_Loc_Time12)
        Me.pnlLoc2.Controls.Add(Me.cmdRecLoc12)
        Me.pnlLoc2.Controls.Add(Me.cmdPlayLoc12)
        Me.pnlLoc2.Controls.Add(Me.Label26)
        Me.pnlLoc2.Controls.Add(Me.rtbMsgLoc13Rec)
        Me.pnlLoc2.Controls.Add(Me.rtb_Loc_Time13)
        Me.pnlLoc2.Controls.Add(Me.cmdRecLoc13)
        Me.pnlLoc2.Controls.Add(Me.cmdPlayLoc13)
        Me.pnlLoc2.Controls.Add(Me.Label25)
        Me.pnlLoc2.Controls.Add(Me.rtbMsgLoc14Rec)
        Me.pnlLoc2.Controls.Add(Me.rtb_Loc_Time14)
        Me.pnlLoc2.Controls.Add(Me.cmdRecLoc14)
        Me.pnlLoc2.Controls.Add(Me.cmdPlayLoc14)
        Me.pnlLoc2.Controls.Add(Me.Label24)
        Me.pnlLoc2.Controls.Add(Me.rtbMsgLoc15Rec)
        Me.pnlLoc2.Controls.Add(Me.rtb_Loc_Time15)
        Me.pnlLoc2.Controls.Add(Me.cmdRecLoc15)
        Me.pnlLoc2.Controls.Add(Me.cmdPlayLoc15)
        Me.pnlLoc2.Controls.Add(Me.Label22)
        Me.pnlLoc2.Controls.Add(Me.rtbMsgLocCCRec)
        Me.pnlLoc2.Controls.Add(Me.rtb_Loc_TimeCC)
        Me.pnlLoc2.Controls.Add(Me.cmdRecCleared)
        Me.pnlLoc2.Controls.Add(Me.cmdPlayCleared)
        Me.pnlLoc2.Controls.Add(Me.Label29)
        Me.pnlLoc2.Location = New System.Drawing.Point(3, 295)
        Me.pnlLoc2.Name = "pnlLoc2"
        Me.pnlLoc2.Size = New System.Drawing.Size(482, 208)
        Me.pnlLoc2.Visible = False
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.Text = "Location 2"
        Me.rtbMsgLoc2Rec.Location = New System.Drawing.Point(123, 1)
        Me.rtbMsgLoc2Rec.Multiline = False
        Me.rtbMsgLoc2Rec.Name = "rtbMsgLoc2Rec"
        Me.rtbMsgLoc2Rec.ReadOnly = True
        Me.rtbMsgLoc2Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time2.Location = New System.Drawing.Point(193, 1)
        Me.rtb_Loc_Time2.Multiline = False
        Me.rtb_Loc_Time2.Name = "rtb_Loc_Time2"
        Me.rtb_Loc_Time2.ReadOnly = True
        Me.rtb_Loc_Time2.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc2.Location = New System.Drawing.Point(315, 0)
        Me.cmdRecLoc2.Name = "cmdRecLoc2"
        Me.cmdRecLoc2.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc2.Text = "Record"
        Me.cmdPlayLoc2.Location = New System.Drawing.Point(397, 0)
        Me.cmdPlayLoc2.Name = "cmdPlayLoc2"
        Me.cmdPlayLoc2.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc2.Text = "Play"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.Text = "Location 3"
        Me.rtbMsgLoc3Rec.Location = New System.Drawing.Point(123, 27)
        Me.rtbMsgLoc3Rec.Multiline = False
        Me.rtbMsgLoc3Rec.Name = "rtbMsgLoc3Rec"
        Me.rtbMsgLoc3Rec.ReadOnly = True
        Me.rtbMsgLoc3Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time3.Location = New System.Drawing.Point(193, 27)
        Me.rtb_Loc_Time3.Multiline = False
        Me.rtb_Loc_Time3.Name = "rtb_Loc_Time3"
        Me.rtb_Loc_Time3.ReadOnly = True
        Me.rtb_Loc_Time3.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc3.Location = New System.Drawing.Point(315, 26)
        Me.cmdRecLoc3.Name = "cmdRecLoc3"
        Me.cmdRecLoc3.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc3.Text = "Record"
        Me.cmdPlayLoc3.Location = New System.Drawing.Point(397, 26)
        Me.cmdPlayLoc3.Name = "cmdPlayLoc3"
        Me.cmdPlayLoc3.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc3.Text = "Play"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(5, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 13)
        Me.Label16.Text = "Location 4"
        Me.rtbMsgLoc4Rec.Location = New System.Drawing.Point(123, 53)
        Me.rtbMsgLoc4Rec.Multiline = False
        Me.rtbMsgLoc4Rec.Name = "rtbMsgLoc4Rec"
        Me.rtbMsgLoc4Rec.ReadOnly = True
        Me.rtbMsgLoc4Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time4.Location = New System.Drawing.Point(193, 53)
        Me.rtb_Loc_Time4.Multiline = False
        Me.rtb_Loc_Time4.Name = "rtb_Loc_Time4"
        Me.rtb_Loc_Time4.ReadOnly = True
        Me.rtb_Loc_Time4.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc4.Location = New System.Drawing.Point(315, 52)
        Me.cmdRecLoc4.Name = "cmdRecLoc4"
        Me.cmdRecLoc4.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc4.Text = "Record"
        Me.cmdPlayLoc4.Location = New System.Drawing.Point(397, 52)
        Me.cmdPlayLoc4.Name = "cmdPlayLoc4"
        Me.cmdPlayLoc4.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc4.Text = "Play"
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 13)
        Me.Label17.Text = "Location 5"
        Me.rtbMsgLoc5Rec.Location = New System.Drawing.Point(123, 79)
        Me.rtbMsgLoc5Rec.Multiline = False
        Me.rtbMsgLoc5Rec.Name = "rtbMsgLoc5Rec"
        Me.rtbMsgLoc5Rec.ReadOnly = True
        Me.rtbMsgLoc5Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time5.Location = New System.Drawing.Point(193, 79)
        Me.rtb_Loc_Time5.Multiline = False
        Me.rtb_Loc_Time5.Name = "rtb_Loc_Time5"
        Me.rtb_Loc_Time5.ReadOnly = True
        Me.rtb_Loc_Time5.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc5.Location = New System.Drawing.Point(315, 78)
        Me.cmdRecLoc5.Name = "cmdRecLoc5"
        Me.cmdRecLoc5.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc5.Text = "Record"
        Me.cmdPlayLoc5.Location = New System.Drawing.Point(397, 78)
        Me.cmdPlayLoc5.Name = "cmdPlayLoc5"
        Me.cmdPlayLoc5.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc5.Text = "Play"
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 109)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(64, 13)
        Me.Label18.Text = "Location 6"
        Me.rtbMsgLoc6Rec.Location = New System.Drawing.Point(123, 105)
        Me.rtbMsgLoc6Rec.Multiline = False
        Me.rtbMsgLoc6Rec.Name = "rtbMsgLoc6Rec"
        Me.rtbMsgLoc6Rec.ReadOnly = True
        Me.rtbMsgLoc6Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time6.Location = New System.Drawing.Point(193, 105)
        Me.rtb_Loc_Time6.Multiline = False
        Me.rtb_Loc_Time6.Name = "rtb_Loc_Time6"
        Me.rtb_Loc_Time6.ReadOnly = True
        Me.rtb_Loc_Time6.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc6.Location = New System.Drawing.Point(315, 104)
        Me.cmdRecLoc6.Name = "cmdRecLoc6"
        Me.cmdRecLoc6.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc6.Text = "Record"
        Me.cmdPlayLoc6.Location = New System.Drawing.Point(397, 104)
        Me.cmdPlayLoc6.Name = "cmdPlayLoc6"
        Me.cmdPlayLoc6.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc6.Text = "Play"
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(5, 135)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 13)
        Me.Label19.Text = "Location 7"
        Me.rtbMsgLoc7Rec.Location = New System.Drawing.Point(123, 131)
        Me.rtbMsgLoc7Rec.Multiline = False
        Me.rtbMsgLoc7Rec.Name = "rtbMsgLoc7Rec"
        Me.rtbMsgLoc7Rec.ReadOnly = True
        Me.rtbMsgLoc7Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time7.Location = New System.Drawing.Point(193, 131)
        Me.rtb_Loc_Time7.Multiline = False
        Me.rtb_Loc_Time7.Name = "rtb_Loc_Time7"
        Me.rtb_Loc_Time7.ReadOnly = True
        Me.rtb_Loc_Time7.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc7.Location = New System.Drawing.Point(315, 130)
        Me.cmdRecLoc7.Name = "cmdRecLoc7"
        Me.cmdRecLoc7.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc7.Text = "Record"
        Me.cmdPlayLoc7.Location = New System.Drawing.Point(397, 130)
        Me.cmdPlayLoc7.Name = "cmdPlayLoc7"
        Me.cmdPlayLoc7.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc7.Text = "Play"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.Text = "Location 8"
        Me.rtbMsgLoc8Rec.Location = New System.Drawing.Point(123, 157)
        Me.rtbMsgLoc8Rec.Multiline = False
        Me.rtbMsgLoc8Rec.Name = "rtbMsgLoc8Rec"
        Me.rtbMsgLoc8Rec.ReadOnly = True
        Me.rtbMsgLoc8Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time8.Location = New System.Drawing.Point(193, 157)
        Me.rtb_Loc_Time8.Multiline = False
        Me.rtb_Loc_Time8.Name = "rtb_Loc_Time8"
        Me.rtb_Loc_Time8.ReadOnly = True
        Me.rtb_Loc_Time8.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc8.Location = New System.Drawing.Point(315, 156)
        Me.cmdRecLoc8.Name = "cmdRecLoc8"
        Me.cmdRecLoc8.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc8.Text = "Record"
        Me.cmdPlayLoc8.Location = New System.Drawing.Point(397, 156)
        Me.cmdPlayLoc8.Name = "cmdPlayLoc8"
        Me.cmdPlayLoc8.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc8.Text = "Play"
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(478, 4)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(4, 13)
        Me.Label28.Text = ""
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.Text = "Location 9"
        Me.rtbMsgLoc9Rec.Location = New System.Drawing.Point(123, 1)
        Me.rtbMsgLoc9Rec.Multiline = False
        Me.rtbMsgLoc9Rec.Name = "rtbMsgLoc9Rec"
        Me.rtbMsgLoc9Rec.ReadOnly = True
        Me.rtbMsgLoc9Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time9.Location = New System.Drawing.Point(193, 1)
        Me.rtb_Loc_Time9.Multiline = False
        Me.rtb_Loc_Time9.Name = "rtb_Loc_Time9"
        Me.rtb_Loc_Time9.ReadOnly = True
        Me.rtb_Loc_Time9.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc9.Location = New System.Drawing.Point(315, 0)
        Me.cmdRecLoc9.Name = "cmdRecLoc9"
        Me.cmdRecLoc9.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc9.Text = "Record"
        Me.cmdPlayLoc9.Location = New System.Drawing.Point(397, 0)
        Me.cmdPlayLoc9.Name = "cmdPlayLoc9"
        Me.cmdPlayLoc9.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc9.Text = "Play"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.Text = "Location 10"
        Me.rtbMsgLoc10Rec.Location = New System.Drawing.Point(123, 27)
        Me.rtbMsgLoc10Rec.Multiline = False
        Me.rtbMsgLoc10Rec.Name = "rtbMsgLoc10Rec"
        Me.rtbMsgLoc10Rec.ReadOnly = True
        Me.rtbMsgLoc10Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time10.Location = New System.Drawing.Point(193, 27)
        Me.rtb_Loc_Time10.Multiline = False
        Me.rtb_Loc_Time10.Name = "rtb_Loc_Time10"
        Me.rtb_Loc_Time10.ReadOnly = True
        Me.rtb_Loc_Time10.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc10.Location = New System.Drawing.Point(315, 26)
        Me.cmdRecLoc10.Name = "cmdRecLoc10"
        Me.cmdRecLoc10.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc10.Text = "Record"
        Me.cmdPlayLoc10.Location = New System.Drawing.Point(397, 26)
        Me.cmdPlayLoc10.Name = "cmdPlayLoc10"
        Me.cmdPlayLoc10.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc10.Text = "Play"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 57)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.Text = "Location 11"
        Me.rtbMsgLoc11Rec.Location = New System.Drawing.Point(123, 53)
        Me.rtbMsgLoc11Rec.Multiline = False
        Me.rtbMsgLoc11Rec.Name = "rtbMsgLoc11Rec"
        Me.rtbMsgLoc11Rec.ReadOnly = True
        Me.rtbMsgLoc11Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time11.Location = New System.Drawing.Point(193, 53)
        Me.rtb_Loc_Time11.Multiline = False
        Me.rtb_Loc_Time11.Name = "rtb_Loc_Time11"
        Me.rtb_Loc_Time11.ReadOnly = True
        Me.rtb_Loc_Time11.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc11.Location = New System.Drawing.Point(315, 52)
        Me.cmdRecLoc11.Name = "cmdRecLoc11"
        Me.cmdRecLoc11.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc11.Text = "Record"
        Me.cmdPlayLoc11.Location = New System.Drawing.Point(397, 52)
        Me.cmdPlayLoc11.Name = "cmdPlayLoc11"
        Me.cmdPlayLoc11.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc11.Text = "Play"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(5, 83)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 13)
        Me.Label27.Text = "Location 12"
        Me.rtbMsgLoc12Rec.Location = New System.Drawing.Point(123, 79)
        Me.rtbMsgLoc12Rec.Multiline = False
        Me.rtbMsgLoc12Rec.Name = "rtbMsgLoc12Rec"
        Me.rtbMsgLoc12Rec.ReadOnly = True
        Me.rtbMsgLoc12Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time12.Location = New System.Drawing.Point(193, 79)
        Me.rtb_Loc_Time12.Multiline = False
        Me.rtb_Loc_Time12.Name = "rtb_Loc_Time12"
        Me.rtb_Loc_Time12.ReadOnly = True
        Me.rtb_Loc_Time12.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc12.Location = New System.Drawing.Point(315, 78)
        Me.cmdRecLoc12.Name = "cmdRecLoc12"
        Me.cmdRecLoc12.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc12.Text = "Record"
        Me.cmdPlayLoc12.Location = New System.Drawing.Point(397, 78)
        Me.cmdPlayLoc12.Name = "cmdPlayLoc12"
        Me.cmdPlayLoc12.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc12.Text = "Play"
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(5, 109)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 13)
        Me.Label26.Text = "Location 13"
        Me.rtbMsgLoc13Rec.Location = New System.Drawing.Point(123, 105)
        Me.rtbMsgLoc13Rec.Multiline = False
        Me.rtbMsgLoc13Rec.Name = "rtbMsgLoc13Rec"
        Me.rtbMsgLoc13Rec.ReadOnly = True
        Me.rtbMsgLoc13Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time13.Location = New System.Drawing.Point(193, 105)
        Me.rtb_Loc_Time13.Multiline = False
        Me.rtb_Loc_Time13.Name = "rtb_Loc_Time13"
        Me.rtb_Loc_Time13.ReadOnly = True
        Me.rtb_Loc_Time13.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc13.Location = New System.Drawing.Point(315, 104)
        Me.cmdRecLoc13.Name = "cmdRecLoc13"
        Me.cmdRecLoc13.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc13.Text = "Record"
        Me.cmdPlayLoc13.Location = New System.Drawing.Point(397, 104)
        Me.cmdPlayLoc13.Name = "cmdPlayLoc13"
        Me.cmdPlayLoc13.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc13.Text = "Play"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 135)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 13)
        Me.Label25.Text = "Location 14"
        Me.rtbMsgLoc14Rec.Location = New System.Drawing.Point(123, 131)
        Me.rtbMsgLoc14Rec.Multiline = False
        Me.rtbMsgLoc14Rec.Name = "rtbMsgLoc14Rec"
        Me.rtbMsgLoc14Rec.ReadOnly = True
        Me.rtbMsgLoc14Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time14.Location = New System.Drawing.Point(193, 131)
        Me.rtb_Loc_Time14.Multiline = False
        Me.rtb_Loc_Time14.Name = "rtb_Loc_Time14"
        Me.rtb_Loc_Time14.ReadOnly = True
        Me.rtb_Loc_Time14.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc14.Location = New System.Drawing.Point(315, 130)
        Me.cmdRecLoc14.Name = "cmdRecLoc14"
        Me.cmdRecLoc14.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc14.Text = "Record"
        Me.cmdPlayLoc14.Location = New System.Drawing.Point(397, 130)
        Me.cmdPlayLoc14.Name = "cmdPlayLoc14"
        Me.cmdPlayLoc14.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc14.Text = "Play"
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(5, 161)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.Text = "Location 15"
        Me.rtbMsgLoc15Rec.Location = New System.Drawing.Point(123, 157)
        Me.rtbMsgLoc15Rec.Multiline = False
        Me.rtbMsgLoc15Rec.Name = "rtbMsgLoc15Rec"
        Me.rtbMsgLoc15Rec.ReadOnly = True
        Me.rtbMsgLoc15Rec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_Time15.Location = New System.Drawing.Point(193, 157)
        Me.rtb_Loc_Time15.Multiline = False
        Me.rtb_Loc_Time15.Name = "rtb_Loc_Time15"
        Me.rtb_Loc_Time15.ReadOnly = True
        Me.rtb_Loc_Time15.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecLoc15.Location = New System.Drawing.Point(315, 156)
        Me.cmdRecLoc15.Name = "cmdRecLoc15"
        Me.cmdRecLoc15.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecLoc15.Text = "Record"
        Me.cmdPlayLoc15.Location = New System.Drawing.Point(397, 156)
        Me.cmdPlayLoc15.Name = "cmdPlayLoc15"
        Me.cmdPlayLoc15.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayLoc15.Text = "Play"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 187)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.Text = "Cleared"
        Me.rtbMsgLocCCRec.Location = New System.Drawing.Point(123, 183)
        Me.rtbMsgLocCCRec.Multiline = False
        Me.rtbMsgLocCCRec.Name = "rtbMsgLocCCRec"
        Me.rtbMsgLocCCRec.ReadOnly = True
        Me.rtbMsgLocCCRec.Size = New System.Drawing.Size(60, 20)
        Me.rtb_Loc_TimeCC.Location = New System.Drawing.Point(193, 183)
        Me.rtb_Loc_TimeCC.Multiline = False
        Me.rtb_Loc_TimeCC.Name = "rtb_Loc_TimeCC"
        Me.rtb_Loc_TimeCC.ReadOnly = True
        Me.rtb_Loc_TimeCC.Size = New System.Drawing.Size(110, 20)
        Me.cmdRecCleared.Location = New System.Drawing.Point(315, 182)
        Me.cmdRecCleared.Name = "cmdRecCleared"
        Me.cmdRecCleared.Size = New System.Drawing.Size(75, 23)
        Me.cmdRecCleared.Text = "Record"
        Me.cmdPlayCleared.Location = New System.Drawing.Point(397, 182)
        Me.cmdPlayCleared.Name = "cmdPlayCleared"
        Me.cmdPlayCleared.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayCleared.Text = "Play"
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(478, 4)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(4, 13)
        Me.Label29.Text = ""
        Me.gbterminal.Controls.Add(Me.rtbTerminal)
        Me.gbterminal.Controls.Add(Me.GroupBox1)
        Me.gbterminal.Controls.Add(Me.chkPTT2)
        Me.gbterminal.Controls.Add(Me.chkFeedThrough2)
        Me.gbterminal.Controls.Add(Me.txtAlignFreq)
        Me.gbterminal.Controls.Add(Me.gbFlash)
        Me.gbterminal.Location = New System.Drawing.Point(2, 54)
        Me.gbterminal.Name = "gbterminal"
        Me.gbterminal.Size = New System.Drawing.Size(996, 596)
        Me.gbterminal.Text = "Terminal"
        Me.gbterminal.Visible = False
        Me.rtbTerminal.Location = New System.Drawing.Point(10, 20)
        Me.rtbTerminal.Name = "rtbTerminal"
        Me.rtbTerminal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbTerminal.Size = New System.Drawing.Size(600, 566)
        Me.GroupBox1.Controls.Add(Me.rbReadEE)
        Me.GroupBox1.Controls.Add(Me.rbWriteEE)
        Me.GroupBox1.Controls.Add(Me.rbFirmVer)
        Me.GroupBox1.Controls.Add(Me.rtbFirmVer)
        Me.GroupBox1.Controls.Add(Me.rbModel)
        Me.GroupBox1.Controls.Add(Me.rtbModel)
        Me.GroupBox1.Controls.Add(Me.rbDumpEE)
        Me.GroupBox1.Controls.Add(Me.rb00)
        Me.GroupBox1.Controls.Add(Me.rbSetChan)
        Me.GroupBox1.Controls.Add(Me.rbReadPot)
        Me.GroupBox1.Controls.Add(Me.rbReadPot2)
        Me.GroupBox1.Controls.Add(Me.rbTermCmd)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(620, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(366, 296)
        Me.GroupBox1.Text = "Commands"
        Me.rbReadEE.AutoSize = True
        Me.rbReadEE.Location = New System.Drawing.Point(12, 22)
        Me.rbReadEE.Name = "rbReadEE"
        Me.rbReadEE.Size = New System.Drawing.Size(90, 17)
        Me.rbReadEE.Text = "Read EEPROM"
        Me.rbWriteEE.AutoSize = True
        Me.rbWriteEE.Location = New System.Drawing.Point(12, 48)
        Me.rbWriteEE.Name = "rbWriteEE"
        Me.rbWriteEE.Size = New System.Drawing.Size(96, 17)
        Me.rbWriteEE.Text = "Write EEPROM"
        Me.rbFirmVer.AutoSize = True
        Me.rbFirmVer.Location = New System.Drawing.Point(12, 74)
        Me.rbFirmVer.Name = "rbFirmVer"
        Me.rbFirmVer.Size = New System.Drawing.Size(120, 17)
        Me.rbFirmVer.Text = "Firmware Version"
        Me.rtbFirmVer.Location = New System.Drawing.Point(200, 72)
        Me.rtbFirmVer.Multiline = False
        Me.rtbFirmVer.Name = "rtbFirmVer"
        Me.rtbFirmVer.ReadOnly = True
        Me.rtbFirmVer.Size = New System.Drawing.Size(150, 20)
        Me.rbModel.AutoSize = True
        Me.rbModel.Location = New System.Drawing.Point(12, 100)
        Me.rbModel.Name = "rbModel"
        Me.rbModel.Size = New System.Drawing.Size(54, 17)
        Me.rbModel.Text = "Model"
        Me.rtbModel.Location = New System.Drawing.Point(200, 98)
        Me.rtbModel.Multiline = False
        Me.rtbModel.Name = "rtbModel"
        Me.rtbModel.ReadOnly = True
        Me.rtbModel.Size = New System.Drawing.Size(150, 20)
        Me.rbDumpEE.AutoSize = True
        Me.rbDumpEE.Location = New System.Drawing.Point(12, 126)
        Me.rbDumpEE.Name = "rbDumpEE"
        Me.rbDumpEE.Size = New System.Drawing.Size(90, 17)
        Me.rbDumpEE.Text = "Dump EEPROM"
        Me.rb00.AutoSize = True
        Me.rb00.Location = New System.Drawing.Point(12, 152)
        Me.rb00.Name = "rb00"
        Me.rb00.Size = New System.Drawing.Size(66, 17)
        Me.rb00.Text = "Send 00"
        Me.rbSetChan.AutoSize = True
        Me.rbSetChan.Location = New System.Drawing.Point(12, 178)
        Me.rbSetChan.Name = "rbSetChan"
        Me.rbSetChan.Size = New System.Drawing.Size(156, 17)
        Me.rbSetChan.Text = "Digipot Channel Select"
        Me.rbReadPot.AutoSize = True
        Me.rbReadPot.Location = New System.Drawing.Point(12, 204)
        Me.rbReadPot.Name = "rbReadPot"
        Me.rbReadPot.Size = New System.Drawing.Size(96, 17)
        Me.rbReadPot.Text = "Read Digipot"
        Me.rbReadPot2.AutoSize = True
        Me.rbReadPot2.Location = New System.Drawing.Point(12, 230)
        Me.rbReadPot2.Name = "rbReadPot2"
        Me.rbReadPot2.Size = New System.Drawing.Size(108, 17)
        Me.rbReadPot2.Text = "Read Digipot 2"
        Me.rbTermCmd.AutoSize = True
        Me.rbTermCmd.Location = New System.Drawing.Point(12, 256)
        Me.rbTermCmd.Name = "rbTermCmd"
        Me.rbTermCmd.Size = New System.Drawing.Size(72, 17)
        Me.rbTermCmd.Text = "Terminal"
        Me.chkPTT2.AutoSize = True
        Me.chkPTT2.Location = New System.Drawing.Point(626, 322)
        Me.chkPTT2.Name = "chkPTT2"
        Me.chkPTT2.Size = New System.Drawing.Size(60, 17)
        Me.chkPTT2.Text = "Key Up"
        Me.chkFeedThrough2.AutoSize = True
        Me.chkFeedThrough2.Location = New System.Drawing.Point(740, 322)
        Me.chkFeedThrough2.Name = "chkFeedThrough2"
        Me.chkFeedThrough2.Size = New System.Drawing.Size(120, 17)
        Me.chkFeedThrough2.Text = "Feed Through Off"
        Me.txtPotDmp.Location = New System.Drawing.Point(664, 372)
        Me.txtPotDmp.Name = "txtPotDmp"
        Me.txtPotDmp.ReadOnly = True
        Me.txtPotDmp.Size = New System.Drawing.Size(100, 20)
        Me.txtAlignFreq.Location = New System.Drawing.Point(740, 350)
        Me.txtAlignFreq.Name = "txtAlignFreq"
        Me.txtAlignFreq.ReadOnly = True
        Me.txtAlignFreq.Size = New System.Drawing.Size(100, 20)
        Me.gbFlash.Controls.Add(Me.SetAddrBtn)
        Me.gbFlash.Controls.Add(Me.ReadFlashBtn)
        Me.gbFlash.Controls.Add(Me.WriteFlashBtn)
        Me.gbFlash.Controls.Add(Me.AddressRtb)
        Me.gbFlash.Controls.Add(Me.FlashDataRtb)
        Me.gbFlash.Location = New System.Drawing.Point(620, 380)
        Me.gbFlash.Name = "gbFlash"
        Me.gbFlash.Size = New System.Drawing.Size(366, 110)
        Me.gbFlash.Text = "Flash"
        Me.SetAddrBtn.Location = New System.Drawing.Point(12, 20)
        Me.SetAddrBtn.Name = "SetAddrBtn"
        Me.SetAddrBtn.Size = New System.Drawing.Size(100, 23)
        Me.SetAddrBtn.Text = "Set Address"
        Me.ReadFlashBtn.Location = New System.Drawing.Point(130, 20)
        Me.ReadFlashBtn.Name = "ReadFlashBtn"
        Me.ReadFlashBtn.Size = New System.Drawing.Size(100, 23)
        Me.ReadFlashBtn.Text = "Read Flash"
        Me.WriteFlashBtn.Location = New System.Drawing.Point(248, 20)
        Me.WriteFlashBtn.Name = "WriteFlashBtn"
        Me.WriteFlashBtn.Size = New System.Drawing.Size(100, 23)
        Me.WriteFlashBtn.Text = "Write Flash"
        Me.AddressRtb.Location = New System.Drawing.Point(12, 52)
        Me.AddressRtb.Multiline = False
        Me.AddressRtb.Name = "AddressRtb"
        Me.AddressRtb.Size = New System.Drawing.Size(120, 20)
        Me.FlashDataRtb.Location = New System.Drawing.Point(12, 80)
        Me.FlashDataRtb.Multiline = False
        Me.FlashDataRtb.Name = "FlashDataRtb"
        Me.FlashDataRtb.Size = New System.Drawing.Size(336, 20)
        Me.gbAlign.Controls.Add(Me.Label117)
        Me.gbAlign.Controls.Add(Me.rtb_AlignFreq)
        Me.gbAlign.Controls.Add(Me.lbluomAlignFreq)
        Me.gbAlign.Controls.Add(Me.gbAlignFrequency)
        Me.gbAlign.Controls.Add(Me.gbAlignBalance)
        Me.gbAlign.Controls.Add(Me.gbAlignVoice)
        Me.gbAlign.Controls.Add(Me.gbAligntone)
        Me.gbAlign.Controls.Add(Me.gbAlignDTMF)
        Me.gbAlign.Controls.Add(Me.gbAlignPower)
        Me.gbAlign.Controls.Add(Me.gbScroll)
        Me.gbAlign.Controls.Add(Me.gbAlignSelect)
        Me.gbAlign.Controls.Add(Me.txtPotDmp)
        Me.gbAlign.Location = New System.Drawing.Point(2, 54)
        Me.gbAlign.Name = "gbAlign"
        Me.gbAlign.Size = New System.Drawing.Size(996, 596)
        Me.gbAlign.Text = "Radio Alignment"
        Me.gbAlign.Visible = False
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(12, 24)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(118, 13)
        Me.Label117.Text = "Alignment Frequency"
        Me.rtb_AlignFreq.Location = New System.Drawing.Point(150, 21)
        Me.rtb_AlignFreq.Multiline = False
        Me.rtb_AlignFreq.Name = "rtb_AlignFreq"
        Me.rtb_AlignFreq.ReadOnly = True
        Me.rtb_AlignFreq.Size = New System.Drawing.Size(100, 20)
        Me.lbluomAlignFreq.AutoSize = True
        Me.lbluomAlignFreq.Location = New System.Drawing.Point(256, 24)
        Me.lbluomAlignFreq.Name = "lbluomAlignFreq"
        Me.lbluomAlignFreq.Size = New System.Drawing.Size(22, 13)
        Me.lbluomAlignFreq.Text = "MHz"
        Me.gbAlignFrequency.Controls.Add(Me.rbAlignFreq)
        Me.gbAlignFrequency.Controls.Add(Me.rtbAlignFreq)
        Me.gbAlignFrequency.Controls.Add(Me.txtFrequencyHLP)
        Me.gbAlignFrequency.Location = New System.Drawing.Point(10, 50)
        Me.gbAlignFrequency.Name = "gbAlignFrequency"
        Me.gbAlignFrequency.Size = New System.Drawing.Size(640, 300)
        Me.gbAlignFrequency.Text = "Frequency"
        Me.rbAlignFreq.AutoSize = True
        Me.rbAlignFreq.Location = New System.Drawing.Point(12, 24)
        Me.rbAlignFreq.Name = "rbAlignFreq"
        Me.rbAlignFreq.Size = New System.Drawing.Size(78, 17)
        Me.rbAlignFreq.Text = "Frequency"
        Me.rtbAlignFreq.Enabled = False
        Me.rtbAlignFreq.Location = New System.Drawing.Point(250, 23)
        Me.rtbAlignFreq.Multiline = False
        Me.rtbAlignFreq.Name = "rtbAlignFreq"
        Me.rtbAlignFreq.Size = New System.Drawing.Size(60, 20)
        Me.txtFrequencyHLP.Location = New System.Drawing.Point(330, 20)
        Me.txtFrequencyHLP.Multiline = True
        Me.txtFrequencyHLP.Name = "txtFrequencyHLP"
        Me.txtFrequencyHLP.ReadOnly = True
        Me.txtFrequencyHLP.Size = New System.Drawing.Size(296, 266)
        Me.gbAlignBalance.Controls.Add(Me.rbAlignBal)
        Me.gbAlignBalance.Controls.Add(Me.rtbAlignBal)
        Me.gbAlignBalance.Controls.Add(Me.txtBalanceHLP)
        Me.gbAlignBalance.Location = New System.Drawing.Point(10, 50)
        Me.gbAlignBalance.Name = "gbAlignBalance"
        Me.gbAlignBalance.Size = New System.Drawing.Size(640, 300)
        Me.gbAlignBalance.Text = "Balance"
        Me.rbAlignBal.AutoSize = True
        Me.rbAlignBal.Location = New System.Drawing.Point(12, 24)
        Me.rbAlignBal.Name = "rbAlignBal"
        Me.rbAlignBal.Size = New System.Drawing.Size(132, 17)
        Me.rbAlignBal.Text = "Modulation Balance"
        Me.rtbAlignBal.Enabled = False
        Me.rtbAlignBal.Location = New System.Drawing.Point(250, 23)
        Me.rtbAlignBal.Multiline = False
        Me.rtbAlignBal.Name = "rtbAlignBal"
        Me.rtbAlignBal.Size = New System.Drawing.Size(60, 20)
        Me.txtBalanceHLP.Location = New System.Drawing.Point(330, 20)
        Me.txtBalanceHLP.Multiline = True
        Me.txtBalanceHLP.Name = "txtBalanceHLP"
        Me.txtBalanceHLP.ReadOnly = True
        Me.txtBalanceHLP.Size = New System.Drawing.Size(296, 266)
        Me.gbAlignVoice.Controls.Add(Me.rbAdj_W_Voice_Dev)
        Me.gbAlignVoice.Controls.Add(Me.rtbAdj_W_Voice_Dev)
        Me.gbAlignVoice.Controls.Add(Me.rbAdj_N_Voice_Dev)
        Me.gbAlignVoice.Controls.Add(Me.rtbAdj_N_Voice_Dev)
        Me.gbAlignVoice.Controls.Add(Me.rbNVQCDEV)
        Me.gbAlignVoice.Controls.Add(Me.rtbNVQCDEV)
        Me.gbAlignVoice.Controls.Add(Me.txtVoiceHLP)
        Me.gbAlignVoice.Location = New System.Drawing.Point(10, 50)
        Me.gbAlignVoice.Name = "gbAlignVoice"
        Me.gbAlignVoice.Size = New System.Drawing.Size(640, 300)
        Me.gbAlignVoice.Text = "Voice Deviation"
        Me.rbAdj_W_Voice_Dev.AutoSize = True
        Me.rbAdj_W_Voice_Dev.Location = New System.Drawing.Point(12, 24)
        Me.rbAdj_W_Voice_Dev.Name = "rbAdj_W_Voice_Dev"
        Me.rbAdj_W_Voice_Dev.Size = New System.Drawing.Size(144, 17)
        Me.rbAdj_W_Voice_Dev.Text = "Wide Voice Deviation"
        Me.rtbAdj_W_Voice_Dev.Enabled = False
        Me.rtbAdj_W_Voice_Dev.Location = New System.Drawing.Point(250, 23)
        Me.rtbAdj_W_Voice_Dev.Multiline = False
        Me.rtbAdj_W_Voice_Dev.Name = "rtbAdj_W_Voice_Dev"
        Me.rtbAdj_W_Voice_Dev.Size = New System.Drawing.Size(60, 20)
        Me.rbAdj_N_Voice_Dev.AutoSize = True
        Me.rbAdj_N_Voice_Dev.Location = New System.Drawing.Point(12, 54)
        Me.rbAdj_N_Voice_Dev.Name = "rbAdj_N_Voice_Dev"
        Me.rbAdj_N_Voice_Dev.Size = New System.Drawing.Size(156, 17)
        Me.rbAdj_N_Voice_Dev.Text = "Narrow Voice Deviation"
        Me.rtbAdj_N_Voice_Dev.Enabled = False
        Me.rtbAdj_N_Voice_Dev.Location = New System.Drawing.Point(250, 53)
        Me.rtbAdj_N_Voice_Dev.Multiline = False
        Me.rtbAdj_N_Voice_Dev.Name = "rtbAdj_N_Voice_Dev"
        Me.rtbAdj_N_Voice_Dev.Size = New System.Drawing.Size(60, 20)
        Me.rbNVQCDEV.AutoSize = True
        Me.rbNVQCDEV.Location = New System.Drawing.Point(12, 84)
        Me.rbNVQCDEV.Name = "rbNVQCDEV"
        Me.rbNVQCDEV.Size = New System.Drawing.Size(186, 17)
        Me.rbNVQCDEV.Text = "Narrow Voice + QC Deviation"
        Me.rtbNVQCDEV.Enabled = False
        Me.rtbNVQCDEV.Location = New System.Drawing.Point(250, 83)
        Me.rtbNVQCDEV.Multiline = False
        Me.rtbNVQCDEV.Name = "rtbNVQCDEV"
        Me.rtbNVQCDEV.Size = New System.Drawing.Size(60, 20)
        Me.txtVoiceHLP.Location = New System.Drawing.Point(330, 20)
        Me.txtVoiceHLP.Multiline = True
        Me.txtVoiceHLP.Name = "txtVoiceHLP"
        Me.txtVoiceHLP.ReadOnly = True
        Me.txtVoiceHLP.Size = New System.Drawing.Size(296, 266)
        Me.gbAligntone.Controls.Add(Me.rbAlignWideQCDev)
        Me.gbAligntone.Controls.Add(Me.rtbAlignSubAudWide)
        Me.gbAligntone.Controls.Add(Me.rbAlignNarQCDev)
        Me.gbAligntone.Controls.Add(Me.rtbAlignSubAudNar)
        Me.gbAligntone.Controls.Add(Me.txtToneHLP)
        Me.gbAligntone.Location = New System.Drawing.Point(10, 50)
        Me.gbAligntone.Name = "gbAligntone"
        Me.gbAligntone.Size = New System.Drawing.Size(640, 300)
        Me.gbAligntone.Text = "Sub-Audible Deviation"
        Me.rbAlignWideQCDev.AutoSize = True
        Me.rbAlignWideQCDev.Location = New System.Drawing.Point(12, 24)
        Me.rbAlignWideQCDev.Name = "rbAlignWideQCDev"
        Me.rbAlignWideQCDev.Size = New System.Drawing.Size(126, 17)
        Me.rbAlignWideQCDev.Text = "Wide QC Deviation"
        Me.rtbAlignSubAudWide.Enabled = False
        Me.rtbAlignSubAudWide.Location = New System.Drawing.Point(250, 23)
        Me.rtbAlignSubAudWide.Multiline = False
        Me.rtbAlignSubAudWide.Name = "rtbAlignSubAudWide"
        Me.rtbAlignSubAudWide.Size = New System.Drawing.Size(60, 20)
        Me.rbAlignNarQCDev.AutoSize = True
        Me.rbAlignNarQCDev.Location = New System.Drawing.Point(12, 54)
        Me.rbAlignNarQCDev.Name = "rbAlignNarQCDev"
        Me.rbAlignNarQCDev.Size = New System.Drawing.Size(138, 17)
        Me.rbAlignNarQCDev.Text = "Narrow QC Deviation"
        Me.rtbAlignSubAudNar.Enabled = False
        Me.rtbAlignSubAudNar.Location = New System.Drawing.Point(250, 53)
        Me.rtbAlignSubAudNar.Multiline = False
        Me.rtbAlignSubAudNar.Name = "rtbAlignSubAudNar"
        Me.rtbAlignSubAudNar.Size = New System.Drawing.Size(60, 20)
        Me.txtToneHLP.Location = New System.Drawing.Point(330, 20)
        Me.txtToneHLP.Multiline = True
        Me.txtToneHLP.Name = "txtToneHLP"
        Me.txtToneHLP.ReadOnly = True
        Me.txtToneHLP.Size = New System.Drawing.Size(296, 266)
        Me.gbAlignDTMF.Controls.Add(Me.rbAlign_W_DTMF)
        Me.gbAlignDTMF.Controls.Add(Me.rtbAlign_W_DTMF)
        Me.gbAlignDTMF.Controls.Add(Me.rbAlign_N_DTMF)
        Me.gbAlignDTMF.Controls.Add(Me.rtbAlign_N_DTMF)
        Me.gbAlignDTMF.Controls.Add(Me.rbDtmfDel)
        Me.gbAlignDTMF.Controls.Add(Me.rtbDtmfDel)
        Me.gbAlignDTMF.Controls.Add(Me.rbDtmfOn)
        Me.gbAlignDTMF.Controls.Add(Me.rtbDtmfOn)
        Me.gbAlignDTMF.Controls.Add(Me.rbDtmfOff)
        Me.gbAlignDTMF.Controls.Add(Me.rtbDtmfOff)
        Me.gbAlignDTMF.Controls.Add(Me.txtDTMFHLP)
        Me.gbAlignDTMF.Location = New System.Drawing.Point(10, 50)
        Me.gbAlignDTMF.Name = "gbAlignDTMF"
        Me.gbAlignDTMF.Size = New System.Drawing.Size(640, 300)
        Me.gbAlignDTMF.Text = "DTMF"
        Me.rbAlign_W_DTMF.AutoSize = True
        Me.rbAlign_W_DTMF.Location = New System.Drawing.Point(12, 24)
        Me.rbAlign_W_DTMF.Name = "rbAlign_W_DTMF"
        Me.rbAlign_W_DTMF.Size = New System.Drawing.Size(138, 17)
        Me.rbAlign_W_DTMF.Text = "Wide DTMF Deviation"
        Me.rtbAlign_W_DTMF.Enabled = False
        Me.rtbAlign_W_DTMF.Location = New System.Drawing.Point(250, 23)
        Me.rtbAlign_W_DTMF.Multiline = False
        Me.rtbAlign_W_DTMF.Name = "rtbAlign_W_DTMF"
        Me.rtbAlign_W_DTMF.Size = New System.Drawing.Size(60, 20)
        Me.rbAlign_N_DTMF.AutoSize = True
        Me.rbAlign_N_DTMF.Location = New System.Drawing.Point(12, 54)
        Me.rbAlign_N_DTMF.Name = "rbAlign_N_DTMF"
        Me.rbAlign_N_DTMF.Size = New System.Drawing.Size(150, 17)
        Me.rbAlign_N_DTMF.Text = "Narrow DTMF Deviation"
        Me.rtbAlign_N_DTMF.Enabled = False
        Me.rtbAlign_N_DTMF.Location = New System.Drawing.Point(250, 53)
        Me.rtbAlign_N_DTMF.Multiline = False
        Me.rtbAlign_N_DTMF.Name = "rtbAlign_N_DTMF"
        Me.rtbAlign_N_DTMF.Size = New System.Drawing.Size(60, 20)
        Me.rbDtmfDel.AutoSize = True
        Me.rbDtmfDel.Location = New System.Drawing.Point(12, 84)
        Me.rbDtmfDel.Name = "rbDtmfDel"
        Me.rbDtmfDel.Size = New System.Drawing.Size(114, 17)
        Me.rbDtmfDel.Text = "DTMF Delay (ms)"
        Me.rtbDtmfDel.Enabled = False
        Me.rtbDtmfDel.Location = New System.Drawing.Point(250, 83)
        Me.rtbDtmfDel.Multiline = False
        Me.rtbDtmfDel.Name = "rtbDtmfDel"
        Me.rtbDtmfDel.Size = New System.Drawing.Size(60, 20)
        Me.rbDtmfOn.AutoSize = True
        Me.rbDtmfOn.Location = New System.Drawing.Point(12, 114)
        Me.rbDtmfOn.Name = "rbDtmfOn"
        Me.rbDtmfOn.Size = New System.Drawing.Size(126, 17)
        Me.rbDtmfOn.Text = "DTMF On Time (ms)"
        Me.rtbDtmfOn.Enabled = False
        Me.rtbDtmfOn.Location = New System.Drawing.Point(250, 113)
        Me.rtbDtmfOn.Multiline = False
        Me.rtbDtmfOn.Name = "rtbDtmfOn"
        Me.rtbDtmfOn.Size = New System.Drawing.Size(60, 20)
        Me.rbDtmfOff.AutoSize = True
        Me.rbDtmfOff.Location = New System.Drawing.Point(12, 144)
        Me.rbDtmfOff.Name = "rbDtmfOff"
        Me.rbDtmfOff.Size = New System.Drawing.Size(132, 17)
        Me.rbDtmfOff.Text = "DTMF Off Time (ms)"
        Me.rtbDtmfOff.Enabled = False
        Me.rtbDtmfOff.Location = New System.Drawing.Point(250, 143)
        Me.rtbDtmfOff.Multiline = False
        Me.rtbDtmfOff.Name = "rtbDtmfOff"
        Me.rtbDtmfOff.Size = New System.Drawing.Size(60, 20)
        Me.txtDTMFHLP.Location = New System.Drawing.Point(330, 20)
        Me.txtDTMFHLP.Multiline = True
        Me.txtDTMFHLP.Name = "txtDTMFHLP"
        Me.txtDTMFHLP.ReadOnly = True
        Me.txtDTMFHLP.Size = New System.Drawing.Size(296, 266)
        Me.gbAlignPower.Controls.Add(Me.rbAlignHiPwr)
        Me.gbAlignPower.Controls.Add(Me.rtbAlignHiPwr)
        Me.gbAlignPower.Controls.Add(Me.rbAlignLowPwr)
        Me.gbAlignPower.Controls.Add(Me.rtbAlignLowPwr)
        Me.gbAlignPower.Controls.Add(Me.txtPowerHLP)
        Me.gbAlignPower.Location = New System.Drawing.Point(10, 50)
        Me.gbAlignPower.Name = "gbAlignPower"
        Me.gbAlignPower.Size = New System.Drawing.Size(640, 300)
        Me.gbAlignPower.Text = "Power"
        Me.rbAlignHiPwr.AutoSize = True
        Me.rbAlignHiPwr.Location = New System.Drawing.Point(12, 24)
        Me.rbAlignHiPwr.Name = "rbAlignHiPwr"
        Me.rbAlignHiPwr.Size = New System.Drawing.Size(84, 17)
        Me.rbAlignHiPwr.Text = "High Power"
        Me.rtbAlignHiPwr.Enabled = False
        Me.rtbAlignHiPwr.Location = New System.Drawing.Point(250, 23)
        Me.rtbAlignHiPwr.Multiline = False
        Me.rtbAlignHiPwr.Name = "rtbAlignHiPwr"
        Me.rtbAlignHiPwr.Size = New System.Drawing.Size(60, 20)
        Me.rbAlignLowPwr.AutoSize = True
        Me.rbAlignLowPwr.Location = New System.Drawing.Point(12, 54)
        Me.rbAlignLowPwr.Name = "rbAlignLowPwr"
        Me.rbAlignLowPwr.Size = New System.Drawing.Size(78, 17)
        Me.rbAlignLowPwr.Text = "Low Power"
        Me.rtbAlignLowPwr.Enabled = False
        Me.rtbAlignLowPwr.Location = New System.Drawing.Point(250, 53)
        Me.rtbAlignLowPwr.Multiline = False
        Me.rtbAlignLowPwr.Name = "rtbAlignLowPwr"
        Me.rtbAlignLowPwr.Size = New System.Drawing.Size(60, 20)
        Me.txtPowerHLP.Location = New System.Drawing.Point(330, 20)
        Me.txtPowerHLP.Multiline = True
        Me.txtPowerHLP.Name = "txtPowerHLP"
        Me.txtPowerHLP.ReadOnly = True
        Me.txtPowerHLP.Size = New System.Drawing.Size(296, 266)
        Me.gbScroll.Controls.Add(Me.hsAlign)
        Me.gbScroll.Controls.Add(Me.cmdTune)
        Me.gbScroll.Controls.Add(Me.cmdSave)
        Me.gbScroll.Controls.Add(Me.CmdCancel)
        Me.gbScroll.Controls.Add(Me.cmdResetTune)
        Me.gbScroll.Controls.Add(Me.chkPTT)
        Me.gbScroll.Controls.Add(Me.chkFeedThrough)
        Me.gbScroll.Controls.Add(Me.Label121)
        Me.gbScroll.Location = New System.Drawing.Point(10, 356)
        Me.gbScroll.Name = "gbScroll"
        Me.gbScroll.Size = New System.Drawing.Size(640, 96)
        Me.hsAlign.Enabled = False
        Me.hsAlign.LargeChange = 1
        Me.hsAlign.Location = New System.Drawing.Point(12, 18)
        Me.hsAlign.Maximum = 255
        Me.hsAlign.Name = "hsAlign"
        Me.hsAlign.Size = New System.Drawing.Size(616, 20)
        Me.cmdTune.Location = New System.Drawing.Point(12, 50)
        Me.cmdTune.Name = "cmdTune"
        Me.cmdTune.Size = New System.Drawing.Size(80, 23)
        Me.cmdTune.Text = "Tune"
        Me.cmdSave.Enabled = False
        Me.cmdSave.Location = New System.Drawing.Point(100, 50)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 23)
        Me.cmdSave.Text = "Save"
        Me.CmdCancel.Enabled = False
        Me.CmdCancel.Location = New System.Drawing.Point(188, 50)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(80, 23)
        Me.CmdCancel.Text = "Cancel"
        Me.cmdResetTune.Location = New System.Drawing.Point(276, 50)
        Me.cmdResetTune.Name = "cmdResetTune"
        Me.cmdResetTune.Size = New System.Drawing.Size(100, 23)
        Me.cmdResetTune.Text = "Reset Tuning"
        Me.chkPTT.AutoSize = True
        Me.chkPTT.Location = New System.Drawing.Point(392, 54)
        Me.chkPTT.Name = "chkPTT"
        Me.chkPTT.Size = New System.Drawing.Size(60, 17)
        Me.chkPTT.Text = "Key Up"
        Me.chkFeedThrough.AutoSize = True
        Me.chkFeedThrough.Location = New System.Drawing.Point(480, 54)
        Me.chkFeedThrough.Name = "chkFeedThrough"
        Me.chkFeedThrough.Size = New System.Drawing.Size(120, 17)
        Me.chkFeedThrough.Text = "Feed Through Off"
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(12, 78)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(4, 13)
        Me.Label121.Text = ""
        Me.gbAlignSelect.Controls.Add(Me.cmdFrequency)
        Me.gbAlignSelect.Controls.Add(Me.cmdBalance)
        Me.gbAlignSelect.Controls.Add(Me.cmdVoice)
        Me.gbAlignSelect.Controls.Add(Me.cmdTone)
        Me.gbAlignSelect.Controls.Add(Me.cmdDTMF)
        Me.gbAlignSelect.Controls.Add(Me.cmdPower)
        Me.gbAlignSelect.Controls.Add(Me.cmdExit)
        Me.gbAlignSelect.Location = New System.Drawing.Point(664, 50)
        Me.gbAlignSelect.Name = "gbAlignSelect"
        Me.gbAlignSelect.Size = New System.Drawing.Size(140, 280)
        Me.gbAlignSelect.Text = "Select"
        Me.cmdFrequency.Location = New System.Drawing.Point(15, 22)
        Me.cmdFrequency.Name = "cmdFrequency"
        Me.cmdFrequency.Size = New System.Drawing.Size(110, 28)
        Me.cmdFrequency.Text = "Frequency"
        Me.cmdBalance.Location = New System.Drawing.Point(15, 58)
        Me.cmdBalance.Name = "cmdBalance"
        Me.cmdBalance.Size = New System.Drawing.Size(110, 28)
        Me.cmdBalance.Text = "Balance"
        Me.cmdVoice.Location = New System.Drawing.Point(15, 94)
        Me.cmdVoice.Name = "cmdVoice"
        Me.cmdVoice.Size = New System.Drawing.Size(110, 28)
        Me.cmdVoice.Text = "Voice"
        Me.cmdTone.Location = New System.Drawing.Point(15, 130)
        Me.cmdTone.Name = "cmdTone"
        Me.cmdTone.Size = New System.Drawing.Size(110, 28)
        Me.cmdTone.Text = "Sub-Audible"
        Me.cmdDTMF.Location = New System.Drawing.Point(15, 166)
        Me.cmdDTMF.Name = "cmdDTMF"
        Me.cmdDTMF.Size = New System.Drawing.Size(110, 28)
        Me.cmdDTMF.Text = "DTMF"
        Me.cmdPower.Location = New System.Drawing.Point(15, 202)
        Me.cmdPower.Name = "cmdPower"
        Me.cmdPower.Size = New System.Drawing.Size(110, 28)
        Me.cmdPower.Text = "Power"
        Me.cmdExit.Location = New System.Drawing.Point(15, 238)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(110, 28)
        Me.cmdExit.Text = "Exit"
        Me.gbSelcall.Controls.Add(Me.Label115)
        Me.gbSelcall.Controls.Add(Me.Label116)
        Me.gbSelcall.Controls.Add(Me.Label97)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode0)
        Me.gbSelcall.Controls.Add(Me.lblhz0)
        Me.gbSelcall.Controls.Add(Me.Label98)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode1)
        Me.gbSelcall.Controls.Add(Me.lblhz1)
        Me.gbSelcall.Controls.Add(Me.Label99)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode2)
        Me.gbSelcall.Controls.Add(Me.lblhz2)
        Me.gbSelcall.Controls.Add(Me.Label100)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode3)
        Me.gbSelcall.Controls.Add(Me.lblhz3)
        Me.gbSelcall.Controls.Add(Me.Label101)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode4)
        Me.gbSelcall.Controls.Add(Me.lblhz4)
        Me.gbSelcall.Controls.Add(Me.Label102)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode5)
        Me.gbSelcall.Controls.Add(Me.lblhz5)
        Me.gbSelcall.Controls.Add(Me.Label103)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode6)
        Me.gbSelcall.Controls.Add(Me.lblhz6)
        Me.gbSelcall.Controls.Add(Me.Label104)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode7)
        Me.gbSelcall.Controls.Add(Me.lblhz7)
        Me.gbSelcall.Controls.Add(Me.Label105)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode8)
        Me.gbSelcall.Controls.Add(Me.lblhz8)
        Me.gbSelcall.Controls.Add(Me.Label106)
        Me.gbSelcall.Controls.Add(Me.rtbIDCode9)
        Me.gbSelcall.Controls.Add(Me.lblhz9)
        Me.gbSelcall.Controls.Add(Me.Label107)
        Me.gbSelcall.Controls.Add(Me.rtbIDCodeE)
        Me.gbSelcall.Controls.Add(Me.Label10)
        Me.gbSelcall.Controls.Add(Me.Label108)
        Me.gbSelcall.Controls.Add(Me.rtbIDDelay)
        Me.gbSelcall.Controls.Add(Me.Label110)
        Me.gbSelcall.Controls.Add(Me.Label109)
        Me.gbSelcall.Controls.Add(Me.rtbIDDuration)
        Me.gbSelcall.Controls.Add(Me.Label112)
        Me.gbSelcall.Controls.Add(Me.cmdReset)
        Me.gbSelcall.Controls.Add(Me.Label12)
        Me.gbSelcall.Controls.Add(Me.Label83)
        Me.gbSelcall.Location = New System.Drawing.Point(2, 54)
        Me.gbSelcall.Name = "gbSelcall"
        Me.gbSelcall.Size = New System.Drawing.Size(996, 596)
        Me.gbSelcall.Text = "Selcall ID Codes"
        Me.gbSelcall.Visible = False
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(20, 24)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(64, 13)
        Me.Label115.Text = "Selcall ID"
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(120, 24)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(58, 13)
        Me.Label116.Text = "Frequency"
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(34, 49)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(16, 13)
        Me.Label97.Text = "0:"
        Me.rtbIDCode0.Location = New System.Drawing.Point(120, 46)
        Me.rtbIDCode0.MaxLength = 8
        Me.rtbIDCode0.Multiline = False
        Me.rtbIDCode0.Name = "rtbIDCode0"
        Me.rtbIDCode0.Size = New System.Drawing.Size(70, 20)
        Me.lblhz0.AutoSize = True
        Me.lblhz0.Location = New System.Drawing.Point(196, 49)
        Me.lblhz0.Name = "lblhz0"
        Me.lblhz0.Size = New System.Drawing.Size(16, 13)
        Me.lblhz0.Text = "Hz"
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(34, 75)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(16, 13)
        Me.Label98.Text = "1:"
        Me.rtbIDCode1.Location = New System.Drawing.Point(120, 72)
        Me.rtbIDCode1.MaxLength = 8
        Me.rtbIDCode1.Multiline = False
        Me.rtbIDCode1.Name = "rtbIDCode1"
        Me.rtbIDCode1.Size = New System.Drawing.Size(70, 20)
        Me.lblhz1.AutoSize = True
        Me.lblhz1.Location = New System.Drawing.Point(196, 75)
        Me.lblhz1.Name = "lblhz1"
        Me.lblhz1.Size = New System.Drawing.Size(16, 13)
        Me.lblhz1.Text = "Hz"
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(34, 101)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(16, 13)
        Me.Label99.Text = "2:"
        Me.rtbIDCode2.Location = New System.Drawing.Point(120, 98)
        Me.rtbIDCode2.MaxLength = 8
        Me.rtbIDCode2.Multiline = False
        Me.rtbIDCode2.Name = "rtbIDCode2"
        Me.rtbIDCode2.Size = New System.Drawing.Size(70, 20)
        Me.lblhz2.AutoSize = True
        Me.lblhz2.Location = New System.Drawing.Point(196, 101)
        Me.lblhz2.Name = "lblhz2"
        Me.lblhz2.Size = New System.Drawing.Size(16, 13)
        Me.lblhz2.Text = "Hz"
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(34, 127)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(16, 13)
        Me.Label100.Text = "3:"
        Me.rtbIDCode3.Location = New System.Drawing.Point(120, 124)
        Me.rtbIDCode3.MaxLength = 8
        Me.rtbIDCode3.Multiline = False
        Me.rtbIDCode3.Name = "rtbIDCode3"
        Me.rtbIDCode3.Size = New System.Drawing.Size(70, 20)
        Me.lblhz3.AutoSize = True
        Me.lblhz3.Location = New System.Drawing.Point(196, 127)
        Me.lblhz3.Name = "lblhz3"
        Me.lblhz3.Size = New System.Drawing.Size(16, 13)
        Me.lblhz3.Text = "Hz"
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(34, 153)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(16, 13)
        Me.Label101.Text = "4:"
        Me.rtbIDCode4.Location = New System.Drawing.Point(120, 150)
        Me.rtbIDCode4.MaxLength = 8
        Me.rtbIDCode4.Multiline = False
        Me.rtbIDCode4.Name = "rtbIDCode4"
        Me.rtbIDCode4.Size = New System.Drawing.Size(70, 20)
        Me.lblhz4.AutoSize = True
        Me.lblhz4.Location = New System.Drawing.Point(196, 153)
        Me.lblhz4.Name = "lblhz4"
        Me.lblhz4.Size = New System.Drawing.Size(16, 13)
        Me.lblhz4.Text = "Hz"
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(34, 179)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(16, 13)
        Me.Label102.Text = "5:"
        Me.rtbIDCode5.Location = New System.Drawing.Point(120, 176)
        Me.rtbIDCode5.MaxLength = 8
        Me.rtbIDCode5.Multiline = False
        Me.rtbIDCode5.Name = "rtbIDCode5"
        Me.rtbIDCode5.Size = New System.Drawing.Size(70, 20)
        Me.lblhz5.AutoSize = True
        Me.lblhz5.Location = New System.Drawing.Point(196, 179)
        Me.lblhz5.Name = "lblhz5"
        Me.lblhz5.Size = New System.Drawing.Size(16, 13)
        Me.lblhz5.Text = "Hz"
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(34, 205)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(16, 13)
        Me.Label103.Text = "6:"
        Me.rtbIDCode6.Location = New System.Drawing.Point(120, 202)
        Me.rtbIDCode6.MaxLength = 8
        Me.rtbIDCode6.Multiline = False
        Me.rtbIDCode6.Name = "rtbIDCode6"
        Me.rtbIDCode6.Size = New System.Drawing.Size(70, 20)
        Me.lblhz6.AutoSize = True
        Me.lblhz6.Location = New System.Drawing.Point(196, 205)
        Me.lblhz6.Name = "lblhz6"
        Me.lblhz6.Size = New System.Drawing.Size(16, 13)
        Me.lblhz6.Text = "Hz"
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(34, 231)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(16, 13)
        Me.Label104.Text = "7:"
        Me.rtbIDCode7.Location = New System.Drawing.Point(120, 228)
        Me.rtbIDCode7.MaxLength = 8
        Me.rtbIDCode7.Multiline = False
        Me.rtbIDCode7.Name = "rtbIDCode7"
        Me.rtbIDCode7.Size = New System.Drawing.Size(70, 20)
        Me.lblhz7.AutoSize = True
        Me.lblhz7.Location = New System.Drawing.Point(196, 231)
        Me.lblhz7.Name = "lblhz7"
        Me.lblhz7.Size = New System.Drawing.Size(16, 13)
        Me.lblhz7.Text = "Hz"
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(34, 257)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(16, 13)
        Me.Label105.Text = "8:"
        Me.rtbIDCode8.Location = New System.Drawing.Point(120, 254)
        Me.rtbIDCode8.MaxLength = 8
        Me.rtbIDCode8.Multiline = False
        Me.rtbIDCode8.Name = "rtbIDCode8"
        Me.rtbIDCode8.Size = New System.Drawing.Size(70, 20)
        Me.lblhz8.AutoSize = True
        Me.lblhz8.Location = New System.Drawing.Point(196, 257)
        Me.lblhz8.Name = "lblhz8"
        Me.lblhz8.Size = New System.Drawing.Size(16, 13)
        Me.lblhz8.Text = "Hz"
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(34, 283)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(16, 13)
        Me.Label106.Text = "9:"
        Me.rtbIDCode9.Location = New System.Drawing.Point(120, 280)
        Me.rtbIDCode9.MaxLength = 8
        Me.rtbIDCode9.Multiline = False
        Me.rtbIDCode9.Name = "rtbIDCode9"
        Me.rtbIDCode9.Size = New System.Drawing.Size(70, 20)
        Me.lblhz9.AutoSize = True
        Me.lblhz9.Location = New System.Drawing.Point(196, 283)
        Me.lblhz9.Name = "lblhz9"
        Me.lblhz9.Size = New System.Drawing.Size(16, 13)
        Me.lblhz9.Text = "Hz"
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(34, 309)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(46, 13)
        Me.Label107.Text = "Repeat:"
        Me.rtbIDCodeE.Location = New System.Drawing.Point(120, 306)
        Me.rtbIDCodeE.MaxLength = 8
        Me.rtbIDCodeE.Multiline = False
        Me.rtbIDCodeE.Name = "rtbIDCodeE"
        Me.rtbIDCodeE.Size = New System.Drawing.Size(70, 20)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(196, 309)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.Text = "Hz"
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(20, 349)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(76, 13)
        Me.Label108.Text = "Start delay:"
        Me.rtbIDDelay.Location = New System.Drawing.Point(120, 346)
        Me.rtbIDDelay.MaxLength = 4
        Me.rtbIDDelay.Multiline = False
        Me.rtbIDDelay.Name = "rtbIDDelay"
        Me.rtbIDDelay.Size = New System.Drawing.Size(70, 20)
        Me.rtbIDDelay.Tag = "V|1|8000|"
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(196, 349)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(16, 13)
        Me.Label110.Text = "ms"
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(20, 375)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(52, 13)
        Me.Label109.Text = "On time:"
        Me.rtbIDDuration.Location = New System.Drawing.Point(120, 372)
        Me.rtbIDDuration.MaxLength = 4
        Me.rtbIDDuration.Multiline = False
        Me.rtbIDDuration.Name = "rtbIDDuration"
        Me.rtbIDDuration.Size = New System.Drawing.Size(70, 20)
        Me.rtbIDDuration.Tag = "V|1|8000|"
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(196, 375)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(16, 13)
        Me.Label112.Text = "ms"
        Me.cmdReset.Location = New System.Drawing.Point(20, 410)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(150, 23)
        Me.cmdReset.Text = "Reset to Defaults"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(240, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(4, 13)
        Me.Label12.Text = ""
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(240, 50)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(4, 13)
        Me.Label83.Text = ""
        Me.gbProgID.Controls.Add(Me.gbRadioID)
        Me.gbProgID.Controls.Add(Me.gbRFD)
        Me.gbProgID.Controls.Add(Me.gbPD)
        Me.gbProgID.Location = New System.Drawing.Point(2, 54)
        Me.gbProgID.Name = "gbProgID"
        Me.gbProgID.Size = New System.Drawing.Size(996, 596)
        Me.gbProgID.Text = "Radio Information"
        Me.gbProgID.Visible = False
        Me.gbRadioID.Controls.Add(Me.lblFWRev)
        Me.gbRadioID.Controls.Add(Me.lblSERIALN)
        Me.gbRadioID.Controls.Add(Me.lblBoardSerNum)
        Me.gbRadioID.Controls.Add(Me.lblEEDOM)
        Me.gbRadioID.Controls.Add(Me.lblFCCID)
        Me.gbRadioID.Location = New System.Drawing.Point(10, 20)
        Me.gbRadioID.Name = "gbRadioID"
        Me.gbRadioID.Size = New System.Drawing.Size(480, 148)
        Me.gbRadioID.Text = "Radio ID"
        Me.lblFWRev.AutoSize = True
        Me.lblFWRev.Location = New System.Drawing.Point(12, 24)
        Me.lblFWRev.Name = "lblFWRev"
        Me.lblFWRev.Size = New System.Drawing.Size(106, 13)
        Me.lblFWRev.Text = "Firmware Version:"
        Me.lblSERIALN.AutoSize = True
        Me.lblSERIALN.Location = New System.Drawing.Point(12, 48)
        Me.lblSERIALN.Name = "lblSERIALN"
        Me.lblSERIALN.Size = New System.Drawing.Size(118, 13)
        Me.lblSERIALN.Text = "Case Serial Number:"
        Me.lblBoardSerNum.AutoSize = True
        Me.lblBoardSerNum.Location = New System.Drawing.Point(12, 72)
        Me.lblBoardSerNum.Name = "lblBoardSerNum"
        Me.lblBoardSerNum.Size = New System.Drawing.Size(124, 13)
        Me.lblBoardSerNum.Text = "Board Serial Number:"
        Me.lblBoardSerNum.Visible = False
        Me.lblEEDOM.AutoSize = True
        Me.lblEEDOM.Location = New System.Drawing.Point(12, 96)
        Me.lblEEDOM.Name = "lblEEDOM"
        Me.lblEEDOM.Size = New System.Drawing.Size(124, 13)
        Me.lblEEDOM.Text = "Date of Manufacture:"
        Me.lblFCCID.AutoSize = True
        Me.lblFCCID.Location = New System.Drawing.Point(12, 120)
        Me.lblFCCID.Name = "lblFCCID"
        Me.lblFCCID.Size = New System.Drawing.Size(46, 13)
        Me.lblFCCID.Text = "FCC ID:"
        Me.gbRFD.Controls.Add(Me.lblMaxFreq)
        Me.gbRFD.Controls.Add(Me.lblMinFreq)
        Me.gbRFD.Controls.Add(Me.lblAlignFreq)
        Me.gbRFD.Location = New System.Drawing.Point(10, 176)
        Me.gbRFD.Name = "gbRFD"
        Me.gbRFD.Size = New System.Drawing.Size(480, 100)
        Me.gbRFD.Text = "Radio Frequency Data"
        Me.lblMaxFreq.AutoSize = True
        Me.lblMaxFreq.Location = New System.Drawing.Point(12, 24)
        Me.lblMaxFreq.Name = "lblMaxFreq"
        Me.lblMaxFreq.Size = New System.Drawing.Size(112, 13)
        Me.lblMaxFreq.Text = "Maximum Frequency:"
        Me.lblMinFreq.AutoSize = True
        Me.lblMinFreq.Location = New System.Drawing.Point(12, 48)
        Me.lblMinFreq.Name = "lblMinFreq"
        Me.lblMinFreq.Size = New System.Drawing.Size(112, 13)
        Me.lblMinFreq.Text = "Minimum Frequency:"
        Me.lblAlignFreq.AutoSize = True
        Me.lblAlignFreq.Location = New System.Drawing.Point(12, 72)
        Me.lblAlignFreq.Name = "lblAlignFreq"
        Me.lblAlignFreq.Size = New System.Drawing.Size(124, 13)
        Me.lblAlignFreq.Text = "Alignment Frequency:"
        Me.gbPD.Controls.Add(Me.lblDLFW)
        Me.gbPD.Controls.Add(Me.lblFingerCode)
        Me.gbPD.Controls.Add(Me.rtbFinger)
        Me.gbPD.Location = New System.Drawing.Point(10, 284)
        Me.gbPD.Name = "gbPD"
        Me.gbPD.Size = New System.Drawing.Size(480, 84)
        Me.gbPD.Text = "Programming Data"
        Me.lblDLFW.AutoSize = True
        Me.lblDLFW.Location = New System.Drawing.Point(12, 24)
        Me.lblDLFW.Name = "lblDLFW"
        Me.lblDLFW.Size = New System.Drawing.Size(148, 13)
        Me.lblDLFW.Text = "Date Last Re-Programmed:"
        Me.lblFingerCode.AutoSize = True
        Me.lblFingerCode.Location = New System.Drawing.Point(12, 53)
        Me.lblFingerCode.Name = "lblFingerCode"
        Me.lblFingerCode.Size = New System.Drawing.Size(178, 13)
        Me.lblFingerCode.Text = "Program USB Cable Fingerprint"
        Me.rtbFinger.Location = New System.Drawing.Point(220, 50)
        Me.rtbFinger.MaxLength = 3
        Me.rtbFinger.Multiline = False
        Me.rtbFinger.Name = "rtbFinger"
        Me.rtbFinger.Size = New System.Drawing.Size(50, 20)
        Me.gbDebug.Controls.Add(Me.FlowLayoutPanel1)
        Me.gbDebug.Location = New System.Drawing.Point(2, 54)
        Me.gbDebug.Name = "gbDebug"
        Me.gbDebug.Size = New System.Drawing.Size(996, 596)
        Me.gbDebug.Text = "Debug"
        Me.gbDebug.Visible = False
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox4)
        Me.FlowLayoutPanel1.Controls.Add(Me.GroupBox5)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(10, 20)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(976, 566)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(300, 200)
        Me.GroupBox5.Location = New System.Drawing.Point(309, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(300, 200)
        Me.gbStatus.Controls.Add(Me.lblProg)
        Me.gbStatus.Controls.Add(Me.ProgressBar1)
        Me.gbStatus.Location = New System.Drawing.Point(300, 280)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.Size = New System.Drawing.Size(400, 90)
        Me.gbStatus.Text = "Status"
        Me.gbStatus.Visible = False
        Me.lblProg.AutoSize = True
        Me.lblProg.Location = New System.Drawing.Point(12, 26)
        Me.lblProg.Name = "lblProg"
        Me.lblProg.Size = New System.Drawing.Size(82, 13)
        Me.lblProg.Text = "Reading Radio"
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 50)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(376, 23)
        Me.tlpOK_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpOK_Cancel.ColumnCount = 2
        Me.tlpOK_Cancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpOK_Cancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpOK_Cancel.Controls.Add(Me.OK_Button, 0, 0)
        Me.tlpOK_Cancel.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.tlpOK_Cancel.Location = New System.Drawing.Point(846, 652)
        Me.tlpOK_Cancel.Name = "tlpOK_Cancel"
        Me.tlpOK_Cancel.Size = New System.Drawing.Size(146, 29)
        Me.tlpOK_Cancel.Visible = False
        Me.tlpOK_Cancel.RowCount = 1
        Me.tlpOK_Cancel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.Text = "Cancel"
        Me.Timer1.Interval = 5000
        Me.Timer_Flash.Interval = 10000
        Me.ToolTip1.AutoPopDelay = 20000
        Me.ClientSize = New System.Drawing.Size(1000, 684)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gbMain)
        Me.Controls.Add(Me.gbMain_2)
        Me.Controls.Add(Me.gbInput1)
        Me.Controls.Add(Me.gbPower)
        Me.Controls.Add(Me.gbterminal)
        Me.Controls.Add(Me.gbAlign)
        Me.Controls.Add(Me.gbSelcall)
        Me.Controls.Add(Me.gbProgID)
        Me.Controls.Add(Me.gbDebug)
        Me.Controls.Add(Me.gbStatus)
        Me.Controls.Add(Me.tlpOK_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RENVERA-PCPS"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.gbMain.ResumeLayout(False)
        Me.gbMain.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMsgCfg.ResumeLayout(False)
        Me.gbMsgCfg.PerformLayout()
        Me.gbPlaySingMsg.ResumeLayout(False)
        Me.gbPlaySingMsg.PerformLayout()
        Me.pnlMsgGroups.ResumeLayout(False)
        Me.pnlMsgGroups.PerformLayout()
        Me.gbPowerStrobe.ResumeLayout(False)
        Me.gbPowerStrobe.PerformLayout()
        Me.gbMain_2.ResumeLayout(False)
        Me.gbMain_2.PerformLayout()
        Me.gbFreq_2.ResumeLayout(False)
        Me.gbFreq_2.PerformLayout()
        Me.pnlAlertTone_2.ResumeLayout(False)
        Me.pnlAlertTone_2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.flpANI_2.ResumeLayout(False)
        Me.pnlDTMF_1cl_2.ResumeLayout(False)
        Me.pnlDTMF_1cl_2.PerformLayout()
        Me.pnllSelcall_1cl_2.ResumeLayout(False)
        Me.pnllSelcall_1cl_2.PerformLayout()
        Me.pnlANINone1_2.ResumeLayout(False)
        Me.gbMessageRepeat_2.ResumeLayout(False)
        Me.gbMessageRepeat_2.PerformLayout()
        Me.pnlMsgRepOpen_2.ResumeLayout(False)
        Me.pnlMsgRepOpen_2.PerformLayout()
        Me.pnlMsgRepClose_2.ResumeLayout(False)
        Me.pnlMsgRepClose_2.PerformLayout()
        Me.gbVoiceMessages_2.ResumeLayout(False)
        Me.tlpVoiceMessages.ResumeLayout(False)
        Me.tlpVoiceMessages.PerformLayout()
        Me.gbEscalateChannel.ResumeLayout(False)
        Me.gbEscalateChannel.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.pnlANISecondChannel.ResumeLayout(False)
        Me.pnlANISecondChannel.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.pnlDTMF_ESC.ResumeLayout(False)
        Me.pnlDTMF_ESC.PerformLayout()
        Me.pnllSelcall_ESC.ResumeLayout(False)
        Me.pnllSelcall_ESC.PerformLayout()
        Me.pnlANINoneESC.ResumeLayout(False)
        Me.pnlANINoneESC.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.gbInput1.ResumeLayout(False)
        Me.gbInput1.PerformLayout()
        Me.gbFreq.ResumeLayout(False)
        Me.gbFreq.PerformLayout()
        Me.gbAlertTone.ResumeLayout(False)
        Me.pnlAlertTone.ResumeLayout(False)
        Me.pnlAlertTone.PerformLayout()
        Me.gbInput1Type.ResumeLayout(False)
        Me.gbInput1Type.PerformLayout()
        Me.gbAnalogSet1.ResumeLayout(False)
        Me.gbAnalogSet1.PerformLayout()
        Me.gbLatching1.ResumeLayout(False)
        Me.gbLatching1.PerformLayout()
        Me.gbInOP1.ResumeLayout(False)
        Me.gbInOP1.PerformLayout()
        Me.pnlInOPOpen.ResumeLayout(False)
        Me.pnlInOPClosed.ResumeLayout(False)
        Me.gbANI1.ResumeLayout(False)
        Me.gbANI1.PerformLayout()
        Me.pnlANIOpen.ResumeLayout(False)
        Me.pnlANIOpen.PerformLayout()
        Me.pnlANIClosed.ResumeLayout(False)
        Me.pnlANIClosed.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.pnlMsgRepOpen.ResumeLayout(False)
        Me.pnlMsgRepClose.ResumeLayout(False)
        Me.gbVoiceMessages.ResumeLayout(False)
        Me.gbVoiceMessages.PerformLayout()
        Me.pnlVoiceMsgOpen.ResumeLayout(False)
        Me.pnlVoiceMsgClose.ResumeLayout(False)
        Me.gbPower.ResumeLayout(False)
        Me.gbPower.PerformLayout()
        Me.gbAlertTonePwr.ResumeLayout(False)
        Me.pnlAlertTonePwr.ResumeLayout(False)
        Me.pnlAlertTonePwr.PerformLayout()
        Me.gbANIPower.ResumeLayout(False)
        Me.gbANIPower.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.pnlLoc1.ResumeLayout(False)
        Me.pnlLoc1.PerformLayout()
        Me.pnlLoc2.ResumeLayout(False)
        Me.pnlLoc2.PerformLayout()
        Me.gbterminal.ResumeLayout(False)
        Me.gbterminal.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbFlash.ResumeLayout(False)
        Me.gbAlign.ResumeLayout(False)
        Me.gbAlign.PerformLayout()
        Me.gbAlignFrequency.ResumeLayout(False)
        Me.gbAlignFrequency.PerformLayout()
        Me.gbAlignBalance.ResumeLayout(False)
        Me.gbAlignBalance.PerformLayout()
        Me.gbAlignVoice.ResumeLayout(False)
        Me.gbAlignVoice.PerformLayout()
        Me.gbAligntone.ResumeLayout(False)
        Me.gbAligntone.PerformLayout()
        Me.gbAlignDTMF.ResumeLayout(False)
        Me.gbAlignDTMF.PerformLayout()
        Me.gbAlignPower.ResumeLayout(False)
        Me.gbAlignPower.PerformLayout()
        Me.gbScroll.ResumeLayout(False)
        Me.gbScroll.PerformLayout()
        Me.gbAlignSelect.ResumeLayout(False)
        Me.gbSelcall.ResumeLayout(False)
        Me.gbSelcall.PerformLayout()
        Me.gbProgID.ResumeLayout(False)
        Me.gbRadioID.ResumeLayout(False)
        Me.gbRadioID.PerformLayout()
        Me.gbRFD.ResumeLayout(False)
        Me.gbRFD.PerformLayout()
        Me.gbPD.ResumeLayout(False)
        Me.gbPD.PerformLayout()
        Me.gbDebug.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.gbStatus.ResumeLayout(False)
        Me.gbStatus.PerformLayout()
        Me.tlpOK_Cancel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkPTT As System.Windows.Forms.CheckBox
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents gbInput1Type As System.Windows.Forms.GroupBox
    Friend WithEvents rbTermAlm1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbAnalog1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbContactClo1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents gbStatus As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProg As System.Windows.Forms.Label
    Friend WithEvents rbSetChan As System.Windows.Forms.RadioButton
    Friend WithEvents chkPTT2 As System.Windows.Forms.CheckBox
    Friend WithEvents gbFlash As System.Windows.Forms.GroupBox
    Friend WithEvents WriteFlashBtn As System.Windows.Forms.Button
    Friend WithEvents ReadFlashBtn As System.Windows.Forms.Button
    Friend WithEvents SetAddrBtn As System.Windows.Forms.Button
    Friend WithEvents FlashDataRtb As System.Windows.Forms.RichTextBox
    Friend WithEvents AddressRtb As System.Windows.Forms.RichTextBox
    Friend WithEvents txtAlignFreq As System.Windows.Forms.TextBox
    Friend WithEvents rbReadPot As System.Windows.Forms.RadioButton
    Friend WithEvents rbReadPot2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtPotDmp As System.Windows.Forms.TextBox
    Friend WithEvents chkFeedThrough2 As System.Windows.Forms.CheckBox
    Friend WithEvents rtbCustID As System.Windows.Forms.RichTextBox
    Friend WithEvents lblNumInp As System.Windows.Forms.Label
    Friend WithEvents cmbNumInp As System.Windows.Forms.ComboBox
    Friend WithEvents chkLBFAFB As System.Windows.Forms.CheckBox
    Friend WithEvents chkEPFAFB As System.Windows.Forms.CheckBox
    Friend WithEvents chkAppPwrBattMsg As System.Windows.Forms.CheckBox
    Friend WithEvents chkSupressMsg As System.Windows.Forms.CheckBox
    Friend WithEvents gbMsgCfg As System.Windows.Forms.GroupBox
    Friend WithEvents gbPlaySingMsg As System.Windows.Forms.GroupBox
    Friend WithEvents chkSing_Both_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSing_Both_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSing_Both_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSing_Both_1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents USB1 As SimpleUSB.SimpleUSB
    Friend WithEvents col_Input_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Input_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Input_3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Input_4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Pwr_Opt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gbMain As System.Windows.Forms.GroupBox
    Friend WithEvents gbInput1 As System.Windows.Forms.GroupBox
    Friend WithEvents tlpOK_Cancel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents gbPower As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents cmbTxSccPwr As System.Windows.Forms.ComboBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents cmbTxFrqTablePwr As System.Windows.Forms.ComboBox
    Friend WithEvents chkCompandPwr As System.Windows.Forms.CheckBox
    Friend WithEvents chkTXAlertTonePwr As System.Windows.Forms.CheckBox
    Friend WithEvents chkQCEncodePolPwr As System.Windows.Forms.CheckBox
    Friend WithEvents lblsec As System.Windows.Forms.Label
    Friend WithEvents lblMsgDlyTX As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTimeBetnTxs As System.Windows.Forms.Label
    Friend WithEvents lblRepMsgOnTx As System.Windows.Forms.Label
    Friend WithEvents cmbTimeBetweenMsgCL1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRepeatMsgCL1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRepeatPhraseCL1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTimeBetweenMsgOP1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRepeatMsgOP1 As System.Windows.Forms.ComboBox
End Class
