' Handles the form's serial-port list, firmware flashing, Desico configuration writes and the
' small UI rules for its controls. Opening the port list starts a worker thread that queries WMI,
' stores matches in foundPorts and hands display to the UI thread with BeginInvoke. The firmware
' update asks the device to restart, then polls it with Enter_Bootloader until it answers, then
' streams the padded .xhc image in acknowledged 32-byte Flash_Write frames. Every device wait loop
' uses tmrFirmwareUpdate as a one-shot timeout flag and pumps messages with DoEvents, so the
' timer's Tick and a second click on btnUpdate (which sets OtkaziUpdate) can reach the loop. The
' remaining handlers keep colour previews, percentage labels, panel visibility and dependent combo
' boxes in step.
Imports System.IO
Imports DesktopReaderNoBio
Imports System.Threading
Imports System.Reflection
Partial Public Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

    ''' <summary>
    ''' Removes the event handlers so the closing form is no longer reached through them, then
    ''' releases the serial port and the USB reader; any exception during this teardown is ignored.
    ''' </summary>
    Private Sub frmDisplayModule_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            RemoveHandler ComboBoxCardWiegand.SelectedIndexChanged, AddressOf ComboBoxCardWiegand_SelectedIndexChanged
            RemoveHandler ComboLEDInput.SelectedIndexChanged, AddressOf ComboBoxCardWiegand_SelectedIndexChanged
            RemoveHandler comboPorts.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBoxMode.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBoxMifare.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboEncryptions.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBox125KHz.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBoxEM400.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBoxOSDPSpeed.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBoxOSDPAddress.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler comboOSDPCodeFormat.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboOSDPCardDataReport.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboOSDPReadDirection.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBoxWiegandMode.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBoxCardWiegand.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBoxPINWiegand.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBoxPINLength.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBuzzerInput.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboLEDInput.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboBaudRate.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboHeaderByte.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboDataFormat.MouseWheel, AddressOf ComboBox_MouseWheel
            RemoveHandler ComboTerminator.MouseWheel, AddressOf ComboBox_MouseWheel

            ' The USBEvent handler is removed before Dispose so that no USB notification reaches
            ' the form while the reader is torn down or after it is gone.
            If comPort.IsOpen Then comPort.Close()
            If Not (USBReader Is Nothing) Then
                RemoveHandler USBReader.USBEvent, AddressOf USBEventHandler
                USBReader.Dispose()
                USBReader = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown
        Dim comList As New List(Of String)
        ' The WMI query runs on its own thread so the drop-down does not block; the items are
        ' replaced later by display, so the open list can still show the previous ports.
        Dim trPorts As New Thread(AddressOf displayports)
        trPorts.Start()
    End Sub

    Sub displayports()
        Try
            Dim listcomp As New List(Of String)

            ' Reads every serial port known to WMI and keeps only those whose PNPDeviceID contains
            ' the fixed device ID substring, compared in upper case.
            Dim search = New Management.ManagementObjectSearcher("root\cimv2", "SELECT * FROM Win32_SerialPort")
            Dim Collection As Management.ManagementObjectCollection = search.Get()

            For Each obj1 As Management.ManagementObject In Collection
                Try
                    If obj1.Properties("PNPDeviceID").Value.ToString.ToUpper.Contains("VID_04D8&PID_000A") Then
                        ' A Name such as "USB Serial Device (COM5)" splits at the parentheses, and
                        ' element 1 gives "COM5"; a name without parentheses throws here, and the
                        ' inner Catch skips that port.
                        listcomp.Add(obj1.Properties("Name").Value.ToString.Split({"(", ")"}, StringSplitOptions.None)(1))
                    End If
                Catch

                End Try
            Next
            ' The whole list is replaced from the worker thread, and display is queued to the UI
            ' thread because the combo box may only be touched there.
            foundPorts = listcomp
            BeginInvoke(New Action(AddressOf display))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The ports that displayports found last; display puts them into comboPorts.
    ''' </summary>
    Private foundPorts As New List(Of String)

    ''' <summary>
    ''' Runs on the UI thread. The selected port stays selected while it is still listed; otherwise
    ''' the first port, if any, is selected.
    ''' </summary>
    Sub display()
        ' The text is saved before Clear, which drops the selection. For example, with COM5
        ' selected and a new list of {COM3, COM7}, COM3 becomes selected.
        Dim selectedPort As String = comboPorts.Text
        comboPorts.Items.Clear()
        comboPorts.Items.AddRange(foundPorts.ToArray)
        If comboPorts.Items.Contains(selectedPort) Then
            comboPorts.SelectedItem = selectedPort
        ElseIf comboPorts.Items.Count > 0 Then
            comboPorts.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' The same button starts and cancels: the "Update firmware" caption starts an update, and
        ' any other caption sets OtkaziUpdate, which the running loop sees on its next DoEvents.
        If btnUpdate.Text = "Update firmware" Then
            If comboFirmware.Text = "" Then
                MsgBox("Please select firmware")
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor

            OtkaziUpdate = False
            btnUpdate.Text = "Cancel"
            ' Every frame carries the first two bytes that BitConverter gives for ProductCode, and
            ' each device reply must echo them back in bytes 1 and 2.
            Dim ar() As Byte = BitConverter.GetBytes(ProductCode)
            Dim message As List(Of Byte)
            Try
                ComPortOpen()
                ' After the FirmwareUpdate command the method waits, refreshes the port list and
                ' waits again, then reopens the port before talking to the device again.
                ComPortWriteWithCrc(New Byte() {85, ar(0), ar(1), 1, Commands.FirmwareUpdate})
                Thread.Sleep(1500)
                comboPorts_DropDown(Nothing, Nothing)
                Thread.Sleep(1500)
                ComPortOpen()
                tmrFirmwareUpdate.Interval = 100
                ProgressBar1.Maximum = 200
                ' Makes up to 201 Enter_Bootloader attempts, each waiting up to 100 ms for an
                ' 11-byte reply; the progress bar counts down from 200 as the attempts are used
                ' up.
                For [iF] = 0 To 200
                    ProgressBar1.Value = 200 - [iF]
                    lblCounter.Text = ProgressBar1.Value.ToString
                    ComPortWriteWithCrc(New Byte() {85, ar(0), ar(1), 1, Commands.Enter_Bootloader})
                    ' tmrFirmwareUpdate is a WinForms timer, so its Tick (which disables it) runs
                    ' only while DoEvents pumps messages; the loop ends on that timeout or once 11
                    ' bytes are waiting.
                    tmrFirmwareUpdate.Enabled = True
                    Do
                        System.Threading.Thread.Sleep(1)
                        My.Application.DoEvents()
                        If OtkaziUpdate Then
                            Cursor = Cursors.Default
                            MsgBox("Update canceled!")
                            btnUpdate.Text = "Update firmware"
                            Exit Sub
                        End If
                    Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead < 11 ' dokolku istekol vreme ili ne se primil odg.
                    tmrFirmwareUpdate.Enabled = False
                    ' A valid bootloader reply has 85, the two product-code bytes, length 5 and
                    ' Success in bytes 0–4, and bytes 9–10 must equal the CRC that fnCRC computes
                    ' over the start of the reply.
                    If comPort.BytesToRead >= 11 Then
                        Dim response(comPort.BytesToRead - 1) As Byte
                        comPort.Read(response, 0, comPort.BytesToRead)
                        Dim tmpL As List(Of Byte) = response.ToList 'iskopiraj go responce vo List
                        Dim crc() As Byte = fnCRC(tmpL, 0, 8)
                        If Not response(0) = 85 Or Not response(1) = ar(0) Or Not response(2) = ar(1) Or Not _
                           response(3) = 5 Or Not response(4) = Answers.Success Or _
                           Not response(9) = crc(0) Or Not response(10) = crc(1) Then
                            Cursor = Cursors.Default
                            MsgBox("Update failed!" & vbCrLf & "Incorrect product code - " & response(1).ToString & "." &
                                   response(2).ToString)
                            btnUpdate.Text = "Update firmware"
                            Exit Sub
                        End If
                        ' Builds the file name from ProductFolder, "p", ProductCode, "_v" and the
                        ' chosen version. For example, ProductCode 12 with version "1.3" reads
                        ' "p12_v1.3.xhc".
                        Dim fwBytes() As Byte = System.IO.File.ReadAllBytes(String.Format("{0}p{1}_v{2}.xhc", ProductFolder, ProductCode, comboFirmware.Text))
                        Dim ByteArr(fwBytes.Length - 1) As Byte
                        Array.ConstrainedCopy(fwBytes, 0, ByteArr, 0, ByteArr.Length)
                        '===Low, High Revision====
                        If (ByteArr.Length Mod 32) > 0 Then
                            Dim l As Integer = ByteArr.Length
                            ReDim Preserve ByteArr((ByteArr.Length \ 32 + 1) * 32 - 1)
                            For i1 As Integer = l To ByteArr.Length - 1
                                ByteArr(i1) = &HFF
                            Next
                        End If
                        Dim ProductVersionLow As Int16 = BitConverter.ToInt16(ByteArr, 75)
                        Dim ProductVersionHigh As Int32 = BitConverter.ToInt32(ByteArr, 77)
                        ProgressBar1.Value = 0
                        ' Because the image is now a multiple of 32, the loop runs Length / 32
                        ' times. The bar stops one step below this maximum: for 1024 bytes the
                        ' maximum is 33 and the bar ends at 32.
                        ProgressBar1.Maximum = ByteArr.Length \ 32 + 1
                        ' iBlock is the device-side address of the current block and grows by 16
                        ' for each 32-byte block sent.
                        Dim iBlock As Integer = &H7F80  '0X0000 - 0x00FF80
                        ' Each data block waits up to 3 s for its acknowledgement.
                        tmrFirmwareUpdate.Interval = 3000
                        For i = 0 To ByteArr.Length - 1 Step 32
                            ' Stale input is discarded so that the 8 bytes awaited below can only
                            ' belong to this block's reply.
                            comPort.DiscardInBuffer()
                            ProgressBar1.Value += 1  'osvezi progress bar
                            ' The length byte 37 equals 1 command byte plus 4 address bytes plus
                            ' 32 data bytes. With the start byte, the two product-code bytes and
                            ' the two CRC bytes, the frame is 43 bytes long.
                            Dim bytesToSend() As Byte = New Byte() {85, ar(0), ar(1), 37, Commands.Flash_Write}
                            Array.Resize(bytesToSend, bytesToSend.Length + 4) 'zgolemi ja za 4 za adresa
                            ' While iBlock is below DBT_DEVICEARRIVAL, the address field is four
                            ' 0xFF bytes; from then on it holds the four bytes of iBlock.
                            If iBlock < DBT_DEVICEARRIVAL Then
                                For ic As Integer = 0 To 3
                                    bytesToSend(bytesToSend.Length - 4 + ic) = &HFF
                                Next
                            Else
                                BitConverter.GetBytes(iBlock).CopyTo(bytesToSend, bytesToSend.Length - 4)  'dodadi adresa na pocetok                   
                            End If
                            Array.Resize(bytesToSend, bytesToSend.Length + 32) 'zgolemi ja za 32 za podatocite
                            For j As Integer = 0 To 31 ' golemina na blokot 32 bytes
                                ' After padding, every i + j is inside ByteArr, so this test only
                                ' guards the copy.
                                If (i + j) < ByteArr.Length Then
                                    bytesToSend(bytesToSend.Length - 32 + j) = ByteArr(i + j) 'dodadi go podatokot od blokot.
                                End If
                            Next
                            message = bytesToSend.ToList
                            ' The two CRC bytes from fnCRC are appended in the order it returns
                            ' them, after the address and data.
                            Dim CRC_16() As Byte = fnCRC(message, 1, bytesToSend.Length - 1)  'presmetaj go CRC
                            Array.Resize(bytesToSend, bytesToSend.Length + 2)  'zgolemi za dva dodadeni CRC
                            bytesToSend(bytesToSend.Length - 2) = CRC_16(0) 'Dodadi crc                      
                            bytesToSend(bytesToSend.Length - 1) = CRC_16(1)
                            lblCounter.Text = (ProgressBar1.Value).ToString
                            comPort.Write(bytesToSend, 0, bytesToSend.Length)
                            tmrFirmwareUpdate.Enabled = True
                            Do
                                My.Application.DoEvents()
                                Dim v As Integer
                                v = comPort.BytesToRead
                            Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead < 8 ' dokolku istekol vreme ili ne se primil odg.
                            tmrFirmwareUpdate.Enabled = False
                            Dim blockResponse(comPort.BytesToRead - 1) As Byte
                            comPort.Read(blockResponse, 0, comPort.BytesToRead)
                            message = blockResponse.ToList 'iskopiraj go responce vo List
                            Dim blockCrc() As Byte = fnCRC(message, 0, blockResponse.Length - 3)
                            ' The only accepted acknowledgement is exactly 8 bytes: 85, the
                            ' product code, length 2, Ack, a zero status byte and the two CRC
                            ' bytes of the reply.
                            If blockResponse.Length <> 8 Or Not blockResponse(0) = 85 Or Not blockResponse(1) = ar(0) Or Not _
                               blockResponse(2) = ar(1) Or blockResponse(3) <> 2 Or blockResponse(4) <> Answers.Ack Or _
                               blockResponse(5) <> 0 Or Not blockResponse(6) = blockCrc(0) Or Not blockResponse(7) = blockCrc(1) Then
                                Cursor = Cursors.Default
                                MsgBox("Update failed!" & vbCrLf & "Incorrect response for data block " & i.ToString & "." & vbCrLf & Join(Array.ConvertAll(blockResponse, Function(x) Hex(x).ToString), ", "))
                                btnUpdate.Text = "Update firmware"
                                Exit Sub
                            End If
                            ' Cancellation is checked only after a block has been acknowledged, so
                            ' a block already sent is never left waiting.
                            If OtkaziUpdate Then  'istisni go update
                                Cursor = Cursors.Default
                                MsgBox("Update canceled!")
                                btnUpdate.Text = "Update firmware"
                                Exit Sub
                            End If
                            iBlock += 16  'u C++16 predstavuvat 32 bytes
                        Next
                        ' Once the last block is acknowledged, the port is closed and USB
                        ' notifications are suppressed while the device resets. OK on the
                        ' countdown dialog reconnects through the connect handler; Cancel leaves
                        ' reconnecting to the user.
                        ClosePortDependFromConnectButton()
                        disableUsbNotification = True
                        Dim frmConfirm As New DialogCounter("Please wait!", "Device will be reset, please wait to finish.", 20)
                        frmConfirm.ShowDialog()
                        If frmConfirm.DialogResult = DialogResult.OK Then 'reconnect or chose another device
                            btnConnectToDevice_Click(sender, e)
                            MsgBox("Update finished.")
                        ElseIf frmConfirm.DialogResult = DialogResult.Cancel Then
                            MsgBox("Update finished, not waited to reset device." & System.Environment.NewLine & "Please reconect device.")
                        End If

                        disableUsbNotification = False
                        ProgressBar1.Value = 0
                        btnUpdate.Text = "Update firmware"
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next
                ' This point is reached only when all 201 bootloader attempts ended with fewer
                ' than 11 bytes received.
                MsgBox("Update failed!" & vbCrLf & "No response from device.")
            Catch ex As Exception
                MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
            End Try
            btnUpdate.Text = "Update firmware"
            Cursor = Cursors.Default
            ' Runs after a timeout or an exception. The success path has already returned above,
            ' so this reset is not applied to it.
            DisplayConnectionState(False)
            If comPort.IsOpen Then
                comPort.Close()
            End If
        Else
            OtkaziUpdate = True
        End If
    End Sub

    ''' <summary>
    ''' The timer acts as a one-shot timeout: disabling it on the first Tick is the signal the wait
    ''' loops poll for.
    ''' </summary>
    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick
        tmrFirmwareUpdate.Enabled = False
    End Sub

    Private Sub TextBoxMasterCode_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim ch As Integer = Asc(e.KeyChar)

        ' Accepts only the digits 0–9 and backspace; any other key is marked handled and dropped.
        e.Handled = Not ((ch >= Asc("0") And ch <= Asc("9")) Or ch = Asc(vbBack))

    End Sub

    Private Sub TrackBarGreen_onValueChanged(sender As Object, newValue As Integer) Handles TrackBarGreen.onValueChanged
        ' The slider value is scaled by 5 for the colour and by 2 for the label, so a value of 50
        ' gives a component of 250 and "100%".
        tlpGreen.BackColor = Color.FromArgb(0, newValue * 5, 0)
        lblGreen.Text = String.Format("{0}%", newValue * 2)

        ' The combined preview mixes the current red and green slider values, with no blue.
        tlpBackcolor.BackColor = Color.FromArgb(TrackBarRed.Value * 5, TrackBarGreen.Value * 5, 0)
    End Sub

    Private Sub TrackBarRed_ValueChanged(sender As Object, newValue As Integer) Handles TrackBarRed.onValueChanged
        tlpRed.BackColor = Color.FromArgb(newValue * 5, 0, 0)
        lblRed.Text = String.Format("{0}%", newValue * 2)
        ' Like the green handler: it updates its own swatch and label, then repaints the red-green
        ' mix.
        tlpBackcolor.BackColor = Color.FromArgb(newValue * 5, TrackBarGreen.Value * 5, 0)
    End Sub

    Private Sub MaterialSlider1_onValueChanged(sender As Object, newValue As Integer) Handles SliderBuzzer.onValueChanged
        ' The buzzer label shows ten times the slider value, so a value of 10 reads "100%".
        lblBuzzer.Text = String.Format("{0}%", newValue * 10)
    End Sub

    Private Sub ComboBoxMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMode.SelectedIndexChanged
        Dim modIndex = CByte(ComboBoxMode.SelectedValue)
        ' Exactly one of the OSDP, WS4 and Wiegand panels is shown, the one matching the selected
        ' mode value; the Mifare encryption panel is always hidden here.
        tlpOSDP.Visible = modIndex = ModesCode.Osdp
        flpWS4.Visible = modIndex = ModesCode.WS4
        tlpWiegand.Visible = modIndex = ModesCode.Wiegand
        flpMifareEncryption.Visible = False
        ' For mode value 1 the Mifare encryption box is cleared. If both the 13.5MHz and 125KHz
        ' options are present and a Mifare type other than index 0 is selected, the 125KHz choice
        ' is reset to index 0.
        If CByte(ComboBoxMode.SelectedValue) = 1 Then
            CheckMifareEncryptionEnable.Checked = False
            If Options.Contains("13.5MHz") AndAlso Options.Contains("125KHz") Then
                If ComboBoxMifare.SelectedIndex > 0 Then
                    ComboBox125KHz.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

    Private Sub btnDefaultOSDP_Click(sender As Object, e As EventArgs) Handles btnDefaultOSDP.Click
        SetDefaults(ModesCode.Osdp)
    End Sub

    Private Sub btnSetWiegandDefaults_Click(sender As Object, e As EventArgs) Handles btnSetWiegandDefaults.Click
        SetDefaults(ModesCode.Wiegand)
    End Sub

    Private Sub btnSetWS4Defaults_Click(sender As Object, e As EventArgs) Handles btnSetWS4Defaults.Click
        SetDefaults(ModesCode.WS4)
    End Sub
    Private Sub ComboBoxMifare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMifare.SelectedIndexChanged
        ' The encryption check box is only usable for Mifare index 1; in turn, the check box
        ' enables ComboEncryptions through its own handler.
        CheckMifareEncryptionEnable.Enabled = ComboBoxMifare.SelectedIndex = 1
    End Sub

    Private Sub CheckMifareEncryptionEnable_CheckedChanged(sender As Object, e As EventArgs) Handles CheckMifareEncryptionEnable.CheckedChanged
        ComboEncryptions.Enabled = CheckMifareEncryptionEnable.Checked
    End Sub

    Private Sub ComboBox125KHz_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox125KHz.SelectedIndexChanged
        ' Chooses the matching EM400 setting for each 125KHz choice: index 1 selects EM400 index 7
        ' and index 2 selects index 4, and other choices leave it unchanged.
        If ComboBox125KHz.SelectedIndex = 1 Then    'HID Prox is selected
            ComboBoxEM400.SelectedIndex = 7
        End If
        If ComboBox125KHz.SelectedIndex = 2 Then    'EM4001, EM4002, EM4102 is selected
            ComboBoxEM400.SelectedIndex = 4
        End If
    End Sub
    Private Sub CheckBacklight_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBacklight.CheckedChanged
        ' The backlight colour preview is visible only while the backlight is enabled.
        tlpBackcolor.Visible = CheckBacklight.Checked
    End Sub


    ''' <summary>
    ''' Stops the mouse wheel from changing a closed combo box while the form scrolls; marking
    ''' HandledMouseEventArgs as handled suppresses the default selection change.
    ''' </summary>
    Private Sub ComboBox_MouseWheel(sender As Object, e As EventArgs)
        If Not DirectCast(sender, ComboBox).DroppedDown Then
            If TypeOf e Is HandledMouseEventArgs Then CType(e, HandledMouseEventArgs).Handled = True
        End If
    End Sub

    Private Sub btnAlvinexConfigure_Click(sender As Object, e As EventArgs) Handles btnDesicoConfigure.Click
        Try
            ' If the device is not connected yet, it connects first so that comPort and
            ' DeviceAddress are ready.
            If btnConnectToDevice.Text = connectToDeviceText Then
                btnConnectToDevice_Click(sender, e)

            End If
            ' A 32-byte block that starts as zeros. Byte 15 is the BCD flag, 16 the data offset
            ' index, 17 the data length (index 0 means length 1) and 18 the LSB flag.
            Dim bytesAlvinexConfig(31) As Byte
            If rbDesicoDataFormatBCD.Checked Then bytesAlvinexConfig(15) = 1
            bytesAlvinexConfig(16) = cboDesicoDataOffset.SelectedIndex
            bytesAlvinexConfig(17) = cboDesicoDataLength.SelectedIndex + 1
            If rbDesicoLSB.Checked Then bytesAlvinexConfig(18) = 1
            Dim message As List(Of Byte)
            For iBlock As Byte = 0 To 0
                ' The frame is 86, DeviceAddress, the config-write command, operation 2, the block
                ' number, then the 32 block bytes. With a 4-byte DeviceAddress that is 40 bytes,
                ' indexes 0–39, before the CRC is appended.
                message = New List(Of Byte) From {86}
                message.AddRange(DeviceAddress)
                message.Add(Commands.Alvinex_Config_Write)
                message.Add(2)  'write config operation

                message.Add(iBlock)  'block number
                For i As Integer = iBlock * &H20 To iBlock * &H20 + 31
                    message.Add(bytesAlvinexConfig(i))
                Next
                message.AddRange(fnCRC(message, 1, 39))
                comPort.DiscardInBuffer()
                comPort.Write(message.ToArray, 0, message.Count)
                tmrFirmwareUpdate.Interval = 1000
                tmrFirmwareUpdate.Enabled = True
                Do
                    Thread.Sleep(0)
                    My.Application.DoEvents()
                Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead <= 10 ' dokolku istekol vreme ili ne se primil odg.
                tmrFirmwareUpdate.Enabled = False
                If comPort.BytesToRead > 10 Then
                    Dim response(10) As Byte
                    comPort.Read(response, 0, 11)
                    ' The reply carries the device address in bytes 1–4, a status in byte 7, a
                    ' detail in byte 8 and a CRC in bytes 9–10. A nonzero status means failure.
                    If BitConverter.ToUInt32(response, 1) <> BitConverter.ToUInt32(DeviceAddress, 0) Then
                        MsgBox("Device address does not match!")
                        Exit Sub
                    End If

                    Dim responseCRC As UInt16 = BitConverter.ToUInt16(response, 9)
                    If Not responseCRC = BitConverter.ToUInt16(fnCRC(response.ToList, 1, 8), 0) Then
                        MsgBox($"CRC error, block {iBlock}")
                        Exit Sub
                    End If
                    If Not response(7) = 0 Then
                        MsgBox($"Error in response {response(7)}, {response(8)}, block {iBlock}")
                        Exit Sub
                    End If
                ElseIf comPort.BytesToRead > 0 Then
                    MsgBox("Incoplete response from device, received " & comPort.BytesToRead.ToString & " bytes")
                    Exit Sub
                Else
                    MsgBox($"No response from device for block {iBlock}")
                    Exit Sub
                End If
            Next
            ' The follow-up command, which the messages call Write config, has only a header: 86,
            ' DeviceAddress, 1, 4. That is 7 bytes, indexes 0–6, which matches the CRC range given
            ' here.
            message = New List(Of Byte) From {86}
            message.AddRange(DeviceAddress)
            message.Add(1)
            message.Add(4)

            message.AddRange(fnCRC(message, 1, 6))
            comPort.DiscardInBuffer()
            comPort.Write(message.ToArray, 0, message.Count)
            ' This step allows 2 s, twice the block write's timeout, and checks the reply the same
            ' way.
            tmrFirmwareUpdate.Interval = 2000
            tmrFirmwareUpdate.Enabled = True
            Do
                Thread.Sleep(0)
                My.Application.DoEvents()
            Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead <= 10 ' dokolku istekol vreme ili ne se primil odg.
            tmrFirmwareUpdate.Enabled = False
            If comPort.BytesToRead > 10 Then
                Dim response(10) As Byte
                comPort.Read(response, 0, 11)
                If BitConverter.ToUInt32(response, 1) <> BitConverter.ToUInt32(DeviceAddress, 0) Then
                    MsgBox("Device address does not match!")
                    Exit Sub
                End If

                Dim responseCRC As UInt16 = BitConverter.ToUInt16(response, 9)
                If Not responseCRC = BitConverter.ToUInt16(fnCRC(response.ToList, 1, 8), 0) Then
                    MsgBox($"CRC error on Write config")
                    Exit Sub
                End If
                If Not response(7) = 0 Then
                    MsgBox($"Error in Write config response {response(7)}.")
                    Exit Sub
                End If
            ElseIf comPort.BytesToRead > 0 Then
                MsgBox($"Incoplete response from device on Write config, received {comPort.BytesToRead} bytes")
                Exit Sub
            Else
                MsgBox($"No response from device for Write config")
                Exit Sub
            End If
            MsgBox("Send configuration to device done.")
        Catch ex As IO.IOException
            ' On a serial I/O error it pauses for a second and hands recovery to
            ' ComPortIoExcetionReopen.
            Thread.Sleep(1000)
            ComPortIoExcetionReopen(sender, e)
        Catch ex As Exception
            MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    Private Sub txtVendorID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVendorID.KeyPress
        ' Checks keys against the text length rather than the caret, which gives a pattern like
        ' "AB-CD-EF". At lengths 2 and 5 only '-', backspace or Ctrl+C (character 3) are accepted;
        ' elsewhere only hex digits, backspace or Ctrl+C.
        Dim ch As Integer = AscW(e.KeyChar)
        Dim cursorPosition As Integer = txtVendorID.TextLength
        If cursorPosition = 2 OrElse cursorPosition = 5 Then
            e.Handled = Not ch = AscW("-") AndAlso Not ch = AscW(vbBack) AndAlso Not ch = 3
        Else
            e.Handled = Not ((ch >= Asc("0") And ch <= Asc("9")) OrElse (ch >= Asc("A") And ch <= Asc("F")) OrElse (ch >= Asc("a") And ch <= Asc("f")) OrElse ch = Asc(vbBack) OrElse ch = 3)
        End If
    End Sub

    Private Sub ComboBoxWiegandMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxWiegandMode.SelectedIndexChanged
        ' Mode index 0 enables PIN Wiegand and shows the card output, and shows the PIN output
        ' only when the Keypad option exists. PIN length is editable in other modes, or in mode 0
        ' when PIN Wiegand index is 3 or higher.
        ComboBoxPINWiegand.Enabled = ComboBoxWiegandMode.SelectedIndex = 0
        FlowLayoutPanelCardOutput.Visible = ComboBoxWiegandMode.SelectedIndex = 0
        flpPINOutput.Visible = ComboBoxWiegandMode.SelectedIndex = 0 AndAlso Options.Contains("Keypad")
        ComboBoxPINLength.Enabled = Not ComboBoxWiegandMode.SelectedIndex = 0 OrElse ComboBoxPINWiegand.SelectedIndex >= 3
        If ComboBoxWiegandMode.SelectedIndex = 0 Then
            ' The "Auto" entry (value 0) exists only in mode 0. KeyValuePair is a structure
            ' compared by its fields, so Contains and Remove match a newly built pair.
            If Not ComboBoxCardWiegand.Items.Contains(New KeyValuePair(Of String, Byte)("Auto", 0)) Then
                CardWiegandList.Add(New KeyValuePair(Of String, Byte)("Auto", 0))
                ' A new BindingSource is assigned so that the combo box shows the changed
                ' CardWiegandList, and the display and value members are set again for it.
                ComboBoxCardWiegand.DataSource = New BindingSource(CardWiegandList, Nothing)
                ComboBoxCardWiegand.DisplayMember = "Key"
                ComboBoxCardWiegand.ValueMember = "Value"
            End If
        Else
            If ComboBoxWiegandMode.SelectedIndex <> 0 AndAlso ComboBoxCardWiegand.Items.Contains(New KeyValuePair(Of String, Byte)("Auto", 0)) Then
                CardWiegandList.Remove(New KeyValuePair(Of String, Byte)("Auto", 0))
                ComboBoxCardWiegand.DataSource = New BindingSource(CardWiegandList, Nothing)
                ComboBoxCardWiegand.DisplayMember = "Key"
                ComboBoxCardWiegand.ValueMember = "Value"
            End If
        End If
    End Sub
End Class
