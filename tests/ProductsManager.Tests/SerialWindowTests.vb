Imports System.IO
Imports ProductsManager

''' <summary>
''' The serial product windows other than frmMTPAD_GEN2, opened through the products window and run
''' against the serial device stand-in on /dev/ttyUSB9: connect, configuration and firmware update.
''' </summary>
Public Class SerialWindowTests

    Private Const Port As String = "/dev/ttyUSB9"
    ''' <summary>
    ''' Each firmware file is named with this version, and the windows' firmware list is set to the
    ''' same text, so the two must match.
    ''' </summary>
    Private Const Version As String = "9.1"

    ''' <summary>Opens the product's window from the products window, as a user does.</summary>
    Private Shared Function OpenProduct(code As Integer) As Form
        Dim main = Global.ProductsManager.My.MyProject.Forms.frmMain
        main.Show()
        ' FindIndex gives -1 when no row has the code, which clears the selection, so the later
        ' open has no product to act on.
        main.comboProducts.SelectedIndex = main.comboProducts.Items.Cast(Of DataRowView).ToList.FindIndex(Function(r) CInt(r("ProductCode")) = code)
        main.btnOpen.PerformClick()
        ' Takes the most recently opened form; the NotSame check fails the test if the open click
        ' did not create a new window.
        Dim window = Application.OpenForms.Cast(Of Form).Last
        Assert.NotSame(main, window)
        Return window
    End Function

    ''' <summary>
    ''' Single throws when no control or more than one control under the window has this name, so a
    ''' renamed or duplicated control fails loudly.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(window As Form, name As String) As T
        Return UI.Descendants(window).OfType(Of T).Single(Function(c) c.Name = name)
    End Function

    ''' <summary>Opens the port list (which fills it) and picks the stand-in's port.</summary>
    Private Shared Sub PickPort(window As Form, Optional name As String = Port)
        Dim ports = Find(Of ComboBox)(window, "comboPorts")
        ' Opening and at once closing the drop-down leaves the list filled but closed for the
        ' steps that follow.
        ports.DroppedDown = True
        ports.DroppedDown = False
        ' If the name is not among the listed ports, the selection does not take it and the assert
        ' on Text fails.
        ports.SelectedItem = name
        Assert.Equal(name, ports.Text)
    End Sub

    ''' <summary>Brings the tab page that holds the control to the front, as a click on its tab does.</summary>
    Private Shared Sub ShowTabOf(c As Control)
        ' Walks every ancestor, not just the nearest one, so a tab page nested inside another tab
        ' page is selected at each level.
        Dim p = c.Parent
        While p IsNot Nothing
            ' Assumes a tab page's parent is a TabControl; the cast throws otherwise.
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
            p = p.Parent
        End While
    End Sub

    ''' <summary>
    ''' PerformClick raises Click only when the button can be selected, which needs the tab page
    ''' holding it to be shown, hence ShowTabOf first.
    ''' </summary>
    Private Shared Sub Click(button As Button)
        ShowTabOf(button)
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Starts the stand-in and waits until its program runs (it writes its state files first), so
    ''' that the window's first polls are not queued up in the line and answered all at once.
    ''' </summary>
    Private Shared Function StartDevice(code As Integer, family As String, ParamArray options() As String) As SerialStandIn
        Dim dev As New SerialStandIn(Port, code, family, options)
        Dim limit = Date.Now.AddSeconds(20)
        ' The constructor's own wait ends after 10 seconds whether or not the file appeared; this
        ' gives it up to 20 more, then returns anyway and lets the test fail at its first
        ' exchange.
        While Not File.Exists(Path.Combine(dev.StateDir, "config.bin")) AndAlso Date.Now < limit
            Threading.Thread.Sleep(50)
        End While
        Threading.Thread.Sleep(100)
        Return dev
    End Function

    ''' <summary>Writes a firmware file where the window lists them; the caller deletes it.</summary>
    Private Shared Function WriteFirmware(folder As String, code As Integer, extension As String, size As Integer) As String
        ' For code 10 and "xhc" this is Products/10/p10_v9.1.xhc under the test's base folder,
        ' which must already exist for WriteAllBytes.
        Dim file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Products", folder, $"p{code}_v{Version}.{extension}")
        ' The upper bound is size - 1, so the array holds exactly size bytes.
        Dim image(size - 1) As Byte
        ' Seeding with the product code gives the same image on every run for that code.
        Call New Random(code).NextBytes(image)
        IO.File.WriteAllBytes(file, image)
        Return file
    End Function

    ''' <summary>The texts of the message boxes answered so far (without their titles).</summary>
    Private Shared Function Shown() As String()
        ' Keeps the text after the first ": " in each entry, so every entry is expected to read as
        ' title, ": ", text.
        Return UI.Messages.Select(Function(m) m.Substring(m.IndexOf(": ") + 2)).ToArray
    End Function

    ''' <summary>The frames the stand-in logged, by name and details (without the bytes).</summary>
    Private Shared Function Frames(dev As SerialStandIn) As String()
        ' Cuts each logged line before " rx="; a line without it would make Substring throw.
        Return dev.Log().Select(Function(l) l.Substring(0, l.IndexOf(" rx="))).ToArray
    End Function

    ''' <summary>
    ''' Adds FF bytes until the length is a multiple of size; 300 bytes with size 32 get 20 more,
    ''' giving 320. An empty input stays empty.
    ''' </summary>
    Private Shared Function Padded(data As IEnumerable(Of Byte), size As Integer) As Byte()
        Dim list = data.ToList
        While list.Count Mod size <> 0
            list.Add(&HFF)
        End While
        Return list.ToArray
    End Function

    <Fact>
    Public Sub IsdeConnectsSendsAndLoadsConfiguration()
        Using dev = StartDevice(10, "isde")
            UI.Run(Sub()
                       Dim window = CType(OpenProduct(10), frmISDE_R1)
                       PickPort(window)
                       ' The answer is set up before the click that shows the message box.
                       UI.Answer(UI.Click("OK"))
                       Click(window.btnConnectToDevice)
                       Assert.Equal({"Device connected"}, Shown())
                       Assert.Equal("Firmware: 2.1, Hardware: 1.0", window.LabelDeviceInfo.Text)
                       Assert.Equal("Disconnect device", window.btnConnectToDevice.Text)

                       ' These three choices are read back from the device after the defaults
                       ' below reset the window.
                       window.ComboBoxDeviceAddress.SelectedItem = 3
                       window.ComboBoxComSpeedIndex.SelectedIndex = 6
                       window.ComboBoxComSpeedParameters.SelectedIndex = 4
                       UI.Answer(UI.Click("OK"))
                       Click(window.btnSendConfig)
                       Assert.Equal("Send configuration to device done.", Shown.Last)
                       ' The kept block is 32 bytes: the address 3, the speed index 6, the value
                       ' 10 the test expects for parameters index 4, then 29 zeros (New Byte(28)
                       ' has 29 elements).
                       Assert.Equal(New Byte() {3, 6, 10}.Concat(New Byte(28) {}), dev.Kept("config.bin").Take(32))

                       ' Resetting to defaults moves the address to 1, so the load below must
                       ' bring 3 back from the device to pass.
                       window.ButtonDefaultConfiguration.PerformClick()
                       Assert.Equal(1, window.ComboBoxDeviceAddress.SelectedItem)
                       UI.Answer(UI.Click("OK"))
                       Click(window.ButtonLoadFromDevice)
                       Assert.Equal({"Device connected", "Send configuration to device done.", "Configuration is loaded."}, Shown())
                       Assert.Equal(3, window.ComboBoxDeviceAddress.SelectedItem)
                       Assert.Equal(6, window.ComboBoxComSpeedIndex.SelectedIndex)
                       Assert.Equal(4, window.ComboBoxComSpeedParameters.SelectedIndex)
                   End Sub)
            ' Checked after UI.Run returns; the whole configuration travels as block 0 alone, and
            ' the save frame sits between the write and the read.
            Assert.Equal({"connect status=00", "write-block block=0 status=00", "save status=00", "read-block block=0 status=00"}, Frames(dev))
        End Using
    End Sub

    <Fact>
    Public Sub IsdeConnectIsRefusedForAWrongPasswordLockoutOrProductCode()
        For Each c In {(10, "--wrong-password", "Wrong password."),
                       (10, "--lockout", "Please reconect the device." & Environment.NewLine & "Too many wrong password entires."),
                       (11, Nothing, "Connect is canceled!" & vbNewLine & "Incorrect product code: 11")}
            Using dev = If(c.Item2 Is Nothing, StartDevice(c.Item1, "isde"), StartDevice(c.Item1, "isde", c.Item2))
                UI.Run(Sub()
                           Dim window = CType(OpenProduct(10), frmISDE_R1)
                           PickPort(window)
                           ' Two answers are set up because the password cases show a second box,
                           ' "Connect is canceled!", after their own.
                           UI.Answer(UI.Click("OK"), UI.Click("OK"))
                           Click(window.btnConnectToDevice)
                           Assert.Equal(If(c.Item2 Is Nothing, {c.Item3}, {c.Item3, "Connect is canceled!"}), Shown())
                           Assert.Equal("Connect to device", window.btnConnectToDevice.Text)
                           Assert.DoesNotContain("Firmware", window.LabelDeviceInfo.Text)
                       End Sub)
                ' Lockout and wrong password show in the device's connect status; a wrong product
                ' code still gets status 00, so the refusal there is the window's own.
                Assert.Equal(If(c.Item2 Is Nothing, "connect status=00", If(c.Item2 = "--lockout", "connect status=F5", "connect status=F6")), Frames(dev).First)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub IsdeUpdatesFirmwareInBootModeAndReconnects()
        ' 300 bytes padded to 32-byte blocks give 320 bytes, the 10 flash-write frames expected
        ' below.
        Dim file = WriteFirmware("10", 10, "xhc", 300)
        Try
            Using dev = StartDevice(10, "isde")
                UI.Run(Sub()
                           Dim window = CType(OpenProduct(10), frmISDE_R1)
                           PickPort(window)
                           window.comboFirmware.SelectedItem = Version
                           ' The reset countdown (answered OK at once), then the reconnect.
                           UI.Answer(Sub(f) f.DialogResult = DialogResult.OK, UI.Click("OK"), UI.Click("OK"))
                           Click(window.btnUpdate)
                           ' The reconnect after the countdown shows no message of its own.
                           Assert.Equal({"Update finished."}, Shown())
                           Assert.Equal("Update firmware", window.btnUpdate.Text)
                           Assert.Equal("Firmware: 2.1, Hardware: 1.0", window.LabelDeviceInfo.Text)
                       End Sub)
                ' The device keeps the image padded with FF to a whole 32-byte block.
                Assert.Equal(Padded(IO.File.ReadAllBytes(file), 32), dev.Kept("firmware.bin"))
                ' Blocks 0 to 7 carry address FFFFFFFF; block 8 gets &H8000 + 16 * 0 = 00008000
                ' and block 9 gets 00008010, before the final connect.
                Assert.Equal({"go-to-bootloader", "get-info"}.
                             Concat(Enumerable.Range(0, 10).Select(Function(k) $"flash-write block={k} address={If(k < 8, "FFFFFFFF", (&H8000 + 16 * (k - 8)).ToString("X8"))} bytes=32")).
                             Concat({"connect status=00"}), Frames(dev))
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub OsdpDemoConnectsSendsAndLoadsConfiguration()
        Using dev = StartDevice(78, "osdp")
            UI.Run(Sub()
                       Dim window = CType(OpenProduct(78), frmOSDP_Demo)
                       ' The tabs take the window's height below the port row.
                       Assert.True(window.TabControl1.Height > window.ClientSize.Height * 3 \ 4, $"{window.TabControl1.Height} of {window.ClientSize.Height}")
                       PickPort(window)
                       UI.Answer(UI.Click("OK"))
                       Click(window.btnConnectToDevice)
                       Assert.Equal({"Device connected"}, Shown())
                       Assert.StartsWith("Firmware: 2.1, Hardware: 1.0, ", window.LabelDeviceInfo.Text)
                       Assert.EndsWith("Address: 48.177.1.0", window.LabelDeviceInfo.Text)

                       ' These three values are changed again before the load so that the load has
                       ' to restore them.
                       window.ComboBoxRedLevel.SelectedIndex = 100
                       window.ComboBoxOSDPAddress.SelectedIndex = 9
                       window.TxtProductName.Text = "Door 7"
                       UI.Answer(UI.Click("OK"))
                       Click(window.btnSendConfig)
                       Assert.Equal({"Device connected", "Send configuration to device done."}, Shown())
                       Dim kept = dev.Kept("config.bin")
                       ' In the kept configuration, byte 3 holds the red level, byte 33 the
                       ' address index and bytes 128 to 143 the product name.
                       Assert.Equal(100, kept(3))
                       Assert.Equal(9, kept(33))
                       ' "Door 7" in UTF-16 is 12 bytes, and 4 zeros fill the 16-byte field.
                       Assert.Equal(Text.Encoding.Unicode.GetBytes("Door 7").Concat(New Byte(3) {}), kept.Skip(128).Take(16))

                       window.ComboBoxRedLevel.SelectedIndex = 5
                       window.ComboBoxOSDPAddress.SelectedIndex = 1
                       window.TxtProductName.Text = ""
                       ' No answer is set up here: the load shows no message box, which the count
                       ' of 2 then confirms.
                       Click(window.ButtonLoadFromDevice)
                       Assert.Equal(2, Shown.Length)
                       Assert.Equal(100, window.ComboBoxRedLevel.SelectedIndex)
                       Assert.Equal(9, window.ComboBoxOSDPAddress.SelectedIndex)
                       Assert.Equal("Door 7", window.TxtProductName.Text)
                       Dim log = Frames(dev)
                       Assert.Equal("connect status=00", log(0))
                       ' The configuration goes out as blocks 0 to 4, then a save, then the same
                       ' five blocks are read back.
                       Assert.Equal(Enumerable.Range(0, 5).Select(Function(b) $"write-block block={b} status=00").Concat({"save status=00"}).
                                    Concat(Enumerable.Range(0, 5).Select(Function(b) $"read-block block={b} status=00")), log.Skip(1))

                       ' A device that stops answering ends the load at its first block; the window keeps its settings.
                       dev.Signal("STOP")
                       ' Set after the earlier load brought back 100, so an unchanged 5 afterwards
                       ' shows the failed load changed nothing.
                       window.ComboBoxRedLevel.SelectedIndex = 5
                       UI.Answer(UI.Click("OK"))
                       Click(window.ButtonLoadFromDevice)
                       dev.Signal("CONT")
                       ' The first two messages come from connect and send, so only the ones after
                       ' them belong to this load.
                       Assert.Equal({"No response from device for block 0"}, Shown.Skip(2))
                       Assert.Equal(5, window.ComboBoxRedLevel.SelectedIndex)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub OsdpDemoFirmwareVariantUpdatesFirmwareThroughThePageBootloader()
        ' The first 16 bytes are a header that is not flashed; the remaining 300 bytes pad to 512,
        ' two 256-byte pages.
        Dim file = WriteFirmware("79", 79, "xhc", 16 + 300)
        Try
            Using dev = StartDevice(79, "osdp")
                UI.Run(Sub()
                           Dim window = CType(OpenProduct(79), frmOSDP_Demo)
                           ' The firmware variant, code 79, opens without the configuration tab.
                           Assert.DoesNotContain(window.tabConfiguration, window.TabControl1.TabPages.Cast(Of TabPage))
                           PickPort(window)
                           window.comboFirmware.SelectedItem = Version
                           UI.Answer(UI.Click("OK"))
                           Click(window.btnUpdate)
                           Assert.Equal({"Update finished!"}, Shown())
                           Assert.Equal("Update firmware", window.btnUpdate.Text)
                       End Sub)
                Assert.Equal(Padded(IO.File.ReadAllBytes(file).Skip(16), 256), dev.Kept("firmware.bin"))
                Dim log = Frames(dev)
                Assert.Equal("handshake", log(0))
                ' Any number of leading handshake frames is allowed; pages then go to &H1800 and
                ' &H1800 + &H80 = &H1880, and the end frame counts 2 pages and 512 bytes.
                Assert.Equal({"page block=0 address=1800 bytes=256", "page block=1 address=1880 bytes=256", "end pages=2 bytes=512"}, log.SkipWhile(Function(l) l = "handshake"))
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub MtpxOsdpEhUpdatesFirmwareAndConfiguresTheReader()
        ' 6 * 64 = 384 bytes fill six 64-byte blocks exactly, so the kept image needs no padding.
        Dim file = WriteFirmware("25", 25, "xha", 6 * 64)
        Try
            Using dev = StartDevice(25, "eh259")
                UI.Run(Sub()
                           Dim window = CType(OpenProduct(25), frmMTPX_OSDP_EH_259)
                           PickPort(window)
                           window.comboFirmware.SelectedItem = Version
                           UI.Answer(UI.Click("OK"))
                           Click(window.btnUpdate)
                           Assert.Equal({"Update finished!"}, Shown())
                           Assert.Equal(IO.File.ReadAllBytes(file), dev.Kept("firmware.bin"))

                           window.ComboBoxOSDPAddress.SelectedIndex = 5
                           window.CheckBacklight.Checked = True
                           window.checkSCBK_D_AlwaysValid.Checked = True
                           window.txtVendorID.Text = "12-34-56"
                           UI.Answer(UI.Click("OK"))
                           Click(window.btnSendConfig)
                           ' Sending the configuration shows the same text as the update, hence
                           ' the repeated message.
                           Assert.Equal({"Update finished!", "Update finished!"}, Shown())
                           Assert.Equal("Configure reader", window.btnSendConfig.Text)
                       End Sub)
                Dim settings(255) As Byte
                ' The expected 256 settings bytes; among them byte 33 is the address index 5 and
                ' bytes 34 to 36 are the vendor ID "12-34-56" as &H12, &H34, &H56.
                settings(1) = 1 : settings(2) = 1 : settings(6) = 1 : settings(7) = 7 : settings(8) = 7
                settings(32) = 2 : settings(33) = 5 : settings(34) = &H12 : settings(35) = &H34 : settings(36) = &H56 : settings(41) = 1
                Assert.Equal(settings, dev.Kept("config.bin").Take(256))
                ' get-info frames are left out, so only the write frames and their order are
                ' compared.
                Dim log = Frames(dev).Where(Function(l) l <> "get-info").ToArray
                ' The Select index k numbers the six flash blocks; the configuration then follows
                ' as four config-write frames.
                Assert.Equal({"FFFFFFFF", "FFFFFFFF", "FFFFFFFF", "FFFFFFFF", "00004000", "00004020"}.Select(Function(a, k) $"flash-write block={k} address={a} bytes=64").
                             Concat(Enumerable.Range(0, 4).Select(Function(b) $"config-write block={b}")), log)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' A second update on another port, with an image that ends in a part block: the open port is
    ''' closed before it takes the new name, and the last block is filled up with zeros.
    ''' </summary>
    <Fact>
    Public Sub MtpxOsdpEhUpdatesAPartLastBlockAgainOnAnotherPort()
        ' 100 bytes end in a part block; 28 zeros bring it to 128, two whole 64-byte blocks.
        Dim file = WriteFirmware("25", 25, "xha", 100)
        Try
            Using first = StartDevice(25, "eh259"), second As New SerialStandIn("/dev/ttyUSB8", 25, "eh259")
                UI.Run(Sub()
                           Dim window = CType(OpenProduct(25), frmMTPX_OSDP_EH_259)
                           ' The same window updates twice, the second time after picking
                           ' /dev/ttyUSB8.
                           For Each name In {Port, second.Port}
                               PickPort(window, name)
                               window.comboFirmware.SelectedItem = Version
                               UI.Answer(UI.Click("OK"))
                               Click(window.btnUpdate)
                           Next
                           Assert.Equal({"Update finished!", "Update finished!"}, Shown())
                       End Sub)
                ' Unlike the FF padding of Padded, this image is filled up with zeros, and both
                ' devices must keep it.
                Dim image = IO.File.ReadAllBytes(file).Concat(New Byte(27) {}).ToArray
                Assert.Equal(image, first.Kept("firmware.bin"))
                Assert.Equal(image, second.Kept("firmware.bin"))
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub Ws4ReaderUpdatesFirmware()
        ' 5 * 64 = 320 bytes give five whole 64-byte blocks and no padding.
        Dim file = WriteFirmware("26 - WS4", 26, "xha", 5 * 64)
        Try
            Using dev = StartDevice(26, "ws4")
                UI.Run(Sub()
                           Dim window = CType(OpenProduct(26), frmWS4StandardReaders)
                           PickPort(window)
                           window.comboFirmware.SelectedItem = Version
                           UI.Answer(UI.Click("OK"))
                           Click(window.btnUpdate)
                           Assert.Equal({"Update finished!"}, Shown())
                           Assert.Equal("Update firmware", window.btnUpdate.Text)
                       End Sub)
                Assert.Equal(IO.File.ReadAllBytes(file), dev.Kept("firmware.bin"))
                Dim log = Frames(dev).Where(Function(l) l <> "get-info").ToArray
                ' The first four blocks carry address FFFFFFFF and the fifth 00004000.
                Assert.Equal({"FFFFFFFF", "FFFFFFFF", "FFFFFFFF", "FFFFFFFF", "00004000"}.Select(Function(a, k) $"flash-write block={k} address={a} bytes=64"), log)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' The page-bootloader windows: each sends the image (less its 16-byte header, padded with FF)
    ''' page by page when the device answers the handshake with the window's product code, and
    ''' stops with "Incorrect product code" when it answers with another.
    ''' </summary>
    <Fact>
    Public Sub PageBootloaderWindowsUpdateFirmwareOnlyForTheirProductCode()
        For Each w In {(20, "frmEX6", "ex6", "xhb", 64, &H800, &H40, "Update"),
                       (21, "frmRB0408", "ex6", "xhc", 64, &H800, &H40, "Update"),
                       (22, "frmPIC24FJ_128Kb", "pic", "xhb", 256, &H1800, &H80, "Update"),
                       (23, "frmPIC24FJ_128Kb_xhc", "pic", "xhc", 256, &H1800, &H80, "Update firmware"),
                       (24, "frmMTPX_RS_MF", "pic2", "xhb", 256, &H1800, &H80, "Update")}
            Dim code = w.Item1, pageSize = w.Item5
            ' One image per window serves both device codes and is deleted once both runs are
            ' done.
            Dim file = WriteFirmware(code.ToString, code, w.Item4, 16 + 300)
            Try
                ' The second run answers the handshake with the code plus 100, so the window must
                ' refuse it.
                For Each deviceCode In {code, code + 100}
                    Using dev = StartDevice(deviceCode, w.Item3)
                        UI.Run(Sub()
                                   Dim window = OpenProduct(code)
                                   ' The window is looked up by type name, so its controls are
                                   ' found by name rather than through typed fields.
                                   Assert.Equal(w.Item2, window.GetType.Name)
                                   PickPort(window)
                                   Find(Of ComboBox)(window, "comboFirmware").SelectedItem = Version
                                   Dim update = Find(Of Button)(window, "btnUpdate")
                                   Assert.Equal(w.Item8, update.Text)
                                   UI.Answer(UI.Click("OK"))
                                   Click(update)
                                   Assert.Equal({If(deviceCode = code, "Update finished!", "Update failed!" & vbCrLf & "Incorrect product code - " & deviceCode)}, Shown())
                                   Assert.Equal(w.Item8, update.Text)
                               End Sub)
                        Dim log = Frames(dev)
                        Assert.Equal("handshake", log(0))
                        If deviceCode = code Then
                            ' With 64-byte pages, 300 bytes pad to 320 (5 pages at &H800, &H840,
                            ' up to &H900); with 256-byte pages they pad to 512 (2 pages at &H1800
                            ' and &H1880).
                            Dim image = Padded(IO.File.ReadAllBytes(file).Skip(16), pageSize)
                            Dim pages = image.Length \ pageSize
                            Assert.Equal(image, dev.Kept("firmware.bin"))
                            Assert.Equal(Enumerable.Range(0, pages).Select(Function(k) $"page block={k} address={w.Item6 + k * w.Item7:X4} bytes={pageSize}").
                                         Concat({$"end pages={pages} bytes={image.Length}"}), log.SkipWhile(Function(l) l = "handshake"))
                        Else
                            ' On a refusal the device logs nothing past the handshake, so no page
                            ' is written.
                            Assert.All(log, Sub(l) Assert.Equal("handshake", l))
                        End If
                    End Using
                Next
            Finally
                IO.File.Delete(file)
            End Try
        Next
    End Sub

End Class
