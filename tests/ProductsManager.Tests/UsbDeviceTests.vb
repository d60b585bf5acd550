Imports System.Runtime.InteropServices
Imports ProductsManager

''' <summary>
''' The USB-device jobs: the desktop reader in frmMTPAD_GEN2 (reader state, configuration card) and
''' frmUSB (firmware), and the offline lock in frmOffline, run against the stand-ins
''' DesktopReaderNoBio, USBDevice and OfflineBootloader, which read the environment variables set here.
''' </summary>
Public Class UsbDeviceTests

    ''' <summary>
    ''' Checks the desktop reader and offline lock windows against devices whose state is read from
    ''' DESKTOPREADER_ and OFFLINELOCK_ environment variables. WithDevice sets them, runs the body
    ''' through UI.Run and clears every one of them afterwards, while the bodies change single
    ''' variables with a window open to plug a reader in, swap it or remove it. Card writes land in
    ''' a temporary card file that is compared with lines built from the window's own settings array
    ''' and an AES-CMAC key, and the upload tool's console output is captured by redirecting file
    ''' descriptor 1. ProgramFolder holds frmMain's assembly, and the firmware files go under it.
    ''' </summary>
    Private Shared ReadOnly ProgramFolder As String = IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
    ''' <summary>
    ''' Card() sets this UID by default, and the expected key mixes in the same value, so the two
    ''' must agree.
    ''' </summary>
    Private Const Uid As String = "04A1B2C3D4E5F6"

    ''' <summary>Selects the product in the products window and opens its window, as the program does.</summary>
    Private Shared Function Open(Of T As Form)(product As String) As T
        Dim main = Global.ProductsManager.My.MyProject.Forms.frmMain
        main.Show()
        ' The product is looked up by each row's Name column; a missing name gives FindIndex -1,
        ' which clears the selection.
        main.comboProducts.SelectedIndex = main.comboProducts.Items.Cast(Of DataRowView).ToList.FindIndex(Function(r) r("Name").ToString = product)
        main.btnOpen.PerformClick()
        Return UI.Opened(Of T)()
    End Function

    ''' <summary>Sets the stand-ins' variables ("NAME=value ..."), runs the action on the UI thread, then clears them all and removes the files.</summary>
    Private Shared Sub WithDevice(vars As String, action As Action, ParamArray files() As String)
        Try
            ' Each space-separated part must contain '=', and a value cannot contain a space,
            ' because a space would split it.
            For Each v In vars.Split(" "c)
                Environment.SetEnvironmentVariable(v.Split("="c)(0), v.Split("="c)(1))
            Next
            UI.Run(action)
        Finally
            ' All eight variables are cleared, not just those passed in vars, because the bodies
            ' also set others; setting a variable to Nothing removes it from the process.
            For Each name In {"TYPE", "VERSION", "CARD", "CARDFILE"}
                Environment.SetEnvironmentVariable("DESKTOPREADER_" & name, Nothing)
            Next
            For Each name In {"MODE", "PRODUCT", "FIRMWARE", "BOOTLOADER"}
                Environment.SetEnvironmentVariable("OFFLINELOCK_" & name, Nothing)
            Next
            ' Files are removed after UI.Run returns, when the windows that used them are closed.
            For Each f In files
                IO.File.Delete(f)
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Card() sets the default UID; a prefix such as "classic:" before the UID yields a MIFARE
    ''' Classic card, as the wrong-type check below shows.
    ''' </summary>
    Private Shared Sub Card(Optional id As String = Uid)
        Environment.SetEnvironmentVariable("DESKTOPREADER_CARD", id)
    End Sub

    ''' <summary>Answers frmChangePasswordGen2Card with the current password and, if given, a new one.</summary>
    Private Shared Function Password(current As String, Optional newPassword As String = Nothing) As Action(Of Form)
        ' The width check comes first, so a layout that shrinks these controls adds a message and
        ' fails the exact Messages comparisons.
        Return Sub(f)
                   Dim dlg = CType(f, frmChangePasswordGen2Card)
                   ' The operator has to see and reach the fields and Continue to fill them.
                   Dim narrow = New Control() {dlg.txtPassword, dlg.txtNewPassword, dlg.txtConfirmPassword, dlg.btnContinue}.Where(Function(c) c.Width < 20).Select(Function(c) c.Name)
                   If narrow.Any Then UI.Messages.Add("Too narrow to use: " & String.Join(", ", narrow))
                   dlg.txtPassword.Text = current
                   ' The change-password box is ticked only when a new password is given;
                   ' otherwise the new and confirm boxes get Nothing, which a TextBox shows as
                   ' empty.
                   dlg.chkChangePassword.Checked = newPassword IsNot Nothing
                   dlg.txtNewPassword.Text = newPassword
                   dlg.txtConfirmPassword.Text = newPassword
                   dlg.btnContinue.PerformClick()
               End Sub
    End Function

    Private Shared Function Hex(ascii As String) As String
        ' Each ASCII byte becomes two upper-case hex digits with BitConverter's dashes removed, so
        ' "123456" gives "313233343536".
        Return BitConverter.ToString(Text.Encoding.ASCII.GetBytes(ascii)).Replace("-", "")
    End Function

    <DllImport("libc")> Private Shared Function dup(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function dup2(fd As Integer, fd2 As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function close(fd As Integer) As Integer
    End Function

    ''' <summary>Runs the action with this process's standard output (which a started tool inherits) sent to a file; returns what was written.</summary>
    Private Shared Function StandardOutputOf(action As Action) As String
        Dim path = IO.Path.GetTempFileName()
        Try
            Using capture As New IO.FileStream(path, IO.FileMode.Create)
                ' Flushing first keeps text this process has already buffered out of the capture
                ' file.
                Console.Out.Flush()
                ' dup keeps a copy of descriptor 1 so it can be put back; dup2 then points
                ' descriptor 1 at the capture file, which any process started during the action
                ' inherits.
                Dim saved = dup(1)
                dup2(capture.SafeFileHandle.DangerousGetHandle().ToInt32(), 1)
                Try
                    action()
                Finally
                    ' Restoring in Finally puts standard output back even when the action throws.
                    dup2(saved, 1)
                    close(saved)
                End Try
            End Using
            Return IO.File.ReadAllText(path)
        Finally
            IO.File.Delete(path)
        End Try
    End Function

    <Fact>
    Public Sub Gen2ShowsTheAttachedDesktopReader()
        WithDevice("DESKTOPREADER_TYPE=40 DESKTOPREADER_VERSION=2.8.0.0",
                   Sub()
                       Dim gen2 = Open(Of frmMTPAD_GEN2)("MTPAD GEN2")
                       Assert.Equal("Desktop reader 40, Firmware: 2.8.0.0", gen2.lblAboutDesktopReader.Text)
                       Assert.NotNull(gen2.lblUSBReader.Image)
                       ' Plugging another reader in, or out, changes the state while the window is open.
                       Environment.SetEnvironmentVariable("DESKTOPREADER_TYPE", "30")
                       ' The window picks up the change only later, so WaitFor keeps the message
                       ' loop running until the not-supported note appears or 20 seconds pass.
                       Assert.True(UI.WaitFor(Function() gen2.lblAboutDesktopReader.Text.EndsWith("not supported!!")))
                       Assert.StartsWith("Desktop reader 30, Firmware: 2.8.0.0", gen2.lblAboutDesktopReader.Text)
                       Environment.SetEnvironmentVariable("DESKTOPREADER_TYPE", Nothing)
                       ' With the type variable removed there is no reader, so the label turns to
                       ' the not-found resource and the reader image is cleared.
                       Assert.True(UI.WaitFor(Function() gen2.lblAboutDesktopReader.Text = Global.ProductsManager.My.Resources.Resources.DesktopReaderNotFound))
                       Assert.Null(gen2.lblUSBReader.Image)
                       gen2.Close()
                       ' Below firmware 2.8 the upgrade hint follows.
                       Environment.SetEnvironmentVariable("DESKTOPREADER_TYPE", "40")
                       Environment.SetEnvironmentVariable("DESKTOPREADER_VERSION", "2.7.9.0")
                       ' The new firmware version is checked on a newly opened window; below 2.8
                       ' two lines with the upgrade hint follow the first.
                       gen2 = Open(Of frmMTPAD_GEN2)("MTPAD GEN2")
                       Assert.Equal("Desktop reader 40, Firmware: 2.7.9.0" & vbCrLf & "You need to upgrade reader firmware to version 2.08 or newer!" & vbCrLf &
                                    "Use Products Manager application for upgrade.", gen2.lblAboutDesktopReader.Text)
                       ' An empty list also shows that no window popped up unexpectedly during the
                       ' changes, since the watcher would have noted it.
                       Assert.Empty(UI.Messages)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Gen2CreatesTheConfigurationCardUnderThePasswordKey()
        ' GetTempFileName creates the card file empty, which the wrong-card step relies on.
        Dim cardFile = IO.Path.GetTempFileName()
        WithDevice("DESKTOPREADER_TYPE=40 DESKTOPREADER_VERSION=2.8.0.0 DESKTOPREADER_CARDFILE=" & cardFile,
                   Sub()
                       Dim gen2 = Open(Of frmMTPAD_GEN2)("MTPAD GEN2")
                       ' The expected key: the seed is the password's hex, then 585052, then the
                       ' UID, and AESCMAC receives the seed as both first and second argument over
                       ' 01, the UID, 585052, a fixed block and the password's hex.
                       Dim key = Function(pw As String)
                                     Dim seed = (Hex(pw) & "585052" & Uid).HexStringToByteArray
                                     Return BitConverter.ToString(AESCMAC(seed, seed, ("01" & Uid & "585052" & "4E5E5020E16A751A" & Hex(pw)).HexStringToByteArray)).Replace("-", "")
                                 End Function
                       ' The expected card line holds the window's settings array with the
                       ' password's six ASCII bytes at offsets 9 to 14, after 585052, 00 and the
                       ' key of 123456; for "654321" those bytes are 36 35 34 33 32 31.
                       Dim expected = Function(pw As String)
                                          Dim data = gen2.makeSettingsArray(False)
                                          Buffer.BlockCopy(Text.Encoding.ASCII.GetBytes(pw), 0, data, 9, 6)
                                          Return "585052 00 " & key("123456") & " " & BitConverter.ToString(data).Replace("-", "")
                                      End Function
                       ' Clearing Messages before each press leaves only that press's messages for
                       ' the check after it.
                       Dim clickCreate = Sub()
                                             UI.Messages.Clear()
                                             gen2.TabDeviceConfiguration.SelectedTab = gen2.TabpageBasic
                                             gen2.btnCreateConfigCard.PerformClick()
                                         End Sub

                       ' No reader; then a MIFARE Classic card.
                       Environment.SetEnvironmentVariable("DESKTOPREADER_TYPE", Nothing)
                       ' The password dialog opens before the reader is looked for, so it takes
                       ' the first answer and the not-found box takes the OK.
                       UI.Answer(Password("123456"), UI.Click("OK"))
                       clickCreate()
                       Assert.Equal({"Products Manager: Desktop reader not found"}, UI.Messages)
                       Environment.SetEnvironmentVariable("DESKTOPREADER_TYPE", "40")
                       Card("classic:" & Uid)
                       UI.Answer(Password("123456"), UI.Click("OK"))
                       clickCreate()
                       Assert.Equal({"Products Manager: Card type wrong: MifareClassic"}, UI.Messages)
                       ' The wrong card type writes nothing, so the file is still empty.
                       Assert.Equal("", IO.File.ReadAllText(cardFile))

                       ' A DESFire card: written under the key of the current password, with the new password in the data.
                       Card()
                       ' The key is built from 123456, while 654321 goes into the card data.
                       UI.Answer(Password("123456", "654321"), UI.Click("OK"))
                       clickCreate()
                       Assert.Equal({"Products Manager: Card created"}, UI.Messages)
                       Assert.Equal({expected("654321")}, IO.File.ReadAllLines(cardFile))
                       ' The same password writes the card again; another one is refused and leaves it.
                       UI.Answer(Password("123456"), UI.Click("OK"))
                       clickCreate()
                       Assert.Equal({"Products Manager: Card created"}, UI.Messages)
                       Assert.Equal({expected("123456")}, IO.File.ReadAllLines(cardFile))
                       ' 111111 gives a different key from the one the card was written under, so
                       ' the write is refused and the file keeps the 123456 line.
                       UI.Answer(Password("111111"), UI.Click("OK"))
                       clickCreate()
                       Assert.Equal({"Products Manager: Card is already written with other reader password." & vbNewLine & "Erase the card if you want to use it with new reader password."}, UI.Messages)
                       Assert.Equal({expected("123456")}, IO.File.ReadAllLines(cardFile))
                   End Sub, cardFile)
    End Sub

    <Fact>
    Public Sub Gen2ErasesTheConfigurationCardAfterYes()
        Dim cardFile = IO.Path.GetTempFileName()
        ' Content in the card file's layout; the test only checks that it survives No and is gone
        ' after Yes.
        Dim written = "585052 00 00112233445566778899AABBCCDDEEFF 0102"
        IO.File.WriteAllText(cardFile, written & vbLf)
        WithDevice("DESKTOPREADER_TYPE=40 DESKTOPREADER_VERSION=2.8.0.0 DESKTOPREADER_CARD=" & Uid & " DESKTOPREADER_CARDFILE=" & cardFile,
                   Sub()
                       Dim gen2 = Open(Of frmMTPAD_GEN2)("MTPAD GEN2")
                       gen2.TabDeviceConfiguration.SelectedTab = gen2.TabpageBasic
                       ' Both presses show the same format warning, which is why it appears twice
                       ' in Messages.
                       UI.Answer(UI.Click("No"))
                       gen2.btnEraseConfigCard.PerformClick()
                       Assert.Equal({written}, IO.File.ReadAllLines(cardFile))
                       UI.Answer(UI.Click("Yes"), UI.Click("OK"))
                       gen2.btnEraseConfigCard.PerformClick()
                       ' Trim lets an empty line remain after erasing.
                       Assert.Equal("", IO.File.ReadAllText(cardFile).Trim)
                       Assert.Equal({"Erase card: Format card warning", "Erase card: Format card warning", "Erase card: Card erased"}, UI.Messages)
                   End Sub, cardFile)
    End Sub

    <Fact>
    Public Sub DesktopReaderWindowUpdatesFirmware()
        ' The window lists the file by the version in its name, 1.0, and WithDevice deletes the
        ' file afterwards.
        Dim firmware = IO.Path.Combine(ProgramFolder, "Products", "40", "p40_v1.0.xhc")
        IO.File.WriteAllBytes(firmware, Enumerable.Repeat(CByte(&HAB), 128).ToArray)
        WithDevice("DESKTOPREADER_TYPE=40 DESKTOPREADER_VERSION=2.9.0.0",
                   Sub()
                       Dim usb = Open(Of frmUSB)("Desktop reader 40")
                       Assert.Equal("Reader attached, firmware 2.9.0.0", usb.lblMessage.Text)
                       Assert.True(usb.btnUpdate.Enabled)
                       ' With no firmware chosen, Update shows only a prompt, so one OK is queued.
                       UI.Answer(UI.Click("OK"))
                       usb.btnUpdate.PerformClick()
                       Assert.EndsWith(": Please select firmware", UI.Messages.Single)
                       usb.comboFirmware.SelectedItem = "1.0"
                       ' The first OK accepts the do-not-disconnect question and the second closes
                       ' the done message; Messages(0) still holds the earlier prompt.
                       UI.Answer(UI.Click("OK"), UI.Click("OK"))
                       usb.btnUpdate.PerformClick()
                       Assert.Equal("Products Manager: Do not disconnect the reader while the firmware is upgraded. Continue?", UI.Messages(1))
                       Assert.EndsWith(": Firmware upgrade done", UI.Messages(2))
                       ' Another reader type is not this product's reader.
                       Environment.SetEnvironmentVariable("DESKTOPREADER_TYPE", "41")
                       Assert.True(UI.WaitFor(Function() Not usb.btnUpdate.Enabled))
                       Assert.Equal("Reader not found", usb.lblMessage.Text)
                   End Sub, firmware)
    End Sub

    <Fact>
    Public Sub OfflineLockWindowStartsTheUploadTool()
        ' Two Intel HEX records, a 16-byte data record and an end-of-file record, match the counts
        ' that the tool's output is checked for.
        Dim firmware = IO.Path.Combine(ProgramFolder, "Products", "50", "p50_v1.0.ehx")
        IO.File.WriteAllLines(firmware, {":10000000000102030405060708090A0B0C0D0E0F78", ":00000001FF"})
        WithDevice("OFFLINELOCK_MODE=normal OFFLINELOCK_PRODUCT=50 OFFLINELOCK_FIRMWARE=1.5 OFFLINELOCK_BOOTLOADER=2.1",
                   Sub()
                       Dim offline = Open(Of frmOffline)("Offline lock")
                       Assert.Equal("Reader connected, Firmware: 1.5, Bootloader: 2.1", offline.lblMessage.Text)
                       UI.Answer(UI.Click("OK"))
                       offline.btnUpdate.PerformClick()
                       Assert.EndsWith(": Select firmware version!", UI.Messages.Single)
                       ' The lock restarts as its bootloader and the tool uploads the chosen file; the window waits for it.
                       offline.comboFirmware.SelectedItem = "1.0"
                       ' The click starts the upload tool, which inherits this process's standard
                       ' output, so its report ends up in the captured text.
                       Dim output = StandardOutputOf(Sub() offline.btnUpdate.PerformClick())
                       ' The mode variable has changed from normal to bootloader within this
                       ' process during the click.
                       Assert.Equal("bootloader", Environment.GetEnvironmentVariable("OFFLINELOCK_MODE"))
                       Assert.Contains("File: p50_v1.0.ehx" & vbLf, output)
                       Assert.Contains("Data records: 1, data bytes: 16", output)
                       Assert.True(UI.WaitFor(Function() offline.lblMessage.Text = "Device connected, make sure it is right model"))
                       Assert.True(offline.btnUpdate.Enabled)
                       ' With the mode removed there is no device, so the label turns to Reader
                       ' not found and Update is disabled.
                       Environment.SetEnvironmentVariable("OFFLINELOCK_MODE", Nothing)
                       Assert.True(UI.WaitFor(Function() offline.lblMessage.Text = "Reader not found"))
                       Assert.False(offline.btnUpdate.Enabled)
                       ' Only the select-firmware prompt was answered; the upload raised no
                       ' message box of its own.
                       Assert.Single(UI.Messages)
                   End Sub, firmware)
    End Sub

End Class
