' Holds the main window's controls and the form-wide state shared by its event handlers, for a
' tool whose menus and buttons cover reading and programming a radio, transmitter alignment, a
' terminal view, firmware upgrade, printing and recorded messages. The DesignerGenerated attribute
' marks the class for the Windows Forms designer. Every control is Friend WithEvents, so handler
' methods in this class can attach to its events with Handles clauses. The Public flags are plain
' fields that any code holding the form can read or set, so they stay meaningful only if the
' handlers keep them in step. With Option Explicit On every variable must be declared, and with
' Option Infer Off a local declared without an As clause is typed Object, not inferred from its
' initializer.
Option Explicit On
Option Infer Off
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the control fields are WithEvents, assigning a new instance to one detaches
    ''' Handles-bound handlers from the old object and attaches them to the new one. A field still
    ''' Nothing raises no events, and any member access on it throws NullReferenceException.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents MenuStrip1 As MenuStrip
    ''' <summary>
    ''' Menu items named for file open, save, print and quit. The ToolStripSeparator fields such as
    ''' ToolStripMenuItem1 and ToolStripMenuItem2 only draw divider lines between entries and do not
    ''' act as commands.
    ''' </summary>
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents QuitToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Menu items named for reading and programming the radio, a terminal mode and a firmware
    ''' upgrade. ToolStripMenuItem3 is another separator.
    ''' </summary>
    Friend WithEvents RadioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReadRadioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProgramRadioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents TerminalModeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpgradeFirmwareToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RadioPersonalityToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProgramIDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents RQAToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Four Input menu items, matching the four inputs tracked by currentNumInp and by the
    ''' Curr_chkSing_Both_1 to Curr_chkSing_Both_4 flags further down.
    ''' </summary>
    Friend WithEvents Input1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Input2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Input3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Input4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MessagesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents PTuneRadioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents chkTXAlertTone1 As CheckBox
    Friend WithEvents chkQCEncodePol1 As CheckBox
    Friend WithEvents chkCompand1 As CheckBox
    Friend WithEvents lblHz As Label
    Friend WithEvents lblMHz As Label
    Friend WithEvents lblQC As Label
    Friend WithEvents lblTX_Freq As Label
    Friend WithEvents lblTblFreq As Label
    Friend WithEvents cmbTxScc1 As ComboBox
    Friend WithEvents cmbTxFrqTable1 As ComboBox
    Friend WithEvents gbterminal As GroupBox
    Friend WithEvents rtbTerminal As RichTextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rtbModel As RichTextBox
    Friend WithEvents rtbFirmVer As RichTextBox
    ''' <summary>
    ''' Radio buttons for terminal operations, most paired by name with a RichTextBox that shows a
    ''' result, such as rbModel with rtbModel. RadioButtons placed in the same container clear each
    ''' other when one is checked, so only one operation at a time can be selected within a group.
    ''' </summary>
    Friend WithEvents rbWriteEE As RadioButton
    Friend WithEvents rbReadEE As RadioButton
    Friend WithEvents rbFirmVer As RadioButton
    Friend WithEvents rbModel As RadioButton
    Friend WithEvents rbDumpEE As RadioButton
    Friend WithEvents rb00 As RadioButton
    Friend WithEvents gbAlign As GroupBox
    ''' <summary>
    ''' Alignment controls: each rbAlign or rbAdj radio button is paired by name with an rtb box,
    ''' for example rbAlignFreq with rtbAlignFreq. The hsAlign scroll bar and cmdTune button are
    ''' also declared in this alignment set.
    ''' </summary>
    Friend WithEvents rbAdj_N_Voice_Dev As RadioButton
    Friend WithEvents chkFeedThrough As CheckBox
    Friend WithEvents rbAlignNarQCDev As RadioButton
    Friend WithEvents rtbAlignHiPwr As RichTextBox
    Friend WithEvents rbAlignLowPwr As RadioButton
    Friend WithEvents rtbAlignBal As RichTextBox
    Friend WithEvents rbAlignFreq As RadioButton
    Friend WithEvents rtbAlignLowPwr As RichTextBox
    Friend WithEvents rbAlignBal As RadioButton
    Friend WithEvents rtbAlignSubAudNar As RichTextBox
    Friend WithEvents rbAlignHiPwr As RadioButton
    Friend WithEvents rtbAdj_N_Voice_Dev As RichTextBox
    Friend WithEvents rtbAlignFreq As RichTextBox
    Friend WithEvents hsAlign As HScrollBar
    Friend WithEvents cmdTune As Button
    Friend WithEvents cmbRepeatPhraseOP1 As ComboBox
    Friend WithEvents lblMsgRepCl1 As Label
    Friend WithEvents lblMsgRepOp As Label
    Friend WithEvents lblNumMsgTxs As Label
    Friend WithEvents gbInOP1 As GroupBox
    Friend WithEvents cmbDebounceTimeCl1 As ComboBox
    Friend WithEvents cmbDebounceTimeOp1 As ComboBox
    Friend WithEvents lblInputOpClosed As Label
    Friend WithEvents lblInputOpOpen As Label
    Friend WithEvents SelcallMenuItem As ToolStripMenuItem
    Friend WithEvents gbANI1 As GroupBox
    Friend WithEvents txtMsgDlyTX As TextBox
    Friend WithEvents rbTermCmd As RadioButton
    Friend WithEvents chkPressNHoldRes As CheckBox
    Friend WithEvents gbProgID As GroupBox
    Friend WithEvents gbPD As GroupBox
    Friend WithEvents lblDLFW As Label
    Friend WithEvents lblFingerCode As Label
    Friend WithEvents gbRFD As GroupBox
    Friend WithEvents lblAlignFreq As Label
    Friend WithEvents lblMaxFreq As Label
    Friend WithEvents lblMinFreq As Label
    Friend WithEvents gbRadioID As GroupBox
    Friend WithEvents lblFCCID As Label
    Friend WithEvents lblEEDOM As Label
    Friend WithEvents lblSERIALN As Label
    Friend WithEvents lblFWRev As Label
    Friend WithEvents gbSelcall As GroupBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents lblhz9 As Label
    Friend WithEvents lblhz8 As Label
    Friend WithEvents lblhz7 As Label
    Friend WithEvents lblhz6 As Label
    Friend WithEvents lblhz5 As Label
    Friend WithEvents lblhz4 As Label
    Friend WithEvents lblhz3 As Label
    Friend WithEvents lblhz2 As Label
    Friend WithEvents lblhz1 As Label
    Friend WithEvents lblhz0 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents Label98 As Label
    Friend WithEvents Label99 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Label101 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label105 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents Label110 As Label
    Friend WithEvents Label112 As Label
    Friend WithEvents Label115 As Label
    Friend WithEvents Label116 As Label
    Friend WithEvents cmdReset As Button
    Friend WithEvents chkEnLocMsg As CheckBox
    Friend WithEvents rbAdj_W_Voice_Dev As RadioButton
    Friend WithEvents rtbAdj_W_Voice_Dev As RichTextBox
    ''' <summary>
    ''' Category buttons for alignment (power, DTMF, tone, voice, balance, frequency), each with a
    ''' matching GroupBox and a read-only-style help TextBox named with an HLP suffix. cmdExit and
    ''' cmdResetTune sit alongside them.
    ''' </summary>
    Friend WithEvents gbAlignSelect As GroupBox
    Friend WithEvents cmdPower As Button
    Friend WithEvents cmdDTMF As Button
    Friend WithEvents cmdTone As Button
    Friend WithEvents cmdVoice As Button
    Friend WithEvents cmdBalance As Button
    Friend WithEvents cmdFrequency As Button
    Friend WithEvents cmdExit As Button
    Friend WithEvents gbAlignFrequency As GroupBox
    Friend WithEvents gbScroll As GroupBox
    Friend WithEvents gbAlignBalance As GroupBox
    Friend WithEvents gbAlignVoice As GroupBox
    Friend WithEvents gbAlignPower As GroupBox
    Friend WithEvents gbAlignDTMF As GroupBox
    Friend WithEvents gbAligntone As GroupBox
    Friend WithEvents rbAlign_N_DTMF As RadioButton
    Friend WithEvents rtbAlign_N_DTMF As RichTextBox
    Friend WithEvents Label117 As Label
    Friend WithEvents lbluomAlignFreq As Label
    Friend WithEvents Label121 As Label
    Friend WithEvents txtBalanceHLP As TextBox
    Friend WithEvents txtFrequencyHLP As TextBox
    Friend WithEvents txtVoiceHLP As TextBox
    Friend WithEvents txtToneHLP As TextBox
    Friend WithEvents txtPowerHLP As TextBox
    Friend WithEvents txtDTMFHLP As TextBox
    Friend WithEvents rbNVQCDEV As RadioButton
    Friend WithEvents rtbNVQCDEV As RichTextBox
    Friend WithEvents cmdResetTune As Button
    ''' <summary>
    ''' DTMF timing radio buttons, each paired by name with a RichTextBox: rbDtmfOn with rtbDtmfOn,
    ''' and likewise for Off and Del.
    ''' </summary>
    Friend WithEvents rbDtmfOff As RadioButton
    Friend WithEvents rbDtmfOn As RadioButton
    Friend WithEvents rbDtmfDel As RadioButton
    Friend WithEvents rtbDtmfDel As RichTextBox
    Friend WithEvents rtbDtmfOff As RichTextBox
    Friend WithEvents rtbDtmfOn As RichTextBox
    ''' <summary>
    ''' Message locations each get a recorded-text box, a time box, a label and record and play
    ''' buttons. The locations declared here are 2 to 5 and 8 to 11, in no numeric order.
    ''' </summary>
    Friend WithEvents rtbMsgLoc5Rec As RichTextBox
    Friend WithEvents rtb_Loc_Time5 As RichTextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents cmdRecLoc5 As Button
    Friend WithEvents cmdPlayLoc5 As Button
    Friend WithEvents rtbMsgLoc4Rec As RichTextBox
    Friend WithEvents rtb_Loc_Time4 As RichTextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents cmdRecLoc4 As Button
    Friend WithEvents cmdPlayLoc4 As Button
    Friend WithEvents rtbMsgLoc11Rec As RichTextBox
    Friend WithEvents rtb_Loc_Time11 As RichTextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents cmdRecLoc11 As Button
    Friend WithEvents cmdPlayLoc11 As Button
    Friend WithEvents rtbMsgLoc10Rec As RichTextBox
    Friend WithEvents rtb_Loc_Time10 As RichTextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cmdRecLoc10 As Button
    Friend WithEvents cmdPlayLoc10 As Button
    Friend WithEvents rtbMsgLoc9Rec As RichTextBox
    Friend WithEvents rtb_Loc_Time9 As RichTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdRecLoc9 As Button
    Friend WithEvents cmdPlayLoc9 As Button
    Friend WithEvents rtbMsgLoc8Rec As RichTextBox
    Friend WithEvents rtb_Loc_Time8 As RichTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmdRecLoc8 As Button
    Friend WithEvents cmdPlayLoc8 As Button
    Friend WithEvents rtbMsgLoc3Rec As RichTextBox
    Friend WithEvents rtb_Loc_Time3 As RichTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdRecLoc3 As Button
    Friend WithEvents cmdPlayLoc3 As Button
    Friend WithEvents rtbMsgLoc2Rec As RichTextBox
    Friend WithEvents rtb_Loc_Time2 As RichTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdRecLoc2 As Button
    Friend WithEvents cmdPlayLoc2 As Button
    Friend WithEvents pnlLoc1 As Panel
    Friend WithEvents pnlLoc2 As Panel
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents pnlMsgGroups As Panel
    Friend WithEvents rtbTxFreq1 As RichTextBox
    Friend WithEvents rtbTxFreqPwr As RichTextBox
    Friend WithEvents rtbDTMF_Power As RichTextBox
    Friend WithEvents rtbSelcall_Power As RichTextBox
    Friend WithEvents rtbHiAnaSetPt1 As RichTextBox
    Friend WithEvents rtbHyst1 As RichTextBox
    Friend WithEvents rtbLoAnaSetPt1 As RichTextBox
    Friend WithEvents rtbDTMF_1cl As RichTextBox
    Friend WithEvents rtbSelcall_1cl As RichTextBox
    Friend WithEvents rtbDTMF_1op As RichTextBox
    Friend WithEvents rtbDTMF_ESC As RichTextBox
    Friend WithEvents pnlANINoneESC As Panel
    Friend WithEvents RichTextBox2 As RichTextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents pnllSelcall_ESC As Panel
    Friend WithEvents rtbSelcall_ESC As RichTextBox
    Friend WithEvents Label34 As Label
    ''' <summary>
    ''' Three mutually exclusive escape choices (DTMF, Selcall, none), each named to match a panel
    ''' or text box: pnlANINoneESC, pnllSelcall_ESC and rtbDTMF_ESC.
    ''' </summary>
    Friend WithEvents rbDTMF_ESC As RadioButton
    Friend WithEvents rbSelcall_ESC As RadioButton
    Friend WithEvents rbANINoneESC As RadioButton
    Friend WithEvents chkShortAlertTone1_2 As CheckBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label35 As Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' directly. It raises nothing while Enabled is False.
    ''' </summary>
    Friend WithEvents Timer_Flash As System.Windows.Forms.Timer

#Region "VARIABLE DECLARATION"
    ''' <summary>
    ''' Nothing until assigned. A Font holds a GDI handle and implements IDisposable.
    ''' </summary>
    Private printFont As Font

    ''' <summary>
    ''' When one declaration lists several names before a single As clause, all of them get that
    ''' type, so both fields are String and start as Nothing. VB string concatenation treats Nothing
    ''' as an empty string, so appending to either before assignment does not throw.
    ''' </summary>
    Private strPrintRecord, strPrintTestData As String
    ' These are used by the "Are you sure you want to EXIT" procedure and the "Save or Discard the current file?" procedure when a file is considered "CHANGED"
    Public DataChanged, Datachanged1, Datachanged2, Datachanged3, Datachanged4 As Boolean
    ' This is used to determine if the selection in a combo box has actually been changed from when the form loaded rather than just swiching focus of the mouse
    Public OldValue, OldValueFinger As String
    ' Used to Store which input number (Input1, Input2, Input3, Input4) is selected for viewing by the user.
    Public currentNumInp As Integer
    ' Used for the single message play button to Store which inputs are checked, so they can be re-selected when done.
    Public Curr_chkSing_Both_1, Curr_chkSing_Both_2, Curr_chkSing_Both_3, Curr_chkSing_Both_4 As Boolean
    ''' <summary>
    ''' Like every Boolean field here, FlashDone starts False until code sets it.
    ''' </summary>
    Public FlashDone As Boolean
    ''' <summary>
    ''' As Bytes, TuneEnabled and Tune hold 0 to 255 and start at 0. With VB's default integer
    ''' overflow checking, storing a value outside that range throws OverflowException instead of
    ''' wrapping. For example, assigning Tune + 1 when Tune is 255 throws, because 256 does not fit.
    ''' </summary>
    Public TuneEnabled As Byte
    Public Tune As Byte
    ' Boolean Radio read variable to determine if a Firmware version read was completed or not.
    Public RadioRead As Boolean
    ''' <summary>
    ''' Being a Byte, ChanIndex cannot hold a sentinel such as -1; assigning a negative Integer
    ''' throws OverflowException. A fractional value converted with CByte rounds half to even, so
    ''' CByte(2.5) gives 2.
    ''' </summary>
    Public ChanIndex As Byte
    ''' <summary>
    ''' Starts False. As a Public field, any code holding the form can set or clear it at any time.
    ''' </summary>
    Public Loading As Boolean
#End Region

    ''' <summary>
    ''' 537 is hexadecimal 0x219, the Win32 WM_DEVICECHANGE message number that Windows sends to
    ''' top-level windows when hardware configuration changes. Const values are fixed at compile
    ''' time and inlined wherever they are used.
    ''' </summary>
    Private Const WM_DEVICECHANGE As Integer = 537
    ''' <summary>
    ''' 7 is the DBT_DEVNODES_CHANGED code carried in that message's wParam when a device has been
    ''' added to or removed from the system.
    ''' </summary>
    Private Const DBT_DEVNODES_CHANGED As Integer = 7
End Class
