' Builds the reader's 384-byte configuration block from the form's controls, restores default
' control values for each reader mode, and sends the serial commands that write a serial number or
' change the device password. makeSettingsArray reads the same controls that SetDefaults and
' SetDefaultsAll fill, so the setters and the byte layout must agree on which control feeds which
' offset. The serial commands share comPort with ComPortOpen, ComPortIoExcetionReopen and
' ClosePortDependFromConnectButton. Each frame starts with &H56 and DeviceAddress and ends with a
' two-byte fnCRC, and each reply is read as 11 bytes whose last two bytes hold the CRC.
' Desktop-reader USB events go to EnableControl, which updates the about label and picture.
Imports System.IO

Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Threading
Imports System.IO.Compression
Imports System.Math
Imports System.Drawing.Image
Imports DesktopReaderNoBio


Partial Public Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm


    ''' <summary>
    ''' Returns the configuration block, grouped by offset: general options at 0-8, DESFire and
    ''' Mifare RF settings at 15-24, OSDP at 32-41, Wiegand at 64-71, serial output at
    ''' &amp;H60-&amp;H63, the name at 128-143, security at &amp;H90, and two 16-byte key slots at
    ''' 192 and 208. Most bytes are combo SelectedIndex values, so the order of items in each combo
    ''' is part of the format.
    ''' </summary>
    Public Function makeSettingsArray(ByVal withSecureElements As Boolean) As Byte()

        Dim settingsarray As Byte()
        ' The upper bound is &H17F, so the array holds 384 bytes. Any offset not assigned below
        ' keeps its initial zero, for example 9-14, 25-31 and 224-383.
        ReDim settingsarray(&H180 - 1)

        'Reader Mode
        settingsarray(0) = CByte(ComboBoxMode.SelectedValue)

        '13.56MHz selectedindex, where index is from array of string values from options array
        settingsarray(1) = ComboBoxMifare.SelectedIndex

        '125KHz selectedindex, where index is from array of string values from options array
        settingsarray(2) = ComboBox125KHz.SelectedIndex

        'led red
        settingsarray(3) = TrackBarRed.Value * 5

        'led green
        settingsarray(4) = TrackBarGreen.Value * 5

        'buzzer 
        settingsarray(5) = SliderBuzzer.Value * 25

        'Backlight
        settingsarray(6) = If(CheckBacklight.Checked, 1, 0)

        'EM400
        settingsarray(7) = ComboBoxEM400.SelectedIndex

        settingsarray(8) = ComboBoxEM400.SelectedIndex

        ' When secure elements are left out, only the two key slots are filled, and bytes 15-21
        ' stay zero.
        If withSecureElements Then

            Dim oDesfire As DesfireEncryption
            ' The parameter file path is EncryptDir, a backslash, the selected encryption name, a
            ' dot and EncryptExtension.
            oDesfire = New DesfireEncryption(String.Format("{0}\{1}.{2}", EncryptDir, ComboEncryptions.Text, EncryptExtension))
            'desfire
            If oDesfire.isCorrupted Then
                ' A corrupted file still produces a block: the user is warned, and the DESFire
                ' bytes get fixed values instead of file data.
                MessageBox.Show(String.Format("Encryption parameters are corrupted!{0}Encryption parameters will be ignored!", vbCrLf), OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                System.Buffer.BlockCopy(New Integer() {&H0, &H0, &H1}, 0, settingsarray, 15, 3)
                settingsarray(18) = &H0 'fileID

                settingsarray(19) = 0 'key_type_0->des 1 ->aes, wrote zero
                settingsarray(20) = &H0
                settingsarray(21) = &H0
                System.Buffer.BlockCopy(AllZero, 0, settingsarray, 192, 16)
                System.Buffer.BlockCopy(AllZero, 0, settingsarray, 208, 16)
            Else
                ' The application ID takes bytes 15-17 and the file ID byte 18. Byte 20 is 0 for
                ' the default master key and 1 otherwise, and byte 21 follows the
                ' encryption-enable checkbox.
                System.Buffer.BlockCopy(oDesfire.ApplicationID, 0, settingsarray, 15, 3) 'applicationID=3
                settingsarray(18) = oDesfire.FileID  'fileID
                settingsarray(19) = 0 'key_type_0->des 1 ->aes, wrote zero
                settingsarray(20) = If(oDesfire.defaultMasterKey, &H0, &H1)
                settingsarray(21) = If(CheckMifareEncryptionEnable.Checked, &H1, &H0)
                System.Buffer.BlockCopy(oDesfire.ApplicationKey, 0, settingsarray, 192, 16)
                ' The master key slot at 208-223 receives the custom key only when the file does
                ' not use the default master key.
                If oDesfire.defaultMasterKey Then
                    System.Buffer.BlockCopy(AllZero, 0, settingsarray, 208, 16)
                Else
                    System.Buffer.BlockCopy(oDesfire.CustomMasterKey, 0, settingsarray, 208, 16)
                End If
            End If
        Else
            System.Buffer.BlockCopy(AllZero, 0, settingsarray, 192, 16)
            System.Buffer.BlockCopy(AllZero, 0, settingsarray, 208, 16)
        End If

        'mif adv power
        Dim mifPower = (ComboMifarePower.SelectedIndex << 6) + ComboMifareResidualCarrier.SelectedIndex
        ' The power index goes in the top two bits and the residual carrier in the low six bits.
        ' For example, power 2 and residual 3 give (2<<6)+3 = 131. The residual index must stay
        ' below 64 or it spills into the power bits.
        settingsarray(22) = mifPower

        '991 default rfid_packed;
        Dim rfidPacked = ComboMifareGain.SelectedIndex + (ComboMifareFreq.SelectedIndex << 2)
        ' Gain fills the low two bits and frequency starts at bit 2. For example, gain 1 and
        ' frequency 2 give 1+8 = 9.
        settingsarray(23) = rfidPacked

        ' Two nibbles: threshold 3 and phase threshold 5 give 48+5 = 53. The phase index must stay
        ' below 16.
        Dim mifTresholds = (ComboMifareTreshold.SelectedIndex << 4) + ComboMifarePhaseTreshold.SelectedIndex
        settingsarray(24) = mifTresholds

        'OSDP
        settingsarray(32) = ComboBoxOSDPSpeed.SelectedIndex
        settingsarray(33) = ComboBoxOSDPAddress.SelectedIndex
        ' * matches any run of characters, so the pattern only asks for two hyphens. Each part must
        ' also parse as hex, and only the first three bytes are copied.
        If txtVendorID.Text Like "**-**-**" AndAlso IsHexByteParts(Split(txtVendorID.Text, "-")) Then
        Else
            ' The text box is reset before parsing, so the conversion on the next lines always
            ' sees a valid value. The message names the field by its label text.
            txtVendorID.Text = "E4-1E-0A"
            MessageBox.Show(String.Format("{0} value is incorrect! Default value will be used (E4-1E-0A)", lblVendorID.Text))
        End If
        ' Each hyphen-separated part is parsed as base-16 into one byte, so "1E" becomes 30. The
        ' resulting bytes land at offsets 34-36.
        Dim VendorID() As Byte = Array.ConvertAll(Split(txtVendorID.Text, "-"), Function(x) Convert.ToByte(x, 16))
        Buffer.BlockCopy(VendorID, 0, settingsarray, 34, 3)
        settingsarray(37) = comboOSDPCodeFormat.SelectedIndex
        settingsarray(38) = ComboOSDPCardDataReport.SelectedIndex
        settingsarray(39) = ComboOSDPReadDirection.SelectedIndex
        settingsarray(40) = &H0 '400ms
        ' When the box is unchecked nothing is written, and byte 41 stays 0 from the array's
        ' initialisation.
        If checkSCBK_D_AlwaysValid.Checked Then
            settingsarray(41) = 1
        End If

        ' The card format byte comes from the combo's bound value, but byte 65 parses the PIN
        ' combo's displayed text as a number, so those items must be numeric text from 0 to 255.
        settingsarray(64) = CByte(ComboBoxCardWiegand.SelectedValue)
        settingsarray(65) = CByte(ComboBoxPINWiegand.Text)
        settingsarray(66) = ComboBoxWiegandMode.SelectedIndex
        settingsarray(67) = ComboBoxPINLength.SelectedIndex
        settingsarray(68) = If(CheckBoxBuzzer.Checked, 1, 0)
        settingsarray(69) = ComboBuzzerInput.SelectedIndex
        settingsarray(70) = ComboLEDInput.SelectedIndex
        settingsarray(71) = If(CheckMifare7to4.Checked, 1, 0)

        ' Offsets &H60-&H63 (96-99) hold the serial output settings as plain list indexes.
        settingsarray(&H60) = ComboBaudRate.SelectedIndex 'baudrate
        settingsarray(&H61) = ComboHeaderByte.SelectedIndex 'header
        settingsarray(&H62) = ComboDataFormat.SelectedIndex 'data format
        settingsarray(&H63) = ComboTerminator.SelectedIndex 'terminator

        Dim ws43Name16 As Byte()
        ' Text is encoded as ASCII, so characters outside ASCII become '?'.
        ws43Name16 = System.Text.Encoding.ASCII.GetBytes(TxtWS4tName.Text)
        ' Resizing to 16 bytes cuts off longer names and pads shorter ones with zeros. For
        ' example, a 6-character name fills bytes 128-133 and leaves 134-143 zero.
        ReDim Preserve ws43Name16(15)
        Buffer.BlockCopy(ws43Name16, 0, settingsarray, 128, 16)

        'Security
        settingsarray(&H90) = If(Options.Contains("Keypad"), 129, 130)

        ' Before returning, byte &H90 was set to 129 when Options contains "Keypad" and to 130
        ' otherwise.
        Return settingsarray

    End Function
    ''' <summary>
    ''' Fills the template combo with the names of *.template files found directly in the product's
    ''' Templates folder, without subfolders, and with the extension removed. A missing folder
    ''' leaves the combo empty.
    ''' </summary>
    Public Sub loadTemplates()
        ComboBoxTemplates.Items.Clear()

        ' ProductFolder is joined without a separator, so it must already end with one.
        Dim TemplatesDir As String = String.Format("{0}Templates", ProductFolder)

        If Directory.Exists(TemplatesDir) Then
            For Each template As String In Directory.GetFiles(TemplatesDir, "*.template", SearchOption.TopDirectoryOnly)
                ComboBoxTemplates.Items.Add(Replace(IO.Path.GetFileName(template), ".template", ""))
            Next
        End If

    End Sub
    ''' <summary>
    ''' Restores the controls for one reader mode. The RF, LED and buzzer values are always reset,
    ''' and then only the section for that mode: 0 for OSDP, 2 for Wiegand and serial output, 1 for
    ''' the name field. Any other mode value resets only the common part.
    ''' </summary>
    Private Sub SetDefaults(ByVal mode As Byte)
        ComboBoxMode.SelectedValue = mode
        ComboBoxMifare.SelectedIndex = If(Options.Contains("13.5MHz"), 1, 0) 'Iso14443a
        CheckMifareEncryptionEnable.Checked = False

        Select Case mode
            Case 0, 2
                ComboBox125KHz.SelectedIndex = If(Options.Contains("125KHz"), 1, 0) 'EM4102

            Case 1
                ' In mode 1, 125KHz is enabled only if the 13.56MHz combo ended up at index 0,
                ' meaning Options lacks "13.5MHz".
                ComboBox125KHz.SelectedIndex = If(Options.Contains("125KHz") AndAlso ComboBoxMifare.SelectedIndex = 0, 1, 0)

        End Select
        ComboBoxEM400.SelectedIndex = 7
        TrackBarGreen.Value = 37
        TrackBarRed.Value = 45
        ' makeSettingsArray multiplies this by 25, giving buzzer byte 250. The LED defaults 45 and
        ' 37 likewise become 225 and 185 through the ×5 scaling.
        SliderBuzzer.Value = 10 '250
        CheckBacklight.Checked = True
        Select Case mode
            Case 0
                'defaults for OSDP
                ComboBoxOSDPSpeed.SelectedIndex = 2
                ComboBoxOSDPAddress.SelectedIndex = 0
                txtVendorID.Text = "E4-1E-0A"
                comboOSDPCodeFormat.SelectedIndex = 0
                ComboOSDPCardDataReport.SelectedIndex = 0
                ComboOSDPReadDirection.SelectedIndex = 0
                checkSCBK_D_AlwaysValid.Checked = False
            Case 2
                'default for wiegand
                ComboBoxWiegandMode.SelectedIndex = 0 '26bit
                ComboBoxCardWiegand.SelectedIndex = 4
                CheckMifare7to4.Checked = False
                ComboBoxPINWiegand.SelectedIndex = 0
                ComboBoxPINLength.SelectedIndex = 4
                ComboLEDInput.SelectedIndex = 0
                CheckBoxBuzzer.Checked = True
                ComboBuzzerInput.SelectedIndex = 0
                ComboBaudRate.SelectedIndex = 0 '9600
                ComboHeaderByte.SelectedIndex = 0 'none
                ComboDataFormat.SelectedIndex = 0 'ascii hexa
                ComboTerminator.SelectedIndex = 0 'none

            Case 1
                TxtWS4tName.Text = ReaderName

        End Select

    End Sub
    ''' <summary>
    ''' Resets every section at once, whatever the mode, and selects mode 0. In the 125KHz choice it
    ''' follows the mode 0 rule from SetDefaults.
    ''' </summary>
    Private Sub SetDefaultsAll()
        ' A Byte is assigned, the same value type SetDefaults passes for its mode.
        ComboBoxMode.SelectedValue = CByte(0)
        ComboBoxMifare.SelectedIndex = If(Options.Contains("13.5MHz"), 1, 0) 'Iso14443a
        CheckMifareEncryptionEnable.Checked = False
        ComboBox125KHz.SelectedIndex = If(Options.Contains("125KHz"), 1, 0) 'EM4102
        ComboBoxEM400.SelectedIndex = 7
        TrackBarGreen.Value = 37
        TrackBarRed.Value = 45
        SliderBuzzer.Value = 10 '250
        CheckBacklight.Checked = True
        'defaults for OSDP
        ComboBoxOSDPSpeed.SelectedIndex = 2
        ComboBoxOSDPAddress.SelectedIndex = 0
        txtVendorID.Text = "E4-1E-0A"
        comboOSDPCodeFormat.SelectedIndex = 0
        ComboOSDPCardDataReport.SelectedIndex = 0
        ComboOSDPReadDirection.SelectedIndex = 0
        checkSCBK_D_AlwaysValid.Checked = False
        'default for wiegand
        ComboBoxWiegandMode.SelectedIndex = 0 '26bit
        ComboBoxCardWiegand.SelectedIndex = 4
        CheckMifare7to4.Checked = False
        ComboBoxPINWiegand.SelectedIndex = 0
        ComboBoxPINLength.SelectedIndex = 4
        ComboLEDInput.SelectedIndex = 0
        CheckBoxBuzzer.Checked = True
        ComboBuzzerInput.SelectedIndex = 0
        ComboBaudRate.SelectedIndex = 0 '9600
        ComboHeaderByte.SelectedIndex = 0 'none
        ComboDataFormat.SelectedIndex = 0 'ascii hexa
        ComboTerminator.SelectedIndex = 0 'none
        'ws4-1
        TxtWS4tName.Text = ReaderName

    End Sub

    ''' <summary>
    ''' Shows the link state with text and a green or red background.
    ''' </summary>
    Public Sub DisplayConnectionState(ByVal connected As Boolean)
        If connected Then
            lblConnectionStatus.Text = "Connected"
            lblConnectionStatus.BackColor = Color.Green
        Else
            lblConnectionStatus.Text = "Disconnected"
            lblConnectionStatus.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Makes sure comPort is open on the port named in comboPorts and returns whether it is open.
    ''' An empty selection returns False without touching the port.
    ''' </summary>
    Private Function ComPortOpen() As Boolean
        If String.IsNullOrEmpty(comboPorts.Text) Then
            Return False
        End If
        ' SerialPort refuses a PortName change while open, so a port with a different name is
        ' flushed and closed first. Close errors are ignored.
        If comboPorts.Text <> comPort.PortName Then
            'close
            If comPort.IsOpen Then
                Try
                    DisplayConnectionState(False)
                    comPort.DiscardOutBuffer()
                    comPort.DiscardInBuffer()
                    comPort.Close()
                Catch ex As Exception
                End Try
            End If
            'open
            comPort.PortName = comboPorts.Text
        End If
        If Not comPort.IsOpen Then
            Try
                ' A failed open is swallowed; callers learn about it only through the returned
                ' IsOpen value.
                comPort.Open()
            Catch ex As Exception

            End Try
        End If

        Return comPort.IsOpen
    End Function

    ''' <summary>
    ''' Closes the port, shows a countdown dialog while the device resets, then reconnects through
    ''' the connect button handler if the dialog returns OK.
    ''' </summary>
    Private Sub ComPortIoExcetionReopen(sender As Object, e As EventArgs)
        ' USB notifications are suppressed during the reset. The flag is cleared again after the
        ' Try, so an exception cannot leave it set.
        disableUsbNotification = True
        Cursor = Cursors.AppStarting
        Try
            Me.btnConnectToDevice.Text = connectToDeviceText


            If comPort.IsOpen Then
                Try
                    DisplayConnectionState(False)
                    comPort.DiscardInBuffer()
                    comPort.DiscardOutBuffer()
                    comPort.Close()
                Catch ex As Exception
                End Try
            End If

            Dim Dialog As DialogCounter
            Dialog = New DialogCounter("Please wait!", "Device will be reset, please wait to finish.", 9)
            Dialog.ShowDialog()
            If Dialog.DialogResult = DialogResult.OK Then
                btnConnectToDevice_Click(sender, e)
                MsgBox("Send configuration to device done.")
            ElseIf Dialog.DialogResult = DialogResult.Cancel Then
                MsgBox("Send configuration to device done, not waited to reset device." + Environment.NewLine + "Please wait until hear beep from device.")
            End If
            disableUsbNotification = False
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
        End Try
        disableUsbNotification = False
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Appends a CRC over every byte except the first and sends the frame. For example, a 10-byte
    ''' frame has the CRC taken over indexes 1-9 and goes out as 12 bytes.
    ''' </summary>
    Private Sub ComPortWriteWithCrc(bytesToWrite As Byte())
        Dim loc_crc As Byte()
        loc_crc = modFunkcii.fnCRC(bytesToWrite.ToList(), 1, bytesToWrite.Length - 1)
        ' Array.Resize swaps in a new array for this ByVal parameter, so the caller's array keeps
        ' its original length.
        Array.Resize(bytesToWrite, bytesToWrite.Length + 2)
        bytesToWrite(bytesToWrite.Length - 2) = loc_crc(0)
        bytesToWrite(bytesToWrite.Length - 1) = loc_crc(1)
        ' Pending input is cleared first, so the reply read afterwards belongs to this frame.
        comPort.DiscardInBuffer()
        comPort.Write(bytesToWrite, 0, bytesToWrite.Length)
    End Sub
    ''' <summary>
    ''' Sends the serial number from the masked text box with command bytes 05 05. If the device
    ''' answers with status 0, the device is then reset and reconnected.
    ''' </summary>
    Private Sub ButtonWriteSerialNumber_Click(sender As Object, e As EventArgs) Handles ButtonWriteSerialNumber.Click
        Try
            Dim old_sn = MaskedTextBoxSerialNumber.Text
            ' Connects first when the button still offers to connect.
            If btnConnectToDevice.Text = connectToDeviceText Then
                btnConnectToDevice_Click(sender, e)
            End If
            'COMPORT_WRITE. 56 A F   5 5     1A D F B3
            'COMPORT_WRITE. 56 A F   5 6     78 1A 2B 8F 00 00 2E
            Dim bytes_to_write As List(Of Byte)
            bytes_to_write = New List(Of Byte) From {&H56}
            bytes_to_write.AddRange(DeviceAddress)
            bytes_to_write.AddRange(New Byte() {&H5, &H5})
            Dim sn_bytes() As Byte
            sn_bytes = ConvertStringToSerialNumberBytes(old_sn)
            For Each Item As Byte In sn_bytes
                bytes_to_write.Add(Item)
            Next
            ' The CRC bytes are appended to the same list, after the four packed serial-number
            ' bytes.
            bytes_to_write.AddRange(fnCRC(bytes_to_write, 1, 10))
            comPort.DiscardInBuffer()
            comPort.Write(bytes_to_write.ToArray, 0, bytes_to_write.Count)

            tmrFirmwareUpdate.Interval = 1000
            tmrFirmwareUpdate.Enabled = True
            ' Polls with DoEvents so that the timer tick and other UI messages keep running. The
            ' loop ends when more than 10 bytes have arrived or when tmrFirmwareUpdate is disabled
            ' outside this method, with its interval set to 1000.
            Do
                System.Threading.Thread.Sleep(0)
                My.Application.DoEvents()
            Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10
            tmrFirmwareUpdate.Enabled = False
            If comPort.BytesToRead > 10 Then
                Dim Buffer(10) As Byte
                comPort.Read(Buffer, 0, 11)

                ' The reply has 11 bytes. Bytes 9-10 hold the received CRC, read in the platform's
                ' byte order and compared with fnCRC over bytes 1-8. Byte 7 is the status, and any
                ' value other than 0 is reported together with byte 8.
                Dim bytes_crc As UInt16 = BitConverter.ToUInt16(Buffer, 9)
                Dim loc_crc As Byte() = fnCRC(Buffer.ToList(), 1, 8)
                If bytes_crc <> BitConverter.ToUInt16(loc_crc, 0) Then
                    MsgBox("CRC error")
                    Exit Sub
                Else
                    If Buffer(7) <> &H0 Then
                        MsgBox(String.Format("Error in response {0}, {1}", Buffer(7), Buffer(8)))
                        Exit Sub
                    End If
                End If

            Else
                If comPort.BytesToRead > 0 Then
                    MsgBox("Incoplete response from device, received " & comPort.BytesToRead.ToString & " bytes")
                    Exit Sub
                Else
                    MsgBox("No response from device")
                    Exit Sub
                End If
            End If
            MsgBox("Send configuration to device done.")
            ' After a successful write, the device resets, so the port is closed and reconnected
            ' through the countdown.
            ComPortIoExcetionReopen(sender, e)
        Catch ex As IO.IOException
            ' An I/O error on the port also goes through the reset-and-reconnect path after a
            ' one-second pause.
            Thread.Sleep(1000)
            ComPortIoExcetionReopen(sender, e)
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks the three password boxes, collecting every problem into one message, then sends
    ''' command bytes 12 06 00 followed by the old password, the new password and four zero bytes,
    ''' then a CRC.
    ''' </summary>
    Private Sub ButtonChangePassword_Click(sender As Object, e As EventArgs) Handles ButtonChangePassword.Click
        Dim errors As String
        errors = String.Empty
        '                                                 86 AF 55 56 06 00 70 61 73 73 77 6F 72 64 31 00       |   VƯUV..password1.
        '                                                 00 00 00 00 00 1C A0
        Dim bytesOldPassword(6) As Byte
        ' These 7-byte arrays are replaced by the ASCII encoding of the entered text, so the frame
        ' length follows the password lengths. For example, a 9-character password adds 9 bytes.
        Dim bytesNEWPassword(6) As Byte
        If Not String.IsNullOrWhiteSpace(TextBoxOldPassword.Text) Then
            bytesOldPassword = System.Text.Encoding.ASCII.GetBytes(TextBoxOldPassword.Text)
        Else
            errors &= "Please write old password" & Environment.NewLine
        End If
        If Not String.IsNullOrWhiteSpace(TextBoxNewPassword.Text) Then
            If TextBoxNewPassword.Text = TextBoxConfirmNewPassword.Text Then
                bytesNEWPassword = System.Text.Encoding.ASCII.GetBytes(TextBoxNewPassword.Text)
            Else
                errors &= "Confirm password and new password are not same." & Environment.NewLine
            End If
        Else
            errors &= "Please write new password" & Environment.NewLine
        End If
        If errors <> String.Empty Then
            MsgBox(errors)
            Exit Sub
        End If
        ' The port is opened on demand. ClosePortDependFromConnectButton later closes it only if
        ' the user had not connected with the connect button.
        If Not ComPortOpen() Then
            MsgBox("Com port is closed")
            Exit Sub
        End If
        Try

            Dim bytes_to_write As List(Of Byte)
            bytes_to_write = New List(Of Byte) From {&H56}
            bytes_to_write.AddRange(DeviceAddress)
            bytes_to_write.AddRange(New Byte() {&H12, &H6, &H0})
            bytes_to_write.AddRange(bytesOldPassword)
            bytes_to_write.AddRange(bytesNEWPassword)
            bytes_to_write.AddRange(New Byte() {&H0, &H0, &H0, &H0})
            bytes_to_write.AddRange(fnCRC(bytes_to_write, 1, 0))
            comPort.Write(bytes_to_write.ToArray, 0, bytes_to_write.Count)

            tmrFirmwareUpdate.Interval = 1000
            tmrFirmwareUpdate.Enabled = True
            Do
                System.Threading.Thread.Sleep(0)
                My.Application.DoEvents()
            Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10
            tmrFirmwareUpdate.Enabled = False
            If comPort.BytesToRead > 10 Then
                Dim Buffer(10) As Byte
                comPort.Read(Buffer, 0, 11)

                Dim bytes_crc As UInt16 = BitConverter.ToUInt16(Buffer, 9)
                Dim loc_crc As Byte() = fnCRC(Buffer.ToList(), 1, 8)
                If bytes_crc <> BitConverter.ToUInt16(loc_crc, 0) Then
                    MsgBox("CRC error")
                    ' Each early exit closes the port itself, because Exit Sub skips the close
                    ' call at the end of the method.
                    ClosePortDependFromConnectButton()
                    Exit Sub
                Else
                    If Buffer(7) <> &H0 Then
                        MsgBox(String.Format("Error in response {0}, {1}", Buffer(7), Buffer(8)))
                        ClosePortDependFromConnectButton()
                        Exit Sub
                    End If
                End If

            Else
                If comPort.BytesToRead > 0 Then
                    MsgBox("Incoplete response from device, received " & comPort.BytesToRead.ToString & " bytes")
                    ClosePortDependFromConnectButton()
                    Exit Sub
                Else
                    MsgBox("No response from device")
                    ClosePortDependFromConnectButton()
                    Exit Sub
                End If
            End If
            MsgBox("Password changed.")
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
        End Try
        ' Reached after success or a caught exception, so a port opened just for this command does
        ' not stay open.
        ClosePortDependFromConnectButton()
    End Sub
    ''' <summary>
    ''' Closes the port only when the connect button still shows connectToDeviceText, which leaves a
    ''' session the user opened through that button untouched.
    ''' </summary>
    Private Sub ClosePortDependFromConnectButton()
        If btnConnectToDevice.Text = connectToDeviceText Then
            Try
                DisplayConnectionState(False)
                comPort.DiscardInBuffer()
                comPort.DiscardInBuffer()
                comPort.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True only for reader types 17, 18, 20, 21, 22 and 24.
    ''' </summary>
    Public Function HaveWiegand(ByVal RedBrX As Integer) As Boolean
        Select Case RedBrX
            Case 17, 18, 20, 21, 22, 24 'mtpad, delta, delta premium index = mode, gr=false, cr=true
                Return True
            Case Else
                Return False

        End Select
    End Function


    ''' <summary>
    ''' Packs a hyphen-separated serial number into four bytes. Blank parts count as 0, and each of
    ''' the first three parts must fit in a byte.
    ''' </summary>
    Public Function ConvertStringToSerialNumberBytes(ByVal sn As String) As Byte()
        Dim sNumberParts() As String
        Dim numberArr(3) As Integer
        Dim bufferVersion() As Byte
        ' At least four parts are needed; a shorter string throws when index 3 is read.
        sNumberParts = sn.Split("-")

        For x As Integer = 0 To 3
            If Not String.IsNullOrWhiteSpace(sNumberParts(x)) Then
                numberArr(x) = sNumberParts(x)
            Else
                numberArr(x) = 0
            End If
        Next
        Dim SnBytes() As Byte = {0, 0, 0, 0}
        ' Shifts on Byte drop overflowing bits. Part one is shifted left by 1, and bit 3 of part
        ' two goes into bit 0. Part two's low three bits then fill the top of byte 2, above part
        ' three's low five bits. For "12-10-5-300": 24 Or 1 = &H19, and 64 Or 5 = &H45.
        SnBytes(3) = (CByte(numberArr(0)) << 1) Or (CByte(numberArr(1)) >> 3) And 1
        SnBytes(2) = (CByte(numberArr(1)) << 5) Or CByte(numberArr(2)) And 31

        ' Only the low two bytes of the fourth part are kept, high byte first. For 300 (&H12C)
        ' that gives SnBytes(0)=&H01 and SnBytes(1)=&H2C, so the full result is {01, 2C, 45, 19}.
        bufferVersion = BitConverter.GetBytes(numberArr(3))
        SnBytes(1) = bufferVersion(0)
        SnBytes(0) = bufferVersion(1)
        Return SnBytes
    End Function

    ''' <summary>
    ''' Keeps the second device-info label showing the same text.
    ''' </summary>
    Private Sub LabelDeviceInfo_TextChanged(sender As Object, e As EventArgs) Handles LabelDeviceInfo.TextChanged
        lblDesicoDeviceInfo.Text = LabelDeviceInfo.Text
    End Sub

    ''' <summary>
    ''' Passes the reader type from the USB event on to EnableControl.
    ''' </summary>
    Public Sub USBEventHandler(ByVal sender As Object, ByVal e As USBEventArgs)
        EnableControl(e.device)

    End Sub
    ''' <summary>
    ''' Shows the attached desktop reader's name, firmware and picture. Type 255 clears the picture,
    ''' and type 30 is shown as unsupported.
    ''' </summary>
    Public Sub EnableControl(ByVal readertype As Integer)
        Try
            Select Case readertype
                Case 255 ' device unknown/not supported
                    lblAboutDesktopReader.Text = My.Resources.DesktopReaderNotFound
                    lblUSBReader.Image = Nothing
                Case 30
                    lblAboutDesktopReader.Text = String.Format("{0}, Firmware: {1}{2}This Desktop Reader model is not supported!!", OEM.USBReaders.Find(Function(x) x.Key = readertype).Value, USBReader.AttachedDeviceVersion, vbCrLf)
                    lblUSBReader.Image = CType(My.Resources.ResourceManager.GetObject("imgDesktopReader_" & readertype.ToString), Global.System.Drawing.Image)
                Case Else
                    lblAboutDesktopReader.Text = String.Format("{0}, Firmware: {1}", OEM.USBReaders.Find(Function(x) x.Key = readertype).Value, USBReader.AttachedDeviceVersion)
                    If Version.Parse(USBReader.AttachedDeviceVersion) < Version.Parse("2.8.0.0") Then
                        lblAboutDesktopReader.Text &= String.Format("{0}You need to upgrade reader firmware to version 2.08 or newer!{1}Use {2} application for upgrade.", vbCrLf, vbCrLf, OEM.SoftwareName)
                    End If
                    ' The image is looked up by resource name, for example "imgDesktopReader_17"
                    ' for type 17.
                    lblUSBReader.Image = CType(My.Resources.ResourceManager.GetObject("imgDesktopReader_" & readertype.ToString), Global.System.Drawing.Image)
            End Select
        Catch ex As Exception
            MessageBox.Show(String.Format("{0}, {1}: {2}", System.Reflection.MethodBase.GetCurrentMethod().Name, My.Resources.ExceptionRised, ex.Message), OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub


End Class
