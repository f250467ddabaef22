Module Common_Globals
    ' The model the programmer works with, set by ModelProperties from the radio list row.
    Public ExpandedModel As Boolean     ' firmware 32.5 or later: the gbMain_2 layout
    Public EscalatePlus As Boolean      ' firmware 32.52 or later: second (escalate) channel
    Public MURS As Boolean
    Public CAN As Boolean
    Public CAN_GMRS As Boolean
    Public BC As Boolean
    Public ETSI As Boolean
    Public RQAmodel As Boolean
    Public RCVRmodel As Boolean
    Public POSmodel As Boolean
    Public PS As Boolean
    Public VHFmodel As Boolean          ' radio list Band 0

    ' Firmware revision read from the radio (USB command 6) or restored from an .rdf file.
    Public fwrev As Single
    ' Firmware major number, the first two digits of fwrev.
    Public RadioType As Byte
    ' The model byte the radio answers to USB command 7.
    Public Model As Byte
    Public ModelName As String = ""
    Public ModelDescription As String = ""
    Public MemMapId As Integer
    Public EepromBytes As Integer
    Public ProcType As Integer
    Public Compand As Boolean
    ' Upper bound of RadioData.FreqTable and BWTable, and the number of table entries listed.
    Public N_Table_Freqs As Integer
    Public MaxChans As Integer
    Public DTMFEncode As Boolean
    Public TwoToneEncode As Boolean
    Public FamilyType As Integer
    Public HiPwr As Boolean

    ' EEPROM byte 159 and its companding bit.
    Public EEFlag_0 As Byte
    Public CompandingEN As Boolean

    ' Selected index of a frequency table combo before a change: freqset for cmbTxFrqTable1,
    ' cmbTxFrqTable1_2 and cmbTxFrqTablePwr, freqset_3 for cmbTxFrqTable1_3.
    Public freqset As Integer
    Public freqset_3 As Integer
End Module
