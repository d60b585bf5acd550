' Drives a configuration form for a device on a serial port: it connects with a password, writes
' and reads back the device settings, resets the password from a key file, saves a serial-number
' file, and labels the Wiegand bit layout for card and PIN output. Every exchange builds a frame
' starting with ASCII 'V', four address bytes, a count byte and a command code, then appends
' fnCRC's checksum and writes it to comPort. It then polls with DoEvents until tmrFirmwareUpdate
' is disabled or enough reply bytes are waiting. connectToDevice fills DeviceAddress,
' SerialNumberBytes and lastConnectionError, which the later handlers use. The connect button's
' text doubles as the connection state, and OtkaziUpdate and disableUsbNotification are shared
' flags for cancelling a connect and silencing its messages.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Threading
Imports MaterialSkin

Partial Public Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

#Region "Parameters"
    ''' <summary>
    ''' The case is chosen by the numeric SelectedValue, but the parity branch takes its length from
    ''' the displayed Text. A value outside the three lists leaves all three labels unchanged.
    ''' </summary>
    Private Sub ComboBoxCardWiegand_SelectedIndexChanged(sender As Object, e As EventArgs)
        Select Case CByte(ComboBoxCardWiegand.SelectedValue)
            Case 24, 32, 37, 40, 48, 56, 64 ' no parity bits in this modes
                Dim TotalCardDataLength As Integer = ComboBoxCardWiegand.SelectedValue
                LabelParity1.Text = ""
                LabelParity2.Text = ""
                LabelCardData.Text = $"Card data bits 1-{TotalCardDataLength.ToString()}"
            ' Parity framing puts one parity bit at each end. For 26 the labels read "Parity bit
            ' 26", "Parity bit 1" and "Card data bits 2-25".
            Case 26, 30, 34, 42, 50, 58, 66 ' Mif.4 (S50), Mif.1(S70), Mif.4x4k (S50), Custom9 with parity, Custom 17 with parity, Custom 25 with parity, Custom 33 with parity
                Dim TotalCardDataLength As Integer = CInt(ComboBoxCardWiegand.Text)
                LabelParity1.Text = ($"Parity bit {TotalCardDataLength.ToString()}")
                LabelParity2.Text = ("Parity bit 1")
                LabelCardData.Text = ($"Card data bits 2-{(TotalCardDataLength - 1).ToString()}")
            Case 0
                LabelParity1.Text = ""
                LabelParity2.Text = ""
                LabelCardData.Text = "Card data Auto"
        End Select
    End Sub
    ''' <summary>
    ''' This is wired to ComboBuzzerInput and is also called directly by the PIN Wiegand handler. It
    ''' reads only ComboBoxPINWiegand and neither argument. An index outside the three lists, such
    ''' as -1 with no selection, leaves the labels as they were.
    ''' </summary>
    Private Sub ComboBoxPINSitelength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBuzzerInput.SelectedIndexChanged
        Select Case ComboBoxPINWiegand.SelectedIndex
            Case 0, 1, 2
                LabelParity3.Text = ("")
                LabelParity4.Text = ("")
                ' The first three entries are key-bit modes whose width is index*2+4: index 0
                ' gives 4 bits, 1 gives 6 and 2 gives 8.
                LabelPINData.Text = ($"Key bits 1-{(ComboBoxPINWiegand.SelectedIndex * 2 + 4).ToString()}")
            ' These indices are modes without parity, so the whole length shown in the Text is PIN
            ' data.
            Case 3, 6, 8, 9, 11, 13, 15
                Dim CardDataLength As Integer = CInt(ComboBoxPINWiegand.Text)
                LabelParity3.Text = ("")
                LabelParity4.Text = ("")
                LabelPINData.Text = ($"PIN data bits 1-{CardDataLength.ToString()}")
            ' These indices are parity modes, laid out like the card case. A Text of 26 gives
            ' parity bits 26 and 1 around data bits 2-25.
            Case 4, 5, 7, 10, 12, 14, 16
                Dim TotalCardDataLength As Integer = CInt(ComboBoxPINWiegand.Text)
                LabelParity3.Text = ($"Parity bit {TotalCardDataLength.ToString()}")
                LabelParity4.Text = ("Parity bit 1")
                LabelPINData.Text = ($"PIN data bits 2-{(TotalCardDataLength - 1).ToString()}")
        End Select
    End Sub
    Private Sub ComboBoxPINWiegand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxPINWiegand.SelectedIndexChanged
        ' The PIN length selector is disabled only when ComboBoxWiegandMode is at index 0 and a 4,
        ' 6 or 8 key-bit mode (index below 3) is chosen. Any other combination enables it.
        ComboBoxPINLength.Enabled = (ComboBoxWiegandMode.SelectedIndex <> 0) OrElse (Not (ComboBoxPINWiegand.SelectedIndex < 3))
        ' Refreshes the PIN parity and data labels for the new selection. Nothing is passed
        ' because the called handler reads neither argument.
        ComboBoxPINSitelength_SelectedIndexChanged(Nothing, Nothing)
    End Sub
#End Region

#Region "Events"
    Private Sub TxtProductName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtWS4tName.KeyPress
        ' Setting Handled to True suppresses the key, so characters for which isNameText returns
        ' True never reach the text box.
        e.Handled = KeyPressFilters.isNameText(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Saves the serial number only while the device is rejecting the password (status 245 or 246).
    ''' Otherwise it reports what the last connect attempt found.
    ''' </summary>
    Private Sub ButtonCreateSnFile_Click(sender As Object, e As EventArgs) Handles ButtonCreateSnFile.Click
        Dim filedialogKey As New SaveFileDialog With {
            .Filter = "TXT Files (*.txt*)|*.txt",
            .CheckFileExists = False,
            .InitialDirectory = Directory.GetCurrentDirectory()
        }

        ' When disconnected and no rejection is recorded yet, a silent connect is tried just to
        ' learn lastConnectionError. btnConnectToDevice_Click clears disableUsbNotification again
        ' when it ends.
        If btnConnectToDevice.Text = connectToDeviceText AndAlso lastConnectionError <> 245 AndAlso lastConnectionError <> 246 Then
            disableUsbNotification = True
            btnConnectToDevice_Click(sender, e) 'repairConnectionAdmin()
            disableUsbNotification = False
        End If

        ' Status 245 means too many wrong passwords and 246 means wrong password. Both come from
        ' connectToDevice, which fills SerialNumberBytes from the rejecting device's reply before
        ' recording the status.
        If btnConnectToDevice.Text = connectToDeviceText AndAlso (lastConnectionError = 245 OrElse lastConnectionError = 246) Then
            If filedialogKey.ShowDialog = DialogResult.OK Then
                Dim filepath = filedialogKey.FileName
                ' Truncating or creating the file first means the appending writer below leaves
                ' exactly one line, the serial number.
                File.WriteAllText(filepath, String.Empty)

                Dim srGEN2Key As New StreamWriter(filepath, True)
                srGEN2Key.WriteLine(SerialNumber)
                srGEN2Key.Close()
            End If
        ElseIf lastConnectionError = 0 Then 'Password is correct
            MsgBox("Your password is valid!")
        Else
            MsgBox("Is not detected wrong password event!")
        End If

    End Sub

    ''' <summary>
    ''' Sends a password-reset frame built from a .reset file. The first 4 file bytes become the
    ''' frame's address and the next 16 the admin password.
    ''' </summary>
    Private Sub ButtonSendResetKey_Click(sender As Object, e As EventArgs) Handles ButtonSendResetKey.Click

        Dim filedialog As New OpenFileDialog With {
            .Filter = "Rset Files (*.reset*)|*.reset",
            .InitialDirectory = Directory.GetCurrentDirectory()
        }

        ' The buffer holds exactly 20 bytes, 4 for the address plus 16 for the password. A file
        ' shorter than 20 bytes leaves the remaining bytes at zero.
        Dim fileBuffer(19) As Byte
        Dim RecNoBytes(3) As Byte
        Dim Admin_Password(15) As Byte

        If filedialog.ShowDialog() = DialogResult.OK Then

            Using fs As New FileStream(filedialog.FileName, FileMode.Open, FileAccess.Read,
                    FileShare.None)

                'Read the source file into a byte array.
                Dim bytesRead As Integer = fs.Read(fileBuffer, 0, fileBuffer.Length)
            End Using
            Array.Copy(fileBuffer, RecNoBytes, 4)
            Array.Copy(fileBuffer, 4, Admin_Password, 0, 16)

            ' The frame is 'V', the address, count 18, code 6, a 1 byte, the 16 password bytes,
            ' then the CRC. The count byte equals the code plus data: 1 + 1 + 16 = 18.
            Dim command As New List(Of Byte) From {CByte(Asc("V"))}
            command.AddRange(RecNoBytes)
            command.Add(18)
            command.Add(6)
            command.Add(1)
            command.AddRange(Admin_Password)
            command.AddRange(fnCRC(command, 1, 0))

            ' The frame is 24 bytes before the CRC, so this holds only when fnCRC adds 2 bytes.
            ' For any other length nothing is sent and no message appears.
            If command.Count = 26 Then
                Try
                    ComPortOpen()
                    comPort.Write(command.ToArray, 0, command.Count)

                    ' The timer serves as a 1-second timeout. The loop exits when the timer is
                    ' disabled or at least 11 reply bytes wait, and DoEvents keeps the form
                    ' responsive meanwhile.
                    tmrFirmwareUpdate.Interval = 1000
                    tmrFirmwareUpdate.Enabled = True
                    Do
                        Thread.Sleep(0)
                        My.Application.DoEvents()
                    Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10

                    tmrFirmwareUpdate.Enabled = False

                    ' The status reply is 11 bytes: status at index 7, detail at 8, and a CRC read
                    ' as UInt16 from index 9, checked against fnCRC over the buffer.
                    If comPort.BytesToRead > 10 Then
                        Dim fwbuffer(10) As Byte
                        comPort.Read(fwbuffer, 0, 11)
                        Dim response As UInt16 = BitConverter.ToUInt16(fwbuffer, 9)
                        If response <> BitConverter.ToUInt16(fnCRC(fwbuffer.ToList(), 1, 8), 0) Then
                            MsgBox("CRC error")
                            ClosePortDependFromConnectButton()
                            Return
                        End If
                        ' Any nonzero status is a device error. Both status bytes are shown and
                        ' the port is closed through ClosePortDependFromConnectButton.
                        If fwbuffer(7) <> 0 Then
                            MsgBox($"Error in response {fwbuffer(7)}, {fwbuffer(8)}")
                            ClosePortDependFromConnectButton()
                            Return
                        End If
                    ElseIf comPort.BytesToRead > 0 Then
                        MsgBox("Incoplete response from device, received " & comPort.BytesToRead.ToString & " bytes")
                        ClosePortDependFromConnectButton()
                        Return
                    Else
                        MsgBox("No response from device")
                        ClosePortDependFromConnectButton()
                        Return
                    End If
                    MsgBox("Password is reseted")
                    ClosePortDependFromConnectButton()
                Catch ex As Exception
                    MsgBox(Now.TimeOfDay.ToString() & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
                    ClosePortDependFromConnectButton()
                End Try
            End If

        End If

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' The button's text selects the action: connecting, cancelling a running connect, or
    ''' disconnecting.
    ''' </summary>
    Private Sub btnConnectToDevice_Click(sender As Object, e As EventArgs) Handles btnConnectToDevice.Click
        Select Case btnConnectToDevice.Text
            Case connectToDeviceText
                Me.Cursor = Cursors.AppStarting
                ' connectToDevice returns False only after an exception, so a second attempt
                ' follows only then, one second later. Its message is shown only on that second
                ' attempt.
                For i As Integer = 1 To 2
                    If connectToDevice(i) Then
                        Exit For
                    End If
                    Thread.Sleep(1000)
                Next
                Me.Cursor = Cursors.Default
            ' Clicking during a connect re-enters here through the DoEvents calls in
            ' connectToDevice's polling loop. The flag set here makes that loop close the port and
            ' return.
            Case "Cancel"
                OtkaziUpdate = True
            Case "Disconnect device"
                btnConnectToDevice.Text = connectToDeviceText
                LabelDeviceInfo.Text = ""
                lblDesicoDeviceInfo.Text = ""
                Try
                    DisplayConnectionState(False)
                    comPort.Close()
                Catch ex As Exception
                    MsgBox(Now.TimeOfDay.ToString() & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
                End Try
        End Select
        ' Cleared after every action, so a silent connect started by ButtonCreateSnFile_Click
        ' never leaves messages suppressed.
        disableUsbNotification = False
    End Sub

    ''' <summary>
    ''' The function returns True for anything that should stop retrying: success, cancel, wrong
    ''' password, a reply with a bad CRC, wrong product code, or no reply after every attempt. It
    ''' returns False only on an exception, and the message for that is shown only on the second
    ''' trial.
    ''' </summary>
    Public Function connectToDevice(trial As Integer) As Boolean
        ' Resets the cancel flag from any earlier run. The "Cancel" text lets a click during
        ' polling reach the cancel branch of btnConnectToDevice_Click.
        OtkaziUpdate = False
        btnConnectToDevice.Text = "Cancel"
        Try
            If comPort IsNot Nothing Then
                comPort.Close()
            End If
            comPort.PortName = comboPorts.Text
            comPort.Open()

            ProgressBarConnect.Maximum = 100
            tmrFirmwareUpdate.Interval = 100

            ' The connect frame is 'V', address bytes 255 x4, count 7, code 1, the ASCII password
            ' bytes, then the CRC. ASCII encoding turns non-ASCII characters into '?'.
            Dim commandConnect As New List(Of Byte) From {CByte(Asc("V"))} '86
            commandConnect.AddRange({255, 255, 255, 255, 7, 1}) ' serial address
            Dim Password As Byte() = System.Text.Encoding.ASCII.GetBytes(txtPassword.Text)
            commandConnect.AddRange(Password)
            commandConnect.AddRange(fnCRC(commandConnect, 1, 0))
            Dim checkConnectionCommand As Byte() = commandConnect.ToArray()
            ' Resends the frame up to 101 times, 0 through 100, with the progress bar counting
            ' down from 100 to 0. Each pass waits about one 100 ms timer period for a reply.
            For procenti = 0 To ProgressBarConnect.Maximum
                ProgressBarConnect.Value = ProgressBarConnect.Maximum - procenti
                ' Stale bytes from an earlier pass are dropped, so the byte counts below describe
                ' only the reply to this send.
                comPort.DiscardInBuffer()
                comPort.Write(checkConnectionCommand, 0, checkConnectionCommand.Length)
                tmrFirmwareUpdate.Enabled = True
                Do
                    Thread.Sleep(100)
                    My.Application.DoEvents()

                    ' Set by the Cancel click or by a 245/246 reply below. The next pass through
                    ' the polling loop closes the port and returns True, resetting the button.
                    If OtkaziUpdate Then
                        Try
                            comPort.Close()
                        Catch ex As Exception
                            MsgBox(Now.TimeOfDay.ToString() & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
                        End Try
                        If Not disableUsbNotification Then
                            MsgBox("Connect is canceled!")
                        End If
                        DisplayConnectionState(False)
                        btnConnectToDevice.Text = connectToDeviceText
                        Return True
                    End If

                    ' An 11-byte reply is a short status reply, while a full connect reply is 15
                    ' bytes. Only statuses 245 and 246 stop polling; any other status just keeps
                    ' waiting.
                    If comPort.BytesToRead = 11 Then
                        Dim fwbuffer(10) As Byte
                        ' Only 10 of the 11 bytes are read. The DiscardInBuffer at the next send
                        ' clears the remainder.
                        comPort.Read(fwbuffer, 0, 10)
                        Dim Resp As Byte = fwbuffer(7)
                        SerialNumberBytes = {fwbuffer(1), fwbuffer(2), fwbuffer(3), fwbuffer(4)}
                        If Resp = 245 Then
                            OtkaziUpdate = True

                            If Not disableUsbNotification Then
                                DisplayConnectionState(False)
                                MsgBox($"Please reset the device power (12 V and USB).{Environment.NewLine}Too many wrong password entires.")
                            End If
                            lastConnectionError = Resp
                        ElseIf Resp = 246 Then
                            OtkaziUpdate = True
                            If Not disableUsbNotification Then
                                MsgBox("Wrong password.")
                            End If
                            lastConnectionError = Resp
                        End If
                    End If

                Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 14

                tmrFirmwareUpdate.Enabled = False

                ' A 15-byte reply carries the device data. Its CRC is at index 13 and is checked
                ' against fnCRC with span 1 to 12.
                If comPort.BytesToRead > 14 Then
                    Dim fwbuffer(14) As Byte
                    comPort.Read(fwbuffer, 0, 15)
                    Dim response As UInt16 = BitConverter.ToUInt16(fwbuffer, 13)

                    If response <> BitConverter.ToUInt16(fnCRC(fwbuffer.ToList(), 1, 12), 0) Then
                        MsgBox("CRC error")
                        btnConnectToDevice.Text = connectToDeviceText
                        Return True
                    End If
                    ' The product code is bytes 11-12 as a UInt16. With bytes 0x34 and 0x12 it
                    ' gives 0x1234 = 4660 on a little-endian machine, which must equal
                    ' ProductCode.
                    Dim devProductCode = BitConverter.ToUInt16(New Byte() {fwbuffer(11), fwbuffer(12)}, 0)
                    If devProductCode <> ProductCode Then
                        MsgBox($"Connect is canceled!{vbCrLf}Incorrect product code: {devProductCode}")
                        btnConnectToDevice.Text = connectToDeviceText
                        Return True
                    End If

                    ' Versions are shown high byte first: bytes 8 = 2 and 7 = 5 show "Firmware:
                    ' 2.5". Bytes 1-4 of the reply become the address used by every later command.
                    SerialNumberBytes = {fwbuffer(1), fwbuffer(2), fwbuffer(3), fwbuffer(4)}
                    ' display and save data
                    LabelDeviceInfo.Text = $"Firmware: {fwbuffer(8)}.{fwbuffer(7)}, Hardware: {fwbuffer(10)}.{fwbuffer(9)}, Address: {SerialNumber}"
                    ' save device address
                    Buffer.BlockCopy(fwbuffer, 1, DeviceAddress, 0, 4)
                    ' lastConnectionError is cleared and the connected state displayed only when
                    ' messages are not suppressed.
                    btnConnectToDevice.Text = "Disconnect device"
                    If Not disableUsbNotification Then
                        DisplayConnectionState(True)
                        lastConnectionError = 0
                    End If
                    Return True
                End If
            Next
        Catch ex As Exception
            ' trial counts from 1, so only the second attempt made by btnConnectToDevice_Click
            ' reports the exception.
            If trial > 1 Then
                MsgBox(Now.TimeOfDay.ToString() & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
            End If
            Return False
        End Try
        ' Reached after all 101 sends go unanswered. The port is closed and the button reset, and
        ' True stops the retry loop in btnConnectToDevice_Click.
        Try
            DisplayConnectionState(False)
            comPort.Close()
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString() & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
        DisplayConnectionState(False)
        btnConnectToDevice.Text = connectToDeviceText
        Return True
    End Function

    ''' <summary>
    ''' Writes setting blocks 0-4 and 6 of 32 bytes each, then sends a save-to-flash command. Each
    ''' step waits for an acknowledgement and stops at the first failure.
    ''' </summary>
    Private Sub btnSendConfig_Click(sender As Object, e As EventArgs) Handles btnSendConfig.Click

        Try
            If CheckMifareEncryptionEnable.Checked AndAlso ComboEncryptions.Text = "" Then
                MessageBox.Show("Select encryption.", btnSendConfig.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            ' Connects automatically when disconnected. The loop below then uses whatever
            ' DeviceAddress that connect produced.
            If btnConnectToDevice.Text = connectToDeviceText Then
                btnConnectToDevice_Click(sender, e)
            End If

            ' Block 6 reads bytes 192-223, so makeSettingsArray must return at least 224 bytes.
            Dim settingArray As Byte() = makeSettingsArray(CheckMifareEncryptionEnable.Checked)
            Dim commandWriteConfig As List(Of Byte)

            ' Block 5 is skipped, so its 32 bytes (160-191) are never sent.
            For block As Byte = 0 To 6  ' send settings
                If block = 5 Then
                    Continue For
                End If
                commandWriteConfig = New List(Of Byte) From {CByte(Asc("V"))}
                commandWriteConfig.AddRange(DeviceAddress)
                ' The count 34 is code 2, plus the block number, plus 32 setting bytes. With the
                ' address the frame reaches index 39 before the CRC.
                commandWriteConfig.Add(34)
                commandWriteConfig.Add(2)
                commandWriteConfig.Add(block)
                For i = block * 32 To block * 32 + 31
                    commandWriteConfig.Add(settingArray(i))
                Next
                commandWriteConfig.AddRange(fnCRC(commandWriteConfig, 1, 39))
                comPort.DiscardInBuffer()
                comPort.Write(commandWriteConfig.ToArray(), 0, commandWriteConfig.Count)

                ' Each block gets 1 second to be acknowledged with an 11-byte status reply.
                tmrFirmwareUpdate.Interval = 1000
                tmrFirmwareUpdate.Enabled = True

                Do
                    Thread.Sleep(0)
                    My.Application.DoEvents()
                Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10

                tmrFirmwareUpdate.Enabled = False

                Dim response As Byte()
                If comPort.BytesToRead > 10 Then
                    response = New Byte(10) {}
                    comPort.Read(response, 0, 11)
                    ' The acknowledgement's bytes 1-4 must carry the connected device's address.
                    ' This rejects replies from any other device on the line.
                    If BitConverter.ToUInt32(response, 1) <> BitConverter.ToUInt32(DeviceAddress, 0) Then
                        MsgBox("Device address does not match!")
                        Return
                    End If

                    Dim crcDevice As UInt16 = BitConverter.ToUInt16(response, 9)
                    If crcDevice <> BitConverter.ToUInt16(fnCRC(response.ToList(), 1, 8), 0) Then
                        MsgBox($"CRC error, block {block}")
                        Return
                    End If
                    If response(7) <> 0 Then
                        MsgBox($"Error in response {response(7)}, {response(8)}, block {block}")
                        Return
                    End If
                ElseIf comPort.BytesToRead > 0 Then
                    MsgBox("Incoplete response from device, received " & comPort.BytesToRead.ToString & " bytes")
                    Return
                Else
                    MsgBox($"No response from device for block {block}")
                    Return
                End If
            Next
            ' The count byte is 1 because code 4 carries no data. The devices's acknowledgement
            ' uses the same 11-byte layout as the block replies.
            Dim commandWriteFlash As New List(Of Byte) From {CByte(Asc("V"))}
            commandWriteFlash.AddRange(DeviceAddress)
            commandWriteFlash.Add(1)
            commandWriteFlash.Add(4)
            commandWriteFlash.AddRange(fnCRC(commandWriteFlash, 1, 6))

            comPort.DiscardInBuffer()
            comPort.Write(commandWriteFlash.ToArray(), 0, commandWriteFlash.Count)

            ' Saving is given 2 seconds, longer than the per-block wait.
            tmrFirmwareUpdate.Interval = 2000
            tmrFirmwareUpdate.Enabled = True

            Do
                Thread.Sleep(0)
                My.Application.DoEvents()
            Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10

            tmrFirmwareUpdate.Enabled = False

            Dim response2 As Byte()
            If comPort.BytesToRead > 10 Then
                response2 = New Byte(10) {}
                comPort.Read(response2, 0, 11)
                If BitConverter.ToUInt32(response2, 1) <> BitConverter.ToUInt32(DeviceAddress, 0) Then
                    MsgBox("Device address does not match!")
                    Return
                End If

                Dim crcDevice As UInt16 = BitConverter.ToUInt16(response2, 9)
                If crcDevice <> BitConverter.ToUInt16(fnCRC(response2.ToList(), 1, 8), 0) Then
                    MsgBox("CRC error on Write config")
                    Return
                End If
                If response2(7) <> 0 Then
                    MsgBox($"Error in Write config response {response2(7)}.")
                    Return
                End If
            ElseIf comPort.BytesToRead > 0 Then
                MsgBox($"Incoplete response from device on Write config, received {comPort.BytesToRead} bytes")
                Return
            Else
                MsgBox($"No response from device for Write config")
                Return
            End If
            MsgBox($"Send configuration to device done.")
        Catch ex As System.IO.IOException
            System.Threading.Thread.Sleep(1000)
            Call ComPortIoExcetionReopen(sender, e)
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString() & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads setting blocks 0-4 back and displays them. Each reply is read in two parts: an 11-byte
    ''' header, then 31 more bytes.
    ''' </summary>
    Private Sub ButtonLoadFromDevice_Click(sender As Object, e As EventArgs) Handles ButtonLoadFromDevice.Click
        If btnConnectToDevice.Text = connectToDeviceText Then
            btnConnectToDevice_Click(sender, e)
        End If

        Try
            ' Only the first 160 bytes (5 blocks x 32) are filled. DisplaySetting receives the
            ' whole 1024-byte array, with the rest left at zero.
            Dim settingArray(1023) As Byte

            For block As Byte = 0 To 4
                Dim commandReadConfig As New List(Of Byte) From {CByte(Asc("V"))}
                commandReadConfig.AddRange(DeviceAddress)
                ' The count 2 is code 3 plus the block number. The CRC span ends at index 7, the
                ' last byte of the frame.
                commandReadConfig.Add(2)
                commandReadConfig.Add(3)
                commandReadConfig.Add(block)
                commandReadConfig.AddRange(fnCRC(commandReadConfig, 1, 7))
                comPort.DiscardInBuffer()
                comPort.Write(commandReadConfig.ToArray(), 0, commandReadConfig.Count)

                tmrFirmwareUpdate.Interval = 500
                tmrFirmwareUpdate.Enabled = True

                Do
                    Thread.Sleep(0)
                    My.Application.DoEvents()
                Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10

                tmrFirmwareUpdate.Enabled = False

                ' Sized for the full 42-byte reply: header bytes 0-10, then the rest, with the CRC
                ' at 40-41.
                Dim response As Byte() = New Byte(41) {}
                If comPort.BytesToRead > 10 Then
                    comPort.Read(response, 0, 11)
                    If BitConverter.ToUInt32(response, 1) <> BitConverter.ToUInt32(DeviceAddress, 0) Then
                        MsgBox("Device address does not match!")
                        Return
                    End If

                    ' A value of 3 at byte 5 is treated as an error reply, with its codes at bytes
                    ' 7 and 8. Any other value continues to read the data part.
                    If response(5) = 3 Then
                        MsgBox($"Error in response {response(7)}, {response(8)}, block {block}")
                        Return
                    End If
                ElseIf comPort.BytesToRead > 0 Then
                    MsgBox($"Incoplete response from device, received {comPort.BytesToRead} bytes for block {block}")
                    Return
                Else
                    MsgBox($"No response from device for block {block}")
                    Return
                End If

                ' The timer is restarted with the same 500 ms interval to wait for the remaining
                ' 31 bytes.
                tmrFirmwareUpdate.Enabled = True

                Do
                    Thread.Sleep(0)
                    My.Application.DoEvents()
                Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 30

                tmrFirmwareUpdate.Enabled = False

                If comPort.BytesToRead > 30 Then
                    ' Fills indices 11-41, so the two reads together form one 42-byte reply.
                    comPort.Read(response, 11, 31)

                    Dim crcDevice As UInt16 = BitConverter.ToUInt16(response, 40)
                    If crcDevice <> BitConverter.ToUInt16(fnCRC(response.ToList(), 1, 39), 0) Then
                        MsgBox($"CRC error, block {block}")
                        Return
                    End If

                    ' Setting data sits at reply bytes 8-39. Block n lands at offset n*32, so
                    ' block 4 fills bytes 128-159.
                    Buffer.BlockCopy(response, 8, settingArray, block * 32, 32)
                Else
                    ' 11 is added because the header bytes were already consumed by the first
                    ' read.
                    MsgBox($"Incoplete response from device, received {comPort.BytesToRead + 11} bytes for block {block}")
                    Return
                End If
            Next
            ' Runs only after all five blocks pass the address and CRC checks. Any failure returns
            ' before the display changes.
            DisplaySetting(settingArray)
            MsgBox("Configuration is loaded.")
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString() & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

#End Region

End Class
