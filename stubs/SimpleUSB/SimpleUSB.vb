' Stand-in for the SimpleUSB library and for the radio behind it: neither the real library nor a
' radio can be had here. It has only the members ZalmeRo calls (OpenConnection, CloseConnection,
' WriteData, ReadBulkEndpoint and the onDeviceConnect / onDeviceDisconnect events) and answers the
' 8-byte command packets the way the program drives the radio: a 1024-byte EEPROM, the firmware
' version and model byte, the digipots, and the boot loader that takes new firmware page by page.
' Every WriteData sets the one reply that the next ReadBulkEndpoint copies back at once.
' Settings come from the environment: SIMPLEUSB_EEPROM (a 1024-byte image file, read when the
' connection opens, written back on every stored byte), SIMPLEUSB_FIRMWARE (like 32.41, the
' default, or 32.52), SIMPLEUSB_MODEL (model byte, decimal or &Hxx, default &H01) and
' SIMPLEUSB_NORADIO=1 (no radio attached). Tests may read and set the Public Shared fields.
' The radio is Shared, so every instance talks to the same radio (the program reaches it both as
' USB1 and as frmMain.USB1).
Imports System.Globalization
Imports System.IO
Imports System.Threading

Namespace SimpleUSB

    Public Class SimpleUSB
        Inherits System.ComponentModel.Component

        Public Event onDeviceConnect()
        Public Event onDeviceDisconnect()

        ' The radio's EEPROM. Set to Nothing to get the built-in image back.
        Public Shared Eeprom As Byte() = BuiltInImage()
        ' What the boot loader stored; index 0 is address &H8000.
        Public Shared FlashImage As Byte() = Erased()
        ' Firmware version as read by the program, 32.41 for bytes &H32 &H41.
        Public Shared Firmware As String = "32.41"
        Public Shared ModelByte As Byte = &H1
        Public Shared NoRadio As Boolean
        Public Shared ImagePath As String
        ' True while the radio runs its boot loader.
        Public Shared BootLoader As Boolean

        Private Shared reply(7) As Byte
        Private Shared pot(24) As Byte
        Private Shared attached As Boolean
        Private Shared pageAddr, pagePackets As Integer
        Private context As SynchronizationContext

        Shared Sub New()
            Dim s As String
            s = Environment.GetEnvironmentVariable("SIMPLEUSB_FIRMWARE")
            If s <> "" Then Firmware = s
            s = Environment.GetEnvironmentVariable("SIMPLEUSB_MODEL")
            If s <> "" Then ModelByte = CByte(s)
            NoRadio = Environment.GetEnvironmentVariable("SIMPLEUSB_NORADIO") = "1"
            ImagePath = Environment.GetEnvironmentVariable("SIMPLEUSB_EEPROM")
        End Sub

        Public Sub New()
            context = SynchronizationContext.Current
        End Sub

        ''' <summary>
        ''' Attaches the radio (unless NoRadio), loads the image file if one is set, and raises
        ''' onDeviceConnect from the message loop.
        ''' </summary>
        Public Sub OpenConnection()
            If SynchronizationContext.Current IsNot Nothing Then context = SynchronizationContext.Current
            If NoRadio Then Exit Sub
            If ImagePath <> "" AndAlso File.Exists(ImagePath) Then
                Dim b As Byte() = File.ReadAllBytes(ImagePath)
                Eeprom = New Byte(1023) {}
                Array.Copy(b, Eeprom, Math.Min(b.Length, 1024))
            End If
            attached = True
            Later(False)
        End Sub

        Public Sub CloseConnection()
            attached = False
        End Sub

        Public Sub WriteData(endpoint As Integer, buffer As Byte(), length As Integer)
            Dim p(7) As Byte
            Array.Copy(buffer, p, Math.Min(8, length))
            Array.Clear(reply, 0, 8)
            If NoRadio Or Not attached Then Exit Sub
            If Eeprom Is Nothing Then Eeprom = BuiltInImage()
            If BootLoader Then
                BootCommand(p)
            Else
                RadioCommand(p)
            End If
        End Sub

        Public Sub ReadBulkEndpoint(endpoint As Integer, buffer As Byte(), length As Integer)
            Array.Copy(reply, buffer, Math.Min(8, length))
        End Sub

        Private Sub RadioCommand(p As Byte())
            ' Address as four hex digits in bytes 1-4, data as two in bytes 5-6.
            Dim a As Integer = ((p(1) * 16 + p(2)) * 16 + p(3)) * 16 + p(4)
            Dim k As Integer
            Select Case p(0)
                Case &H47       ' "G": eight bytes from the address
                    For k = 0 To 7
                        If a + k < 1024 Then reply(k) = Eeprom(a + k)
                    Next
                Case 3          ' two bytes from the address
                    For k = 0 To 1
                        If a + k < 1024 Then reply(k) = Eeprom(a + k)
                    Next
                Case 2          ' store one byte and echo it
                    reply(0) = CByte((p(5) * 16 + p(6)) And &HFF)
                    If a < 1024 Then
                        Eeprom(a) = reply(0)
                        If ImagePath <> "" Then File.WriteAllBytes(ImagePath, Eeprom)
                    End If
                Case 6          ' firmware version, its hex digits read as the decimal version
                    Dim v As String() = Firmware.Split("."c)
                    reply(0) = Convert.ToByte(v(0), 16)
                    If v.Length > 1 Then reply(1) = Convert.ToByte(v(1), 16)
                Case 7
                    reply(0) = ModelByte
                Case 4          ' restart into the boot loader: drop off and come back
                    BootLoader = True
                    Later(True)
                Case &H13 To &H18   ' digipots: a value in two nibbles sets it (&HEA / &HEB do not)
                    If p(1) <= &HF Then pot(p(0)) = CByte(p(1) * 16 + p(2))
                    reply(0) = pot(p(0))
                Case &H98       ' read the digipot named in byte 1
                    If p(1) >= &H13 And p(1) <= &H18 Then reply(0) = pot(p(1))
                Case Else       ' &HFC, 0, PTT, feed-through, channel, DTMF tone, play, record: echo
                    Array.Copy(p, reply, 8)
            End Select
        End Sub

        Private Sub BootCommand(p As Byte())
            Select Case p(0)
                Case &HFC
                    If Double.Parse(Firmware, CultureInfo.InvariantCulture) < 32.5 Then
                        System.Text.Encoding.ASCII.GetBytes("BOOTLDR").CopyTo(reply, 1)
                    Else
                        System.Text.Encoding.ASCII.GetBytes("bootldr").CopyTo(reply, 1)
                    End If
                Case &HFD       ' page address
                    pageAddr = p(1) * 256 + p(2)
                    pagePackets = 0
                Case &HFE       ' seven bytes; 74 packets (518 bytes) fill a 512-byte page
                    For k As Integer = 1 To 7
                        Dim off As Integer = pagePackets * 7 + k - 1
                        Dim i As Integer = pageAddr - &H8000 + off
                        If off < 512 And i >= 0 And i < FlashImage.Length Then FlashImage(i) = p(k)
                    Next
                    pagePackets += 1
                    If pagePackets = 74 Then
                        ' After the last page (ending at &HEC00) the radio leaves the boot loader;
                        ' after any other it comes back for the next page.
                        If pageAddr + 512 >= &HEC00 Then
                            BootLoader = False
                        Else
                            Later(True)
                        End If
                    End If
            End Select
        End Sub

        ' The radio's plug events come from the message loop, never from inside a call.
        Private Sub Later(dropFirst As Boolean)
            If context Is Nothing Then
                Raise(dropFirst)
            Else
                context.Post(Sub(state) Raise(dropFirst), Nothing)
            End If
        End Sub

        Private Sub Raise(dropFirst As Boolean)
            If dropFirst Then RaiseEvent onDeviceDisconnect()
            If attached And Not NoRadio Then RaiseEvent onDeviceConnect()
        End Sub

        Private Shared Function Erased() As Byte()
            Dim b(&H7FFF) As Byte
            For i As Integer = 0 To b.Length - 1
                b(i) = &HFF
            Next
            Return b
        End Function

        ' Frequency word: bit 15 wideband, low 15 bits 2500 Hz steps from 136 MHz (VHF).
        Private Shared Sub PutFreq(ee As Byte(), addr As Integer, mhz As Double, wide As Boolean)
            Dim w As Integer = CInt((mhz - 136) * 400)
            If wide Then w = w Or &H8000
            ee(addr) = CByte(w >> 8)
            ee(addr + 1) = CByte(w And &HFF)
        End Sub

        ' A plausible VHF radio that reads cleanly as a standard (below 32.5) and as an expanded
        ' radio (channel 1 is the escalate channel when EscalatePlus).
        Private Shared Function BuiltInImage() As Byte()
            Dim ee(1023) As Byte
            Dim i As Integer
            ' Input channels, 13 bytes each: frequency word, flags, QC (BCD table index or DQC
            ' &H80 + octal), phrase/time nibbles, repeat counts, hold-off, analog set points.
            Dim chan(,) As Byte = {
                {0, 0, &H0, &H1, &H13, &H10, 1, 1, 0, 0, 204, 51, 10},
                {0, 0, &H0, &H12, &H23, &H10, 2, 2, 1, 1, 204, 51, 10},
                {0, 0, &H80, &H13, &H12, &H11, 1, 1, 0, 0, 204, 51, 10},
                {0, 0, &H2, &H0, &H13, &H13, 1, 1, 0, 0, 178, 76, 10}}
            For i = 0 To 51
                ee(i) = chan(i \ 13, i Mod 13)
            Next
            PutFreq(ee, 0, 151.625, False)
            PutFreq(ee, 13, 154.57, True)
            PutFreq(ee, 26, 158.94, False)
            PutFreq(ee, 39, 151.82, False)
            PutFreq(ee, 52, 155.0, False)       ' alignment channel = ALGNFREQ
            ' 78 input count / single messages (0: one input), 79 recorded flags.
            ' Serial 1234500001: FCCID 12345, case serial 00001.
            Dim serial As Byte() = {&H12, &H34, &H50, &H0, &H1}
            serial.CopyTo(ee, 81)
            PutFreq(ee, 86, 150.0, False)       ' RADFRQL
            PutFreq(ee, 88, 174.0, False)       ' RADFRQH
            PutFreq(ee, 90, 155.0, False)       ' ALGNFREQ
            System.Text.Encoding.ASCII.GetBytes("PC1").CopyTo(ee, 92)
            ee(95) = &H7 : ee(96) = &HD0        ' last programmed 2000 days after 31 Dec 2010
            System.Text.Encoding.ASCII.GetBytes("ZALMERO TEST SITE").CopyTo(ee, 97)
            ee(132) = 15 : ee(133) = 10         ' made 2015, week 10
            ee(134) = &H1                       ' low battery alarm
            ee(143) = 4                         ' message delay
            ee(146) = &H13                      ' power channel phrase 1, time 3
            PutFreq(ee, 150, 151.625, False)    ' power channel, QC 67
            ee(153) = &H1
            ' Alignment at 160-178 and the factory copy at 192-210.
            Dim align As Byte() = {&H80, &HA0, &H50, &H48, &H30, &H28, &H80, &HD0, &H10, &H8,
                                   &H60, &HC, &H6, &H4, &H2, &H3, &H1, &H78, &H3C}
            align.CopyTo(ee, 160)
            align.CopyTo(ee, 192)
            ee(224) = 16 : ee(225) = 4 : ee(226) = 4    ' DTMF delay, on, off (1/32 s)
            ' DTMF: input 1 open 1234 / closed 1235, power channel 911 (record 4).
            Dim dtmf1 As Byte() = {4, 1, 2, 3, 4, 0, 0, 0, 0, 0, 4, 1, 2, 3, 5}
            dtmf1.CopyTo(ee, 227)
            Dim dtmf5 As Byte() = {3, 9, 1, 1}
            dtmf5.CopyTo(ee, 227 + 4 * 20)
            ee(327) = 16 : ee(328) = 2          ' Selcall delay, tone length (1/32 s)
            ' Selcall: input 2 open 12345 / closed 12346.
            Dim sel2 As Byte() = {5, 1, 2, 3, 4, 5, 0, 0, 5, 1, 2, 3, 4, 6}
            sel2.CopyTo(ee, 329 + 16)
            ' Two-tone counts (12 MHz / f) of the default table.
            Dim tones As Integer() = {1981, 1124, 1197, 1275, 1358, 1446, 1540, 1640, 1747, 1860,
                                      1055, 930, 2247, 991, 2110}
            For i = 0 To 14
                Dim c As Integer = CInt(12000000 / tones(i))
                ee(410 + 2 * i) = CByte(c >> 8)
                ee(411 + 2 * i) = CByte(c And &HFF)
            Next
            System.Text.Encoding.ASCII.GetBytes("CS00012345BS00012345").CopyTo(ee, 480)
            Return ee
        End Function

    End Class

End Namespace
