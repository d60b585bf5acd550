Imports System.IO
Imports ProductsManager

''' <summary>
''' frmMTPAD_GEN2 (MTPAD GEN2, code 11; LPDO20 for Alvinex, code 12), opened through frmMain, against
''' the serial device stand-in (family gen2) on /dev/ttyUSB8.
''' </summary>
Public Class Gen2SerialTests

    ''' <summary>
    ''' The same path is given to SerialStandIn and to WMI_SERIALPORT_PNP, so the port that exists
    ''' and the port listed as a reader's match.
    ''' </summary>
    Private Const Port As String = "/dev/ttyUSB8"

    ''' <summary>Opens the product's window through frmMain, with the stand-in's port listed as a reader's.</summary>
    Private Shared Function Open(product As String) As frmMTPAD_GEN2
        ' Maps the port to a PnP ID in "port=ID" form. The ID carries VID_04D8&PID_000A, which the
        ' window's port list requires, as PortListHoldsOnlyTheReadersPort shows.
        Environment.SetEnvironmentVariable("WMI_SERIALPORT_PNP", Port & "=USB\VID_04D8&PID_000A\0001")
        Dim main = Global.ProductsManager.My.MyProject.Forms.frmMain
        main.Show()
        ' Selects the product by its exact display name. If the name were missing, FindStringExact
        ' would give -1 and clear the selection.
        main.comboProducts.SelectedIndex = main.comboProducts.FindStringExact(product)
        main.btnOpen.PerformClick()
        ' The window btnOpen opened for the chosen product.
        Dim w = UI.Opened(Of frmMTPAD_GEN2)()
        ' Load lists the ports on another thread and hands them back through BeginInvoke.
        Assert.True(UI.WaitFor(Function() w.comboPorts.Items.Count > 0))
        ' Selecting by value works only after the port has been listed, which is what the wait
        ' above ensures.
        w.comboPorts.SelectedItem = Port
        Return w
    End Function

    ''' <summary>Shows the tab page that holds the button (a hidden button does not click), then clicks it.</summary>
    Private Shared Sub Press(b As Button)
        Dim c As Control = b
        ' Walks up through the parents to the enclosing TabPage. A button outside any tab ends at
        ' Nothing and is clicked directly.
        Do Until c Is Nothing OrElse TypeOf c Is TabPage
            c = c.Parent
        Loop
        If c IsNot Nothing AndAlso Not c.Visible Then
            Dim tabs = CType(c.Parent, TabControl)
            ' Mono leaves a page hidden that became the selected one when the page before it was
            ' removed (LPDO20's Load); selecting another page first shows it, as a user's click would.
            If tabs.SelectedTab Is c Then tabs.SelectedIndex = (tabs.SelectedIndex + 1) Mod tabs.TabCount
            ' Example: the hidden page is selected at index 0 of three. Index 1 is selected first,
            ' then the page itself, so it is shown.
            tabs.SelectedTab = CType(c, TabPage)
        End If
        b.PerformClick()
    End Sub

    ''' <summary>The texts of the message boxes answered so far (without their titles).</summary>
    Private Shared Function Texts() As String()
        ' Messages are recorded as "title: text", and everything up to the first ": " is cut off.
        ' For example, "Products Manager: Wrong password." becomes "Wrong password.".
        Return UI.Messages.Select(Function(m) m.Substring(m.IndexOf(": ") + 2)).ToArray
    End Function

    ''' <summary>The frame names the device logged (the text before " rx=").</summary>
    Private Shared Function Frames(dev As SerialStandIn) As String()
        ' Log lines read "name fields rx=hex"; cutting at " rx=" leaves the name and fields. For
        ' example, "reset-key status=00 rx=56…" becomes "reset-key status=00". Every log line must
        ' contain " rx=", otherwise Substring gets a negative length and throws.
        Return dev.Log().Select(Function(l) l.Substring(0, l.IndexOf(" rx="))).ToArray
    End Function

    ''' <summary>Answers the countdown dialog with OK, as when it runs out, and notes its title and seconds.</summary>
    Private Shared Function Countdown() As Action(Of Form)
        Return Sub(f)
                   ' The reset countdown is a DialogCounter. Any other form means the flow went
                   ' differently.
                   Dim d = TryCast(f, DialogCounter)
                   If d Is Nothing Then
                       ' A message box instead: note it and close it, so the test fails cleanly.
                       UI.Click("OK")(f)
                       Return
                   End If
                   ' Records the title, the label and the progress bar's maximum as seconds. Texts
                   ' later strips the "Countdown: " prefix, leaving, for example, "… (9 s)".
                   UI.Messages.Add($"Countdown: {d.Text} {d.Label1.Text} ({d.ProgressBar1.Maximum} s)")
                   ' Setting DialogResult on a modal dialog closes it, as when its countdown ends.
                   d.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Fills the file name of Mono's file dialog with a full path and presses its button.</summary>
    Private Shared Function ChooseFile(path As String, button As String) As Action(Of Form)
        Return Sub(f)
                   ' The file-name box is the last plain ComboBox (after the file-type box).
                   Dim name = UI.Descendants(f).OfType(Of ComboBox).LastOrDefault(Function(c) c.GetType Is GetType(ComboBox))
                   If name Is Nothing Then
                       ' Not a file dialog (a message box instead): note it and close it, so the test fails cleanly.
                       UI.Click("OK")(f)
                       Return
                   End If
                   ' A full path in the name box decides the folder as well, so the dialog's
                   ' current folder does not matter.
                   name.Text = path
                   UI.Press(f, button)
               End Sub
    End Function

    <Fact>
    Public Sub PortListHoldsOnlyTheReadersPort()
        Using dev As New SerialStandIn(Port, 11, "gen2")
            UI.Run(Sub()
                       Assert.Contains(Port, IO.Ports.SerialPort.GetPortNames())
                       Dim w = Open("MTPAD GEN2")
                       ' Every other port (e.g. /dev/ttyS0, other stand-ins) lacks VID_04D8&PID_000A.
                       Assert.Equal({Port}, w.comboPorts.Items.Cast(Of String).ToArray)
                       Assert.Equal(Port, w.comboPorts.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectChecksThePasswordAndLockOut()
        Using dev As New SerialStandIn(Port, 11, "gen2", "--password", "246810")
            UI.Run(Sub()
                       Dim w = Open("MTPAD GEN2")
                       w.txtPassword.Text = "246810"
                       ' A correct password connects. The info label reads "Firmware: x, Hardware:
                       ' y, Address: serial", and the serial box is filled from the address.
                       Press(w.btnConnectToDevice)
                       Assert.Equal("Firmware: 2.1, Hardware: 1.0, Address: 24-05-17-00001", w.LabelDeviceInfo.Text)
                       Assert.Equal("24-05-17-00001", w.MaskedTextBoxSerialNumber.Text)
                       Assert.Equal("Connected", w.lblConnectionStatus.Text)
                       Assert.Equal("Disconnect device", w.btnConnectToDevice.Text)

                       ' The same button disconnects when connected, and its text goes back.
                       Press(w.btnConnectToDevice)
                       Assert.Equal("Connect to device", w.btnConnectToDevice.Text)
                       w.txtPassword.Text = "111111"
                       ' Two OKs are queued, one for the wrong-password message and one for the
                       ' cancel message that follows it.
                       UI.Answer(UI.Click("OK"), UI.Click("OK"))
                       Press(w.btnConnectToDevice)
                       Assert.Equal({"Wrong password.", "Connect is canceled!"}, Texts)
                       Assert.Equal("Connect to device", w.btnConnectToDevice.Text)
                       ' A refused connect leaves the serial port closed.
                       Assert.False(w.comPort.IsOpen)
                   End Sub)
        End Using
        ' With --lockout the device reports too many wrong entries. The message asks for a power
        ' reset and the status stays "Disconnected".
        Using dev As New SerialStandIn(Port, 11, "gen2", "--lockout")
            UI.Run(Sub()
                       Dim w = Open("MTPAD GEN2")
                       UI.Answer(UI.Click("OK"), UI.Click("OK"))
                       Press(w.btnConnectToDevice)
                       Assert.Equal({"Please reset the device power (12 V and USB)." & Environment.NewLine & "Too many wrong password entires.", "Connect is canceled!"}, Texts)
                       Assert.Equal("Disconnected", w.lblConnectionStatus.Text)
                       Assert.False(w.comPort.IsOpen)
                   End Sub)
        End Using
        Using dev As New SerialStandIn(Port, 12, "gen2")
            UI.Run(Sub()
                       Dim w = Open("MTPAD GEN2")
                       UI.Answer(UI.Click("OK"))
                       Press(w.btnConnectToDevice)
                       Assert.Equal({"Connect is canceled!" & vbCrLf & "Incorrect product code: 12"}, Texts)
                       Assert.Equal("Connect to device", w.btnConnectToDevice.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SendConfigurationWritesBlocksAndEncryption()
        ' Saved under EncryptDir with the name "Gen2SerialTests", which is the item chosen later
        ' in ComboEncryptions.
        Dim encryption = String.Format("{0}\{1}.{2}", EncryptDir, "Gen2SerialTests", EncryptExtension)
        Using dev As New SerialStandIn(Port, 11, "gen2")
            Try
                UI.Run(Sub()
                           ' Written as the window's new-encryption flow writes it (its panel is never shown).
                           Dim data = String.Format("DefaultMaster:{1}{0}", vbNewLine, False) &
                                      String.Format("CustomMaster:{1}{0}", vbNewLine, "00112233445566778899AABBCCDDEEFF") &
                                      String.Format("AID:{1}{0}", vbNewLine, "A1B2C3") &
                                      String.Format("AKey:{1}{0}", vbNewLine, "0F1E2D3C4B5A69788796A5B4C3D2E1F0") &
                                      String.Format("FID:{1}{0}", vbNewLine, "5") & CheckText
                           File.WriteAllBytes(encryption, EncryptString.EncryptStringToBytes_Aes(data, FileKey, HDDGUID))
                           Dim w = Open("MTPAD GEN2")
                           ' Three settings are changed from their defaults so that their bytes
                           ' can be found in the saved blocks.
                           w.TrackBarRed.Value = 20
                           w.ComboBoxOSDPAddress.SelectedIndex = 9
                           w.TxtWS4tName.Text = "Gate 3"
                           UI.Answer(UI.Click("OK"))
                           Press(w.btnSendConfig)
                           Assert.Equal({"Send configuration to device done."}, Texts)
                           ' Blocks 0 to 4 and 6 are written in that order, with no block 5, and a
                           ' save follows; every status is 00.
                           Assert.Equal({"connect status=00", "write-block block=0 status=00", "write-block block=1 status=00",
                                         "write-block block=2 status=00", "write-block block=3 status=00",
                                         "write-block block=4 status=00", "write-block block=6 status=00", "save status=00"}, Frames(dev))
                           ' The device's stored configuration. Block 0 is its first 32 bytes, so
                           ' offset 128 starts block 4 and offset 192 starts block 6.
                           Dim config = dev.Kept("config.bin")
                           Assert.Equal(New Byte() {0, 1, 1, 100, 185, 250, 1}, config.Take(7))
                           ' OSDP address index 9 is stored as the byte 9.
                           Assert.Equal(9, config(33))
                           ' The vendor ID bytes E4 1E 0A, which match the "E4-1E-0A" text used
                           ' again in the load test.
                           Assert.Equal(New Byte() {&HE4, &H1E, &HA}, config.Skip(34).Take(3))
                           ' The name is ASCII, padded with zero bytes to 16.
                           Assert.Equal("Gate 3", Text.Encoding.ASCII.GetString(config, 128, 16).TrimEnd(ChrW(0)))
                           Assert.Equal(129, config(144))
                           ' Byte 21 is 0 with encryption off; with encryption on it is 1, as
                           ' checked further down.
                           Assert.Equal(0, config(21))
                           ' The 32 key bytes stay zero while encryption is off.
                           Assert.All(config.Skip(192).Take(32), Sub(b) Assert.Equal(0, b))

                           ' Encryption on: none chosen is refused; the chosen file's AID, file ID and keys go out.
                           UI.Messages.Clear()
                           w.CheckMifareEncryptionEnable.Checked = True
                           UI.Answer(UI.Click("OK"))
                           Press(w.btnSendConfig)
                           ' Enabling encryption without choosing a file is refused before
                           ' anything is sent: the log still holds the 8 earlier frames.
                           Assert.Equal({"Select encryption."}, Texts)
                           Assert.Equal(8, dev.Log().Length)
                           w.ComboEncryptions.SelectedItem = "Gen2SerialTests"
                           UI.Messages.Clear()
                           UI.Answer(UI.Click("OK"))
                           Press(w.btnSendConfig)
                           Assert.Equal({"Send configuration to device done."}, Texts)
                           config = dev.Kept("config.bin")
                           ' The AID A1B2C3 becomes three bytes followed by the file ID 5, and
                           ' byte 21 is now 1.
                           Assert.Equal(New Byte() {&HA1, &HB2, &HC3, 5, 0, 1, 1}, config.Skip(15).Take(7))
                           ' AKey comes first, then CustomMaster, 16 bytes each, in the block that
                           ' starts at 192.
                           Assert.Equal("0F1E2D3C4B5A69788796A5B4C3D2E1F0" & "00112233445566778899AABBCCDDEEFF", BitConverter.ToString(config, 192, 32).Replace("-", ""))
                       End Sub)
            Finally
                ' The encryption file is removed in Finally, even when an assertion fails.
                File.Delete(encryption)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LoadConfigurationBringsBackWhatWasSent()
        Using dev As New SerialStandIn(Port, 11, "gen2")
            UI.Run(Sub()
                       Dim w = Open("MTPAD GEN2")
                       ' Values sent first; each is then changed below, so the load has to bring
                       ' every one back.
                       w.ComboBoxMode.SelectedValue = CByte(2)
                       w.TrackBarGreen.Value = 12
                       w.CheckBacklight.Checked = False
                       w.ComboBoxOSDPSpeed.SelectedIndex = 4
                       w.txtVendorID.Text = "12-34-56"
                       w.ComboBoxPINLength.SelectedIndex = 2
                       w.ComboBaudRate.SelectedIndex = 2
                       w.TxtWS4tName.Text = "Lobby"
                       w.ComboBoxWiegandMode.SelectedIndex = 1
                       Gen2Tests.CardWiegand(w).SelectedValue = CByte(58)
                       UI.Answer(UI.Click("OK"))
                       Press(w.btnSendConfig)

                       ' Different values for every field, so a field the load missed would keep
                       ' the wrong value and fail its assertion.
                       w.ComboBoxMode.SelectedValue = CByte(0)
                       w.TrackBarGreen.Value = 37
                       w.CheckBacklight.Checked = True
                       w.ComboBoxOSDPSpeed.SelectedIndex = 2
                       w.txtVendorID.Text = "E4-1E-0A"
                       w.ComboBoxPINLength.SelectedIndex = 4
                       w.ComboBaudRate.SelectedIndex = 0
                       w.TxtWS4tName.Text = "MTPAD GEN2"
                       w.ComboBoxWiegandMode.SelectedIndex = 0
                       Gen2Tests.CardWiegand(w).SelectedValue = CByte(26)
                       UI.Answer(UI.Click("OK"))
                       ' Two messages in total: the send's done message, answered earlier, and
                       ' this load's message.
                       Press(w.ButtonLoadFromDevice)
                       Assert.Equal({"Send configuration to device done.", "Configuration is loaded."}, Texts)
                       Assert.Equal(CByte(2), w.ComboBoxMode.SelectedValue)
                       Assert.Equal(12, w.TrackBarGreen.Value)
                       Assert.False(w.CheckBacklight.Checked)
                       Assert.Equal(4, w.ComboBoxOSDPSpeed.SelectedIndex)
                       Assert.Equal("12-34-56", w.txtVendorID.Text)
                       Assert.Equal(2, w.ComboBoxPINLength.SelectedIndex)
                       Assert.Equal(2, w.ComboBaudRate.SelectedIndex)
                       Assert.Equal("Lobby", w.TxtWS4tName.Text)
                       ' The loaded EWS mode rebinds the card lengths; the loaded length stays chosen.
                       Assert.Equal(1, w.ComboBoxWiegandMode.SelectedIndex)
                       Assert.Equal(CByte(58), Gen2Tests.CardWiegand(w).SelectedValue)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePasswordChecksInputAndDevice()
        Using dev As New SerialStandIn(Port, 11, "gen2")
            UI.Run(Sub()
                       Dim w = Open("MTPAD GEN2")
                       UI.Answer(UI.Click("OK"))
                       ' Pressed with all fields empty. The window's first message names both
                       ' missing passwords.
                       Press(w.ButtonChangePassword)
                       w.TextBoxOldPassword.Text = "000000"
                       w.TextBoxNewPassword.Text = "135790"
                       w.TextBoxConfirmNewPassword.Text = "135791"
                       UI.Answer(UI.Click("OK"))
                       ' Confirmation differs from the new password, giving a second message. Both
                       ' checks happen before the device is reached, so its log stays empty.
                       Press(w.ButtonChangePassword)
                       Assert.Equal({"Please write old password" & Environment.NewLine & "Please write new password" & Environment.NewLine,
                                     "Confirm password and new password are not same." & Environment.NewLine}, Texts)
                       Assert.Empty(dev.Log())

                       UI.Messages.Clear()
                       ' A wrong old password is sent to the device, which answers with status
                       ' 246; the same password with 000000 then succeeds.
                       w.TextBoxOldPassword.Text = "999999"
                       w.TextBoxConfirmNewPassword.Text = "135790"
                       UI.Answer(UI.Click("OK"))
                       Press(w.ButtonChangePassword)
                       w.TextBoxOldPassword.Text = "000000"
                       UI.Answer(UI.Click("OK"))
                       Press(w.ButtonChangePassword)
                       Assert.Equal({"Error in response 246, 0", "Password changed."}, Texts)
                       Assert.Equal("135790", File.ReadAllText(Path.Combine(dev.StateDir, "password.txt")))
                       ' The port is closed again after the change.
                       Assert.False(w.comPort.IsOpen)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub WriteSerialNumberChangesTheDeviceAddress()
        Using dev As New SerialStandIn(Port, 11, "gen2")
            UI.Run(Sub()
                       Dim w = Open("MTPAD GEN2")
                       w.MaskedTextBoxSerialNumber.Text = "25-03-14-04660"
                       ' Three answers, in order: the write's done message, the reset countdown,
                       ' and the reconnect's done message.
                       UI.Answer(UI.Click("OK"), Countdown(), UI.Click("OK"))
                       Press(w.ButtonWriteSerialNumber)
                       Assert.Equal({"Send configuration to device done.",
                                     "Please wait! Device will be reset, please wait to finish. (9 s)",
                                     "Send configuration to device done."}, Texts)
                       Assert.Equal(New Byte() {&H12, &H34, &H6E, &H32}, dev.Kept("address.bin"))
                       ' The reconnect after the countdown reads the new address.
                       Assert.EndsWith("Address: 25-03-14-04660", w.LabelDeviceInfo.Text)
                       ' A connect, the serial write, and a second connect after the countdown.
                       Assert.Equal({"connect status=00", "write-serial serial=12346E32 status=00", "connect status=00"}, Frames(dev))
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CreateSnFileAfterWrongPassword()
        ' A random folder for this run, deleted in Finally with everything in it.
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim snFile = Path.Combine(folder, "sn.txt")
        Try
            Using dev As New SerialStandIn(Port, 11, "gen2", "--password", "246810")
                UI.Run(Sub()
                           Dim w = Open("MTPAD GEN2")
                           ' Only a file dialog is answered, because no message box is expected
                           ' with the wrong password.
                           UI.Answer(ChooseFile(snFile, "Save"))
                           Press(w.ButtonCreateSnFile)
                           ' Every connect attempt was answered with status F6; Distinct folds any
                           ' repeats into one. The address still reaches the file.
                           Assert.Equal({"connect status=F6"}, Frames(dev).Distinct)
                           Assert.Empty(UI.Messages)
                           Assert.Equal("24-05-17-00001" & Environment.NewLine, File.ReadAllText(snFile))
                       End Sub)
                ' With the right password, the same button shows a message instead of a file
                ' dialog.
                UI.Run(Sub()
                           Dim w = Open("MTPAD GEN2")
                           w.txtPassword.Text = "246810"
                           UI.Answer(UI.Click("OK"))
                           Press(w.ButtonCreateSnFile)
                           Assert.Equal({"Your password is valid!"}, Texts)
                       End Sub)
            End Using
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub SendResetKeyResetsThePassword()
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim resetFile = Path.Combine(folder, "reader.reset")
        Dim key = New Byte() {0, 0, 0, 42}.Concat(Text.Encoding.ASCII.GetBytes("AdminPassword-16")).ToArray
        File.WriteAllBytes(resetFile, key)
        Try
            ' Password 777777 is set first, so that the reset to 000000 can be seen.
            Using dev As New SerialStandIn(Port, 11, "gen2", "--password", "777777")
                File.WriteAllBytes(Path.Combine(dev.StateDir, "reset.key"), key)
                UI.Run(Sub()
                           Dim w = Open("MTPAD GEN2")
                           UI.Answer(ChooseFile(resetFile, "Open"), UI.Click("OK"))
                           Press(w.ButtonSendResetKey)
                           Assert.Equal({"Password is reseted"}, Texts)
                           Assert.Equal("000000", File.ReadAllText(Path.Combine(dev.StateDir, "password.txt")))
                           ' A single frame. Its data starts with 56, then the key's first four
                           ' bytes, 0000002A.
                           Assert.StartsWith("reset-key status=00 rx=560000002A120601", dev.Log().Single)
                       End Sub)
            End Using
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub AlvinexConfiguration()
        Using dev As New SerialStandIn(Port, 12, "gen2")
            UI.Run(Sub()
                       Dim w = Open("LPDO20")
                       ' The LPDO20 window removes the basic tab during Load, which is why Press
                       ' has to work around a hidden page.
                       Assert.DoesNotContain(w.TabpageBasic, w.TabDeviceConfiguration.TabPages.Cast(Of TabPage))
                       w.rbDesicoDataFormatBCD.Checked = True
                       w.cboDesicoDataOffset.SelectedIndex = 3
                       w.cboDesicoDataLength.SelectedIndex = 5
                       w.rbDesicoLSB.Checked = True
                       UI.Answer(UI.Click("OK"))
                       Press(w.btnDesicoConfigure)
                       Assert.Equal({"Send configuration to device done."}, Texts)
                       ' Only block 0 is written, then saved.
                       Assert.Equal({"connect status=00", "write-block block=0 status=00", "save status=00"}, Frames(dev))
                       Dim block = dev.Kept("config.bin").Take(32).ToArray
                       ' The four chosen settings land in bytes 15 to 18, and no other byte of
                       ' block 0 is non-zero.
                       Assert.Equal(New Byte() {1, 3, 6, 1}, block.Skip(15).Take(4))
                       Assert.Equal(4, block.Count(Function(b) b <> 0))
                       Assert.EndsWith("Address: 24-05-17-00001", w.lblDesicoDeviceInfo.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareUpdateSendsTheImage()
        ' Placed in Products/11 under the test's base folder, named with version 9.87, which is
        ' the item later picked in comboFirmware.
        Dim firmware = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Products", "11", "p11_v9.87.xhc")
        ' 300 bytes counting 0 to 255 and then 0 to 43.
        Dim image = Enumerable.Range(0, 300).Select(Function(i) CByte(i And &HFF)).ToArray
        File.WriteAllBytes(firmware, image)
        Try
            Using dev As New SerialStandIn(Port, 11, "gen2")
                UI.Run(Sub()
                           Dim w = Open("MTPAD GEN2")
                           UI.Answer(UI.Click("OK"))
                           Press(w.btnUpdate)
                           ' Without a chosen firmware, the update is refused before any frame.
                           Assert.Equal({"Please select firmware"}, Texts)
                           Assert.Empty(dev.Log())

                           UI.Messages.Clear()
                           w.comboFirmware.SelectedItem = "9.87"
                           UI.Answer(Countdown(), UI.Click("OK"))
                           Press(w.btnUpdate)
                           Assert.Equal({"Please wait! Device will be reset, please wait to finish. (20 s)", "Update finished."}, Texts)
                           ' Padded with FF to whole 32-byte blocks.
                           Assert.Equal(image.Concat(Enumerable.Repeat(CByte(&HFF), 20)), dev.Kept("firmware.bin"))
                           Dim sent = Frames(dev)
                           ' The device goes to its bootloader and is asked for info before blocks
                           ' are written, so blocks 0 to 9 are frames 2 to 11.
                           Assert.Equal("go-to-bootloader", sent(0))
                           Assert.Equal("get-info", sent(1))
                           Assert.Equal("flash-write block=7 address=FFFFFFFF bytes=32", sent(9))
                           Assert.Equal("flash-write block=8 address=00008000 bytes=32", sent(10))
                           Assert.Equal("flash-write block=9 address=00008010 bytes=32", sent(11))
                           ' It reconnects at the end, and the button's text goes back.
                           Assert.Equal("connect status=00", sent.Last)
                           Assert.Equal("Update firmware", w.btnUpdate.Text)
                       End Sub)
            End Using
        Finally
            ' The firmware file is removed in Finally, so later runs do not list it.
            File.Delete(firmware)
        End Try
    End Sub

End Class
