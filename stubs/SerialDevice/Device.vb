' Stand-in for the devices on the serial line: one device of a product code, answering the frames of its window family and keeping what it receives.
Namespace SerialDevice

    ''' <summary>
    ''' Families (which frames the device understands, after device-protocols.md):
    ''' isde, gen2: application frames with start 56 (§2) and boot frames with start 55 (§3), boot
    '''   replies with the CRC from index 0 (frmISDE_R1, frmMTPAD_GEN2).
    ''' osdp: application frames with start 55 (§2) and the page bootloader with 256-byte pages and
    '''   4-byte addresses (§4) (frmOSDP_Demo).
    ''' eh259, ws4: boot frames (§3), replies with the CRC from index 1; eh259 also takes configuration
    '''   writes (frmMTPX_OSDP_EH_259, frmWS4StandardReaders).
    ''' pic: page bootloader, 256-byte pages, 4-byte addresses (frmPIC24FJ_128Kb, frmPIC24FJ_128Kb_xhc).
    ''' pic2: 256-byte pages, 2-byte addresses (frmMTPX_RS_MF).
    ''' ex6: 64-byte pages, 2-byte addresses (frmEX6, frmRB0408).
    ''' lcd: frames 22 02 LEN ID CMD data c0 c1 (§5), and after their RESET frame the page bootloader
    '''   with 256-byte pages and 2-byte addresses (frmMT_LCD).
    ''' State in STATEDIR: password.txt, address.bin (4 bytes, the serial number), config.bin (32
    ''' blocks of 32 bytes), reset.key (20 bytes as in a .reset file; only read), firmware.bin (the
    ''' last image received), picture.bin (lcd: 320 picture blocks of 128 bytes, each at its index).
    ''' Each frame gives one log line: "name details rx=HEX tx=HEX|-".
    ''' </summary>
    Public Class Device
        Public Shared ReadOnly Families As String() = {"isde", "gen2", "osdp", "eh259", "ws4", "pic", "pic2", "ex6", "lcd"}

        Const DefaultPassword As String = "000000"
        Const FirmwareMajor As Byte = 2, FirmwareMinor As Byte = 1, HardwareMajor As Byte = 1, HardwareMinor As Byte = 0
        Shared ReadOnly Handshake As Byte() = {&H55, &H55, &H55, &H11}

        ''' <summary>0: connect checks the password. F5 or F6: every connect gets that status.</summary>
        Public ConnectStatus As Byte

        ReadOnly productCode As Integer
        ReadOnly family As String
        ReadOnly stateDir As String
        ReadOnly logFile As String
        ReadOnly output As Stream

        ''' <summary>Start byte of application frames, or -1 without them.</summary>
        ReadOnly applicationStart As Integer = -1
        ReadOnly bootFrames As Boolean
        ''' <summary>First index that a boot reply's CRC covers.</summary>
        ReadOnly bootCrcStart As Integer
        ReadOnly pageSize As Integer
        ReadOnly pageAddressBytes As Integer

        Dim password As String
        Dim address As Byte()
        ''' <summary>Configuration as the device uses it; family A's save command writes it to config.bin.</summary>
        ReadOnly config(1023) As Byte
        ''' <summary>True between a page-bootloader handshake and its end frame.</summary>
        Dim pageMode As Boolean
        ''' <summary>Set by get-info and the handshake: the next image block starts a new firmware.bin.</summary>
        Dim newImage As Boolean = True
        Dim imageBlocks, imageBytes As Integer
        Dim configBlock As Integer
        ''' <summary>lcd: True from the RESET frame to the end frame; the handshake is answered only then.</summary>
        Dim lcdBootloader As Boolean

        Public Sub New(productCode As Integer, family As String, stateDir As String, logFile As String, output As Stream)
            Me.productCode = productCode
            Me.family = family
            Me.stateDir = stateDir
            Me.logFile = logFile
            Me.output = output
            Select Case family
                Case "isde", "gen2"
                    applicationStart = &H56
                    bootFrames = True
                Case "osdp"
                    applicationStart = &H55
                    pageSize = 256
                    pageAddressBytes = 4
                Case "eh259", "ws4"
                    bootFrames = True
                    bootCrcStart = 1
                Case "pic"
                    pageSize = 256
                    pageAddressBytes = 4
                Case "pic2"
                    pageSize = 256
                    pageAddressBytes = 2
                Case "ex6"
                    pageSize = 64
                    pageAddressBytes = 2
                Case "lcd"
                    pageSize = 256
                    pageAddressBytes = 2
            End Select

            Directory.CreateDirectory(stateDir)
            SetPassword(If(File.Exists(StatePath("password.txt")), File.ReadAllText(StatePath("password.txt")), DefaultPassword))
            ' Serial number 24-05-17-00001 until one is written.
            address = If(File.Exists(StatePath("address.bin")), File.ReadAllBytes(StatePath("address.bin")), New Byte() {0, 1, &HB1, &H30})
            File.WriteAllBytes(StatePath("address.bin"), address)
            If File.Exists(StatePath("config.bin")) Then
                Dim saved = File.ReadAllBytes(StatePath("config.bin"))
                Array.Copy(saved, config, Math.Min(saved.Length, config.Length))
            ElseIf family = "isde" Then
                ' Address 1, 9600, 8N1: valid entries of frmISDE_R1's lists.
                config(0) = 1 : config(1) = 4 : config(2) = 2
            End If
            File.WriteAllBytes(StatePath("config.bin"), config)
        End Sub

        Public Sub SetPassword(text As String)
            password = text
            File.WriteAllText(StatePath("password.txt"), text)
        End Sub

        ''' <summary>Handles every complete frame at the start of pending and removes it.</summary>
        Public Sub Receive(pending As List(Of Byte))
            Do While pending.Count > 0
                Dim length = FrameLength(pending)
                If length < 0 Then
                    Reply("unknown", pending.ToArray(), Nothing)
                    pending.Clear()
                ElseIf length = 0 OrElse pending.Count < length Then
                    Exit Do
                Else
                    Dim frame = pending.Take(length).ToArray()
                    pending.RemoveRange(0, length)
                    Handle(frame)
                End If
            Loop
        End Sub

        ''' <summary>Drops an unfinished frame (e.g. one shorter than its length byte says).</summary>
        Public Sub Drop(pending As List(Of Byte))
            Reply("dropped", pending.ToArray(), Nothing)
            pending.Clear()
        End Sub

        ''' <summary>The length of the frame at the start of b, 0 while it cannot be told yet, -1 for no frame.</summary>
        Private Function FrameLength(b As List(Of Byte)) As Integer
            If pageSize > 0 AndAlso (family <> "lcd" OrElse lcdBootloader) Then
                Dim n = Math.Min(4, b.Count)
                If b.Take(n).SequenceEqual(Handshake.Take(n)) Then Return If(b.Count < 4, 0, 4)
                If pageMode Then
                    If b(0) <> &H55 Then Return -1
                    If b.Count < 4 Then Return 0
                    ' The end frame 55 PC FF FF; a page address never has FFFF in its low half.
                    If b(2) = &HFF AndAlso b(3) = &HFF Then Return 4
                    Return 2 + pageAddressBytes + pageSize
                End If
            End If
            If family = "lcd" AndAlso b(0) = &H22 Then Return If(b.Count < 3, 0, 5 + b(2))
            If b(0) = applicationStart Then Return If(b.Count < 6, 0, 8 + b(5))
            If bootFrames AndAlso b(0) = &H55 Then Return If(b.Count < 4, 0, 6 + b(3))
            Return -1
        End Function

        Private Sub Handle(f As Byte())
            If pageSize > 0 AndAlso f.SequenceEqual(Handshake) Then
                pageMode = True
                newImage = True
                Reply("handshake", f, New Byte() {CByte(productCode And &HFF), FirmwareMajor, FirmwareMinor, HardwareMajor, HardwareMinor, 0})
            ElseIf pageMode Then
                Page(f)
            ElseIf family = "lcd" Then
                Lcd(f)
            ElseIf f(0) = applicationStart Then
                Application(f)
            Else
                Boot(f)
            End If
        End Sub

#Region "Family A: application frames ST A0..A3 LEN CMD payload c0 c1"
        Private Sub Application(f As Byte())
            Dim len = f(5)
            Dim cmd = f(6)
            Dim payload = f.Skip(7).Take(len - 1).ToArray()
            If Not CrcMatches(f, 1, 5 + len) Then
                Status(f, cmd, "crc-error", &HFB, 0)
                Return
            End If
            ' Connect answers any address, and the password command carries a record number there.
            Dim addressed = f.Skip(1).Take(4).SequenceEqual(address)
            Select Case cmd
                Case 1
                    Connect(f, payload)
                Case 2, 3, 4, 5
                    If Not addressed Then
                        Status(f, cmd, "wrong-address", &HFD, 0)
                    ElseIf cmd = 2 Then
                        WriteBlock(f, payload)
                    ElseIf cmd = 3 Then
                        ReadBlock(f, payload)
                    ElseIf cmd = 4 Then
                        File.WriteAllBytes(StatePath("config.bin"), config)
                        Status(f, cmd, "save", 0, 0)
                    ElseIf payload.Length <> 4 Then
                        Status(f, cmd, "write-serial", &HFE, 0)
                    Else
                        address = payload
                        File.WriteAllBytes(StatePath("address.bin"), address)
                        Status(f, cmd, "write-serial serial=" & HexText(address), 0, 0)
                    End If
                Case 6
                    PasswordCommand(f, payload)
                Case Else
                    Status(f, cmd, "unknown-command", &HFC, 0)
            End Select
        End Sub

        Private Sub Connect(f As Byte(), payload As Byte())
            Dim result = ConnectStatus
            If result = 0 AndAlso payload.Length > 0 AndAlso Text.Encoding.ASCII.GetString(payload) <> password Then result = &HF6
            If result <> 0 Then
                Status(f, 1, "connect", result, 0)
                Return
            End If
            Dim r As New List(Of Byte) From {f(0)}
            r.AddRange(address)
            r.AddRange(New Byte() {7, 1, FirmwareMinor, FirmwareMajor, HardwareMinor, HardwareMajor})
            r.AddRange(BitConverter.GetBytes(CUShort(productCode And &HFFFF)))
            r.AddRange(Crc(r, 1, 12))
            Reply("connect status=00", f, r.ToArray())
        End Sub

        Private Sub WriteBlock(f As Byte(), payload As Byte())
            If payload.Length <> 33 Then
                Status(f, 2, "write-block", &HFE, 0)
            ElseIf payload(0) >= config.Length \ 32 Then
                Status(f, 2, $"write-block block={payload(0)}", &HFA, payload(0))
            Else
                Array.Copy(payload, 1, config, payload(0) * 32, 32)
                Status(f, 2, $"write-block block={payload(0)}", 0, payload(0))
            End If
        End Sub

        Private Sub ReadBlock(f As Byte(), payload As Byte())
            If payload.Length <> 1 Then
                Status(f, 3, "read-block", &HFE, 0)
            ElseIf payload(0) >= config.Length \ 32 Then
                Status(f, 3, $"read-block block={payload(0)}", &HFA, payload(0))
            Else
                Dim r As New List(Of Byte) From {f(0)}
                r.AddRange(address)
                r.AddRange(New Byte() {&H22, 3, payload(0)})
                r.AddRange(config.Skip(payload(0) * 32).Take(32))
                r.AddRange(Crc(r, 1, 39))
                Reply($"read-block block={payload(0)} status=00", f, r.ToArray())
            End If
        End Sub

        ''' <summary>
        ''' 00 old(6) new(6) 00 00 00 00: change the password. 01 P0..P15 with the record number in the
        ''' address field: reset it to 000000 when the 20 bytes equal reset.key.
        ''' </summary>
        Private Sub PasswordCommand(f As Byte(), payload As Byte())
            If payload.Length <> 17 Then
                Status(f, 6, "password", &HFE, 0)
            ElseIf payload(0) = 0 Then
                Dim oldPassword = Text.Encoding.ASCII.GetString(payload, 1, 6).TrimEnd(ChrW(0))
                Dim newPassword = Text.Encoding.ASCII.GetString(payload, 7, 6).TrimEnd(ChrW(0))
                If oldPassword <> password Then
                    Status(f, 6, "change-password", &HF6, 0)
                Else
                    SetPassword(newPassword)
                    Status(f, 6, "change-password", 0, 0)
                End If
            ElseIf payload(0) = 1 Then
                Dim key = f.Skip(1).Take(4).Concat(payload.Skip(1)).ToArray()
                If File.Exists(StatePath("reset.key")) AndAlso File.ReadAllBytes(StatePath("reset.key")).SequenceEqual(key) Then
                    SetPassword(DefaultPassword)
                    Status(f, 6, "reset-key", 0, 0)
                Else
                    Status(f, 6, "reset-key", &HF6, 0)
                End If
            Else
                Status(f, 6, "password", &HFC, 0)
            End If
        End Sub

        ''' <summary>The 11-byte status reply: ST A0..A3 03 CMD status detail c0 c1, CRC over 1..8.</summary>
        Private Sub Status(f As Byte(), cmd As Byte, name As String, result As Byte, detail As Byte)
            Dim r As New List(Of Byte) From {f(0)}
            r.AddRange(address)
            r.AddRange(New Byte() {3, cmd, result, detail})
            r.AddRange(Crc(r, 1, 8))
            Reply($"{name} status={result:X2}", f, r.ToArray())
        End Sub
#End Region

#Region "Family B: boot frames 55 PCl PCh LEN CMD payload c0 c1"
        Private Sub Boot(f As Byte())
            Dim len = f(3)
            Dim cmd = f(4)
            If Not CrcMatches(f, 1, 3 + len) Then
                BootReply(f, cmd Or &H80, New Byte() {&HFB}, "crc-error")
            ElseIf cmd = 1 Then
                newImage = True
                configBlock = 0
                BootReply(f, &H81, New Byte() {FirmwareMinor, FirmwareMajor, HardwareMinor, HardwareMajor}, "get-info")
            ElseIf cmd = 3 AndAlso len = 1 Then
                Reply("go-to-bootloader", f, Nothing)
            ElseIf cmd = 2 AndAlso len > 5 Then
                Dim data = f.Skip(9).Take(len - 5).ToArray()
                Dim name = $"flash-write block={ImageBlock(data)} address={BitConverter.ToUInt32(f, 5):X8} bytes={data.Length}"
                BootReply(f, &H82, New Byte() {0}, name)
            ElseIf cmd = 3 AndAlso family = "eh259" AndAlso len = 69 Then
                ' The four blocks all carry the address BC BC BC BC, so the device counts them.
                Dim block = configBlock
                Array.Copy(f, 9, config, block * 64, 64)
                File.WriteAllBytes(StatePath("config.bin"), config)
                configBlock = (block + 1) Mod 4
                BootReply(f, &H83, New Byte() {0}, $"config-write block={block}")
            Else
                BootReply(f, cmd Or &H80, New Byte() {&HFC}, "unknown-command")
            End If
        End Sub

        ''' <summary>55 PCl PCh LEN code data c0 c1, CRC from bootCrcStart through the last data byte.</summary>
        Private Sub BootReply(f As Byte(), code As Byte, data As Byte(), name As String)
            Dim r As New List(Of Byte) From {&H55}
            r.AddRange(BitConverter.GetBytes(CUShort(productCode And &HFFFF)))
            r.Add(CByte(1 + data.Length))
            r.Add(code)
            r.AddRange(data)
            r.AddRange(Crc(r, bootCrcStart, r.Count - 1))
            Reply(name, f, r.ToArray())
        End Sub
#End Region

#Region "Family D: frmMT_LCD frames 22 02 LEN ID CMD data c0 c1"
        Private Sub Lcd(f As Byte())
            Dim len = f(2)
            Dim data = f.Skip(5).Take(len - 2).ToArray()
            If f(1) <> 2 OrElse len < 2 OrElse Not CrcMatches(f, 1, 2 + len) Then
                LcdReply(f, "crc-error", 255)
                Return
            End If
            Select Case f(4)
                Case 3
                    Dim text = String.Concat(data.Skip(3).TakeWhile(Function(b) b <> 0).Select(Function(b) ChrW(b)))
                    LcdReply(f, $"display-text head={HexText(data.Take(3))} text={text}", If(data.Length = 19, 0, 186))
                Case 6
                    Dim index = If(data.Length = 130, BitConverter.ToUInt16(data, 0), 320)
                    If index >= 320 Then
                        LcdReply(f, "write-picture", 191)
                        Return
                    End If
                    Dim picture = If(File.Exists(StatePath("picture.bin")), File.ReadAllBytes(StatePath("picture.bin")), New Byte(320 * 128 - 1) {})
                    Array.Copy(data, 2, picture, index * 128, 128)
                    File.WriteAllBytes(StatePath("picture.bin"), picture)
                    LcdReply(f, $"write-picture index={index}", 0)
                Case 9
                    LcdReply(f, "get-firmware-version", FirmwareMinor, FirmwareMajor)
                Case 13
                    Dim name = If(data.Length <> 10, "display-counter", $"display-counter in={BitConverter.ToUInt16(data, 0)} available={BitConverter.ToUInt16(data, 2)} time={data(4):00}:{data(5):00}:{data(6):00} date={data(7):00}.{data(8):00}.{data(9):00}")
                    Reply(name, f, Nothing)
                Case 7
                    lcdBootloader = True
                    Reply("reset", f, Nothing)
                Case Else
                    LcdReply(f, "unknown-command", 255)
            End Select
        End Sub

        ''' <summary>22 02 LEN ID CMD data c0 c1, echoing ID and CMD, CRC from index 1.</summary>
        Private Sub LcdReply(f As Byte(), name As String, ParamArray data As Byte())
            Dim r As New List(Of Byte) From {&H22, 2, CByte(2 + data.Length), f(3), f(4)}
            r.AddRange(data)
            r.AddRange(Crc(r, 1, r.Count - 1))
            Reply(name, f, r.ToArray())
        End Sub
#End Region

#Region "Family C: page bootloader 55 PC ADDR DATA, end 55 PC FF FF"
        Private Sub Page(f As Byte())
            If f.Length = 4 Then
                pageMode = False
                lcdBootloader = False
                Reply($"end pages={imageBlocks} bytes={imageBytes}", f, Nothing)
            ElseIf f(1) <> (productCode And &HFF) Then
                Reply("page-other-product", f, Nothing)
            Else
                Dim pageAddress = If(pageAddressBytes = 4, BitConverter.ToUInt32(f, 2), BitConverter.ToUInt16(f, 2))
                Dim data = f.Skip(2 + pageAddressBytes).ToArray()
                Dim name = $"page block={ImageBlock(data)} address={pageAddress:X4} bytes={data.Length}"
                Reply(name, f, New Byte() {&H55, f(1), f(2), f(3)})
            End If
        End Sub
#End Region

        ''' <summary>Appends a block to firmware.bin (a new file after get-info or a handshake); returns its index.</summary>
        Private Function ImageBlock(data As Byte()) As Integer
            If newImage Then
                File.WriteAllBytes(StatePath("firmware.bin"), New Byte() {})
                imageBlocks = 0
                imageBytes = 0
                newImage = False
            End If
            Using fs As New FileStream(StatePath("firmware.bin"), FileMode.Append)
                fs.Write(data, 0, data.Length)
            End Using
            imageBlocks += 1
            imageBytes += data.Length
            Return imageBlocks - 1
        End Function

        ''' <summary>Logs the frame, then sends the reply (if any) in one write.</summary>
        Private Sub Reply(name As String, received As Byte(), answer As Byte())
            File.AppendAllText(logFile, $"{name} rx={HexText(received)} tx={If(answer Is Nothing, "-", HexText(answer))}{Environment.NewLine}")
            If answer IsNot Nothing Then
                output.Write(answer, 0, answer.Length)
                output.Flush()
            End If
        End Sub

        Private Function StatePath(name As String) As String
            Return Path.Combine(stateDir, name)
        End Function

        Private Shared Function HexText(bytes As IEnumerable(Of Byte)) As String
            Return String.Concat(bytes.Select(Function(b) b.ToString("X2")))
        End Function

        ''' <summary>CRC-16/MODBUS (reflected polynomial A001, initial FFFF) over data(first..last), low byte first.</summary>
        Private Shared Function Crc(data As IList(Of Byte), first As Integer, last As Integer) As Byte()
            Dim value As Integer = &HFFFF
            For i = first To last
                value = value Xor data(i)
                For bit = 1 To 8
                    value = If((value And 1) = 1, (value >> 1) Xor &HA001, value >> 1)
                Next
            Next
            Return New Byte() {CByte(value And &HFF), CByte(value >> 8)}
        End Function

        Private Shared Function CrcMatches(f As Byte(), first As Integer, last As Integer) As Boolean
            Dim c = Crc(f, first, last)
            Return f(last + 1) = c(0) AndAlso f(last + 2) = c(1)
        End Function
    End Class

End Namespace
