Module SendReceive
    ' One USB packet each way: byte 0 is the command, the rest its data.
    Public usboutBuf(7) As Byte
    Public usbinBuf(7) As Byte
    ' EEPROM images: inBuf as read from the radio or a file, outBuf as encoded for writing,
    ' AlignBuf as read in alignment mode.
    Public inBuf(1023) As Byte
    Public outBuf(1023) As Byte
    Public AlignBuf(1023) As Byte
    ' Terminal state: the EEPROM address in use (&HFFFFFFFF = none yet) and the text shown.
    Public address As Integer = &HFFFFFFFF
    Public EEString As String = ""
    ' Next outBuf address ProgramRadio writes.
    Public outBufCtr As Integer

    ' Firmware upgrade: the flash address of the page being sent, the state of LoadProgram
    ' (0 idle, 3 writing pages) and whether the radio is in its boot loader.
    Public BootAddr As Integer
    Public BootState As Integer
    Public BootInProcess As Boolean
    ' The .s19 file as read; one zero byte, as at the start and after each finished upgrade,
    ' means no file is loaded.
    Public Srec_image() As Byte = New Byte(0) {}
    ' The program image, index = flash address - &H8000, covering &H8000-&HFFFF.
    Public flash_image(&H7FFF) As Byte
End Module
