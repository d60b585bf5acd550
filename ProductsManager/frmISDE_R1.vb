' Runs a product window that reads the product's manual, history and firmware images from its
' folder, talks to the device over comPort, flashes firmware, reads and writes a 32-byte settings
' block, and keeps that block in template files. Every device exchange is a blocking loop: it
' writes a frame, arms tmrFirmwareUpdate, and calls DoEvents until enough bytes arrive or the Tick
' handler switches the timer off. The button captions act as state. The text of btnConnectToDevice
' tells the other handlers whether a device is connected, and OtkaziUpdate carries a "Cancel"
' click into a running loop. DeviceAddress is filled by a successful connect and is then placed in
' every configuration frame.
Imports DesktopReaderNoBio
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.Management
Imports Microsoft.Win32
Imports System.Threading

Public Class frmISDE_R1

    ''' <summary>
    ''' Set once in the constructor. It picks the product folder and the firmware file pattern. Its
    ''' two low bytes go into every boot-mode frame, and connect compares it with the code the
    ''' device reports.
    ''' </summary>
    ReadOnly ProductCode As Integer

    ''' <summary>
    ''' Cancel flag. Connect and update clear it when they start, and a click on a "Cancel" caption
    ''' sets it. The wait loops poll it through DoEvents. Connect also sets it itself when the
    ''' device rejects a password, so its next loop pass takes the cancel path.
    ''' </summary>
    Dim OtkaziUpdate As Boolean
    ''' <summary>
    ''' Holds the four bytes copied from reply bytes 1 to 4 of a successful connect. The
    ''' configuration handlers put it after the start byte of each frame and require the reply to
    ''' echo it.
    ''' </summary>
    ReadOnly DeviceAddress(3) As Byte

    ''' <summary>
    ''' When True, WndProc ignores device-change messages and connect shows no message boxes. It is
    ''' set while a reset countdown runs, so the port disappearing and coming back does not trigger
    ''' the disconnect handling.
    ''' </summary>
    Dim disableUsbNotifijation As Boolean = False

    ''' <summary>
    ''' Positions in the 32-byte settings array. DisplaySetting, makeSettingsArray, the templates
    ''' and the block exchanged with the device all use this layout.
    ''' </summary>
    Enum ByteOrder
        DeviceAddress = 0
        ComSpeedIndex = 1
        ComSpeedParameters = 2
    End Enum

    ''' <summary>
    ''' ButtonTemplateNew_Click compares the description box with this text to decide whether to ask
    ''' for a description.
    ''' </summary>
    ReadOnly DescriptionDefaultText As String = "Enter template description here"
    ''' <summary>
    ''' Caption of the connect button when no device is connected. Other handlers compare the
    ''' caption with it to learn whether to connect first or whether they may close the port.
    ''' </summary>
    ReadOnly connectToDeviceText As String = "Connect to device"
    ReadOnly _serialNumber As String = String.Empty
    ReadOnly _serialNumberBytes(3) As Byte

    ''' <summary>
    ''' Device Communication protocol
    ''' </summary>
    ''' <remarks></remarks>
    Private Structure Protocol
        ''' <summary>
        ''' Boot-mode frames, used for the firmware update, start with 85. Application-mode frames,
        ''' used by connect and the configuration handlers, start with 86.
        ''' </summary>
        Public Const StartByteBootMode As Byte = 85
        Public Const StartByteApplicationMode As Byte = 86

        Public Const GetDeviceInfo As Byte = 1
        Public Const GetBlock As Byte = 3
        Public Const SendBlock As Byte = 2
        Public Const SaveConfig As Byte = 4
        Public Const WriteDeviceAddress As Byte = 5

        ''' <summary>
        ''' LoadAddress values below this are sent as four 0xFF bytes instead of the address.
        ''' </summary>
        Public Const FirmwareStartAddress As Integer = 32768
        ''' <summary>
        ''' Length of the boot-mode device-info reply. The configuration handlers also use it as
        ''' their minimum reply length. Connect waits for more than this plus 3 bytes, that is, a
        ''' 15-byte reply.
        ''' </summary>
        Public Const SearchForDeviceResponseSize As SByte = 11
        ''' <summary>
        ''' Each firmware block is acknowledged by exactly this many bytes.
        ''' </summary>
        Public Const SendBlockResponseSize As SByte = 8
        ''' <summary>
        ''' Payload bytes per firmware block. The image is padded to a multiple of this size.
        ''' </summary>
        Public Const SendDataSize As Integer = 32
    End Structure

    ''' <summary>
    ''' Device response codes
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum ResponseCode
        NO_ERROR = 0
        ERROR_CONFIGURATOION = 248
        ERROR_CONFIG_PIC_MEMORY_PROBLEM = 249
        ERROR_BLOCK_NUMBER = 250
        ERROR_CRC = 251
        ERROR_COMMAND = 252
        ERROR_DEVICE_ADDRESS = 253
        ERROR_MESSAGE_SIZE = 254
        UNKNOWN_ERROR = 255
    End Enum

    ''' <summary>
    ''' Set to the status byte of a password rejection (245 or 246). A successful connect resets it
    ''' to 0, but only when messages are enabled.
    ''' </summary>
    Dim lastConnectionError As Byte = 0

#Region "USB Notifications"
    ''' <summary>
    ''' Standard Windows message and event codes for device arrival and removal.
    ''' </summary>
    Const WM_DEVICECHANGE As Integer = &H219
    Const DBT_DEVICEARRIVAL As Integer = &H8000
    Const DBT_DEVICEREMOVE As Integer = &H8004

    ''' <summary>
    ''' On arrival, refreshes the port list and reselects the port comPort already uses. On removal,
    ''' it acts only if the connect caption shows a live or pending connection and the port has
    ''' already closed. It then runs the connect handler, which either disconnects or sets the
    ''' cancel flag depending on the caption, and warns the user. Either way it refreshes the list.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If disableUsbNotifijation = False Then
            If m.Msg = WM_DEVICECHANGE Then
                If (m.WParam.ToInt32 = DBT_DEVICEARRIVAL) Then
                    comboPorts_DropDown(Nothing, Nothing)
                    ' FindStringExact matches the whole name, so COM10 is not taken for a missing
                    ' COM1.
                    Dim portNmbr As Integer = comboPorts.FindStringExact(comPort.PortName)
                    If portNmbr > -1 Then
                        comboPorts.SelectedIndex = portNmbr
                    End If
                ElseIf m.WParam.ToInt32 = DBT_DEVICEREMOVE Then
                    If btnConnectToDevice.Text = "Disconnect device" OrElse btnConnectToDevice.Text = "Cancel" Then
                        If comPort.IsOpen = False Then
                            btnConnectToDevice_Click(m, New System.EventArgs)
                            MessageBox.Show("Device is disconnected", "Usb device is disconected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                    comboPorts_DropDown(Nothing, Nothing)
                End If
            End If
        End If

        ' The base call runs for every message, so the form keeps its normal window behaviour.
        MyBase.WndProc(m)
    End Sub
#End Region

    ''' <summary>
    ''' Fills the parameter list and the address list, then applies the default settings. This order
    ''' is needed because DisplaySetting selects items that must already exist.
    ''' </summary>
    Public Sub New(ByVal _ProductCode As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ProductCode = _ProductCode
        Me.Text = frmMain.comboProducts.Text

        'Populate Com Speed Parameters in Device Configuration Tab
        ComboBoxComSpeedParameters.DisplayMember = "Key"
        ComboBoxComSpeedParameters.ValueMember = "Value"
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("8 bit data, 1 Stop, no parity", 2))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("7 bit data, 2 Stop, no parity", 5))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("8 bit data, 2 Stop, no parity", 6))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("7 bit data, 1 Stop, EVEN parity", 9))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("8 bit data, 1 Stop, EVEN parity", 10))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("7 bit data, 2 Stop, EVEN parity", 13))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("8 bit data, 2 Stop, EVEN parity", 14))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("7 bit data, 1 Stop, ODD parity", 17))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("8 bit data, 1 Stop, ODD parity", 18))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("7 bit data, 2 Stop, ODD parity", 21))
        ComboBoxComSpeedParameters.Items.Add(New KeyValuePair(Of String, Byte)("8 bit data, 2 Stop, ODD parity", 22))

        tabConfiguration.Visible = False

        ' The items are boxed Integers. DisplaySetting therefore converts the stored byte with
        ' CInt before setting SelectedItem, because a boxed Byte would not equal any of these
        ' items.
        For a = 1 To 7
            ComboBoxDeviceAddress.Items.Add(a)
        Next

        DefaultConfiguration()
    End Sub

    Private Sub DefaultConfiguration()
        ' The values are address 1, speed index 4 and parameter value 2, which is the "8 bit data,
        ' 1 Stop, no parity" entry.
        Dim defaultSetting() As Byte = New Byte() {1, 4, 2}
        DisplaySetting(defaultSetting)
    End Sub

    ''' <summary>
    ''' The files are read in order. A missing Manual.rtf or History.txt is reported and the
    ''' firmware and template lists are still filled.
    ''' </summary>
    Private Sub frmDisplayModule_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            txtManual.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Manual.rtf")
            txtHistory.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\History.txt", RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try

            ' Firmware images are named p{ProductCode}_v{version}.xhc in the product folder.
            ' btnUpdate_Click rebuilds this path from the chosen version.
            Dim Files As String() = System.IO.Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\", $"p{ProductCode}_v*.xhc", IO.SearchOption.TopDirectoryOnly)

            For Each file In Files
                ' Keeps the text after the last "v" in the full path and removes the extension.
                ' For example, "...\p300_v1.4.xhc" becomes "1.4".
                comboFirmware.Items.Add(Replace(Split(file, "v").Last, ".xhc", ""))
            Next

            loadTemplates()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closing errors are swallowed so the form can always close.
    ''' </summary>
    Private Sub frmDisplayModule_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If comPort.IsOpen Then
                comPort.Close()
            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the list from the ports present now but restores the previous text, even if that
    ''' port is gone. WndProc also calls this with Nothing arguments.
    ''' </summary>
    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown
        Dim selectedPort As String = comboPorts.Text

        comboPorts.Items.Clear()
        comboPorts.Items.AddRange(IO.Ports.SerialPort.GetPortNames)

        comboPorts.Text = selectedPort
    End Sub

    ''' <summary>
    ''' The same button starts an update and, while its caption reads "Cancel", requests
    ''' cancellation. A second click only sets OtkaziUpdate, which the running loop sees through
    ''' DoEvents.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If btnUpdate.Text = "Update firmware" Then
            If comboFirmware.Text = "" Then MsgBox("Please select firmware") : Exit Sub

            Me.Cursor = Cursors.WaitCursor
            OtkaziUpdate = False
            btnUpdate.Text = "Cancel"

            ' On a little-endian machine the first byte is the low byte. For example, product code
            ' 300 gives bytes 44 and 1, which are placed in frame positions 1 and 2.
            Dim ProductCodeInBytes = BitConverter.GetBytes(ProductCode)
            Try
                ComPortOpen()
                ' Sends a device-info frame with final byte 3. The code then pauses, refreshes the
                ' port list and calls ComPortOpen again, which reopens the port if it has closed
                ' in the meantime.
                ComPortWriteWithCrc(New Byte() {Protocol.StartByteBootMode, ProductCodeInBytes(0), ProductCodeInBytes(1), Protocol.GetDeviceInfo, 3})
                Thread.Sleep(1500)
                comboPorts_DropDown(Nothing, Nothing)
                Thread.Sleep(1500)
                ComPortOpen()

                ' This is up to 201 polls, each waiting 100 ms for an 11-byte reply, so about 20 s
                ' plus frame time. The bar counts down from 200. If no poll gets a reply, the loop
                ' ends with a failure message and the code after the Try closes the port.
                tmrFirmwareUpdate.Interval = 100
                ProgressBar1.Maximum = 200
                For idx = 0 To 200
                    ProgressBar1.Value = 200 - idx
                    lblCounter.Text = ProgressBar1.Value.ToString

                    ' Each poll asks for device info with final byte 1. ComPortWriteWithCrc
                    ' appends the CRC and discards stale input first.
                    ComPortWriteWithCrc(New Byte() {Protocol.StartByteBootMode, ProductCodeInBytes(0), ProductCodeInBytes(1), Protocol.GetDeviceInfo, 1})

                    tmrFirmwareUpdate.Enabled = True

                    ' pock dodeka ne provee so toj broj
                    Do
                        ' DoEvents lets the timer Tick and a cancel click run while this loop
                        ' waits.
                        Thread.Sleep(1)
                        My.Application.DoEvents()
                        If OtkaziUpdate Then
                            Me.Cursor = Cursors.Default
                            MsgBox("Update canceled!")
                            btnUpdate.Text = "Update firmware"
                            ClosePortDependFromConnectButton()
                            Exit Sub
                        End If
                    Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead < Protocol.SearchForDeviceResponseSize

                    tmrFirmwareUpdate.Enabled = False
                    ' A valid reply echoes the boot start byte and both product-code bytes,
                    ' carries the fixed values 5 and 129 in bytes 3 and 4, and has the CRC in
                    ' bytes 9 and 10.
                    If comPort.BytesToRead >= Protocol.SearchForDeviceResponseSize Then

                        Dim ReadBytes(comPort.BytesToRead - 1) As Byte
                        comPort.Read(ReadBytes, 0, comPort.BytesToRead)

                        Dim ResponseCrc = modFunkcii.fnCRC(ReadBytes.ToList, 0, 8)
                        If (Not (ReadBytes(0) = Protocol.StartByteBootMode) Or Not (ReadBytes(1) = ProductCodeInBytes(0)) Or Not (ReadBytes(2) = ProductCodeInBytes(1)) Or
                            Not (ReadBytes(3) = 5) Or Not (ReadBytes(4) = 129) Or
                            Not (ReadBytes(9) = ResponseCrc(0)) Or Not (ReadBytes(10) = ResponseCrc(1))) Then

                            Me.Cursor = Cursors.Default
                            MsgBox("Update failed!" & vbNewLine & "Incorrect product code - " & ReadBytes(1).ToString & "." & ReadBytes(2).ToString)
                            btnUpdate.Text = "Update firmware"
                            ClosePortDependFromConnectButton()
                            Exit Sub
                        End If

                        ' Reads the image for the version chosen in comboFirmware.
                        Dim fileData() = IO.File.ReadAllBytes($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\p{ProductCode}_v{comboFirmware.Text}.xhc")

                        ' copy file data to new array, in order to control last array index - to be divisible with FILE DATA SENT BY PACKET
                        Dim bytesToSend(fileData.Length - 1) As Byte
                        Array.ConstrainedCopy(fileData, 0, bytesToSend, 0, bytesToSend.Length)

                        Dim bytesToSendLengthBeforeCopy As Integer

                        ' Pads the image to whole 32-byte blocks with 0xFF. For a 1000-byte file,
                        ' 1000 Mod 32 is 8, so the array grows to (31 + 1) * 32 = 1024 bytes, and
                        ' bytes 1000 to 1023 become 255.
                        If bytesToSend.Length Mod 32 > 0 Then
                            bytesToSendLengthBeforeCopy = bytesToSend.Length
                            ReDim Preserve bytesToSend((bytesToSend.Length \ 32 + 1) * 32 - 1)

                            For I = bytesToSendLengthBeforeCopy To bytesToSend.Length - 1
                                bytesToSend(I) = 255
                            Next
                        End If


                        Dim ProgMemSize As Short = BitConverter.ToInt16(bytesToSend, 75)
                        Dim ProgStartAddress As Long = BitConverter.ToInt32(bytesToSend, 77)
                        ProgressBar1.Value = 0
                        ' The bar goes up by one per block, so one more than the block count keeps
                        ' it in range. A 1024-byte image gives 32 blocks and a maximum of 33.
                        ProgressBar1.Maximum = bytesToSend.Length \ Protocol.SendDataSize + 1

                        ' LoadAddress rises by 16 per 32-byte block. Starting at 32640, the first
                        ' eight blocks stay below 32768 and are sent with address bytes FF FF FF
                        ' FF. The ninth is sent with 32768, as bytes 00 80 00 00.
                        Dim LoadAddress As Integer = &H7F80
                        ' Each block reply may take up to 3 s.
                        tmrFirmwareUpdate.Interval = 3000

                        For CurrentFileLocation = 0 To bytesToSend.Length - 1 Step Protocol.SendDataSize
                            ' Clearing the input first means only this block's reply counts toward
                            ' the 8 bytes the wait loop expects.
                            comPort.DiscardInBuffer()
                            ProgressBar1.Value += 1

                            ' Makes DATA array
                            Dim WriteData() As Byte = New Byte() {Protocol.StartByteBootMode, ProductCodeInBytes(0), ProductCodeInBytes(1), 37, 2}

                            'Create Address
                            Array.Resize(WriteData, WriteData.Length + 4)
                            If LoadAddress < Protocol.FirmwareStartAddress Then
                                For addres = 0 To 3
                                    WriteData(WriteData.Length - 4 + addres) = &HFF
                                Next
                            Else
                                BitConverter.GetBytes(LoadAddress).CopyTo(WriteData, WriteData.Length - 4)
                            End If

                            Array.Resize(WriteData, WriteData.Length + Protocol.SendDataSize)
                            For SourceCounter = 0 To Protocol.SendDataSize - 1
                                If CurrentFileLocation + SourceCounter < bytesToSend.Length Then
                                    WriteData(WriteData.Length - Protocol.SendDataSize + SourceCounter) = bytesToSend(CurrentFileLocation + SourceCounter)
                                End If
                            Next

                            ' CRC
                            Dim CRCbytes() = modFunkcii.fnCRC(WriteData.ToList, 1, WriteData.Length - 1)
                            Array.Resize(WriteData, WriteData.Length + 2)
                            WriteData(WriteData.Length - 2) = CRCbytes(0)
                            WriteData(WriteData.Length - 1) = CRCbytes(1)

                            lblCounter.Text = ProgressBar1.Value.ToString

                            ' Writes data to device
                            comPort.Write(WriteData, 0, WriteData.Length)

                            ' Reads data from device
                            tmrFirmwareUpdate.Enabled = True
                            Do
                                My.Application.DoEvents()
                            Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead < Protocol.SendBlockResponseSize
                            tmrFirmwareUpdate.Enabled = False

                            ' Reads whatever arrived by the time the timer expired or 8 bytes were
                            ' present.
                            ReDim ReadBytes(comPort.BytesToRead - 1)
                            comPort.Read(ReadBytes, 0, comPort.BytesToRead)

                            Dim CRC = modFunkcii.fnCRC(ReadBytes.ToList, 0, ReadBytes.Length - 3)
                            ' The acknowledgement must be exactly 8 bytes. It must echo the start
                            ' byte and product code, carry SendBlock, 130 and 0 in bytes 3 to 5,
                            ' and have the CRC in bytes 6 and 7.
                            If (Not (ReadBytes.Length = Protocol.SendBlockResponseSize) Or Not (ReadBytes(0) = Protocol.StartByteBootMode) Or Not (ReadBytes(1) = ProductCodeInBytes(0)) Or Not (ReadBytes(2) = ProductCodeInBytes(1)) Or
                                Not (ReadBytes(3) = Protocol.SendBlock) Or Not (ReadBytes(4) = 130) Or Not (ReadBytes(5) = 0) Or
                                Not (ReadBytes(6) = CRC(0)) Or Not (ReadBytes(7) = CRC(1))) Then

                                Me.Cursor = Cursors.Default
                                MsgBox("Update failed!" & vbNewLine &
                                       "Incorrect response for data block " & CurrentFileLocation.ToString & "." & vbNewLine & Join(Array.ConvertAll(Of Byte, String)(ReadBytes, Function(x) Hex(x).ToString), ", "))
                                btnUpdate.Text = "Update firmware"
                                ClosePortDependFromConnectButton()
                                Exit Sub
                            Else
                                'check If Canceled
                                If OtkaziUpdate Then
                                    Me.Cursor = Cursors.Default
                                    MsgBox("Update canceled!")
                                    btnUpdate.Text = "Update firmware"
                                    ClosePortDependFromConnectButton()
                                    Exit Sub
                                End If
                            End If


                            LoadAddress += 16
                        Next

                        ' Closes the port only if the user had not connected. Notifications stay
                        ' off during the reset countdown so the port dropping away does not run
                        ' the disconnect path.
                        ClosePortDependFromConnectButton()
                        disableUsbNotifijation = True
                        Dim dialog As New DialogCounter("Please wait!", "Device will be reset, please wait to finish.", 10)
                        dialog.ShowDialog()
                        ' OK runs the connect handler, which also turns notifications back on at
                        ' its end. Cancel only tells the user to reconnect.
                        If dialog.DialogResult = Windows.Forms.DialogResult.OK Then
                            btnConnectToDevice_Click(sender, e)
                            MsgBox("Update finished.")
                        ElseIf dialog.DialogResult = Windows.Forms.DialogResult.Cancel Then
                            MsgBox("Update finished, not waited to reset device." & Environment.NewLine & "Please reconect device.")
                        End If
                        disableUsbNotifijation = False
                        ProgressBar1.Value = 0
                        btnUpdate.Text = "Update firmware"
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next idx
                ' Reached only when all 201 polls pass without an 11-byte reply.
                MsgBox("Update failed!" & vbNewLine & "No response from device.")
            Catch ex As Exception
                MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
            End Try
            btnUpdate.Text = "Update firmware"
            Me.Cursor = Cursors.Default

            ' The failure and exception paths close the port whatever the connect caption shows.
            If comPort.IsOpen = True Then
                comPort.Close()
            End If
        Else
            OtkaziUpdate = True
        End If
    End Sub

    ''' <summary>
    ''' The wait loops treat a disabled timer as a timeout. Because the loops pump messages with
    ''' DoEvents, this Tick can run while they are waiting.
    ''' </summary>
    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick
        tmrFirmwareUpdate.Enabled = False
    End Sub

    ''' <summary>
    ''' The caption drives a small state machine. connectToDeviceText starts connecting and changes
    ''' to "Cancel". A good reply changes it to "Disconnect device", and clicking that closes the
    ''' port.
    ''' </summary>
    Private Sub btnConnectToDevice_Click(sender As Object, e As EventArgs) Handles btnConnectToDevice.Click
        Select Case btnConnectToDevice.Text
            Case connectToDeviceText
                Cursor = Cursors.AppStarting
                OtkaziUpdate = False
                btnConnectToDevice.Text = "Cancel"

                Try
                    ' An already open port with the chosen name is reused; any other port is
                    ' closed and the chosen one opened.
                    If comboPorts.Text = comPort.PortName AndAlso comPort.IsOpen Then
                        '' do nothing
                    Else
                        If comPort.IsOpen Then comPort.Close()
                        comPort.PortName = comboPorts.Text
                        comPort.Open()
                    End If

                    ProgressBarConnect.Maximum = 100
                    tmrFirmwareUpdate.Interval = 100

                    ' The application-mode info request carries four 255 bytes where a device
                    ' address would go, so it does not depend on DeviceAddress. The CRC from fnCRC
                    ' is appended.
                    Dim WriteData As New List(Of Byte) From {Protocol.StartByteApplicationMode, 255, 255, 255, 255, Protocol.GetDeviceInfo, 1}
                    WriteData.AddRange(fnCRC(WriteData, 1, 0))

                    Dim arr As Byte() = WriteData.ToArray

                    ' This is up to 101 polls of 100 ms each. The bar counts down from 100.
                    For TryCounter = 0 To ProgressBarConnect.Maximum
                        ProgressBarConnect.Value = ProgressBarConnect.Maximum - TryCounter
                        comPort.DiscardInBuffer()

                        comPort.Write(arr, 0, arr.Length)

                        tmrFirmwareUpdate.Enabled = True

                        Do
                            Threading.Thread.Sleep(0)
                            My.Application.DoEvents()

                            If OtkaziUpdate Then
                                Cursor = Cursors.Default
                                Try
                                    comPort.Close()
                                Catch ex As Exception
                                    MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
                                End Try
                                If disableUsbNotifijation = False Then
                                    MsgBox("Connect is canceled!")
                                End If
                                btnConnectToDevice.Text = connectToDeviceText
                                Exit Sub
                            End If

                            ' An 11-byte reply is handled as a short status reply. Byte 7 equal to
                            ' 245 or 246 is a password rejection: the message is shown, the code
                            ' is stored, and OtkaziUpdate is set so the next pass closes the port
                            ' and exits.
                            If comPort.BytesToRead = 11 Then
                                Dim responseArr(10) As Byte
                                comPort.Read(responseArr, 0, 10)
                                Select Case responseArr(7)
                                    Case 245 ' = &HF5
                                        OtkaziUpdate = True
                                        If disableUsbNotifijation = False Then
                                            MsgBox("Please reconect the device." & Environment.NewLine & "Too many wrong password entires.")
                                        End If
                                        lastConnectionError = responseArr(7)
                                    Case 246 ' = &HF6
                                        OtkaziUpdate = True
                                        If disableUsbNotifijation = False Then
                                            MsgBox("Wrong password.")
                                        End If
                                        lastConnectionError = responseArr(7)

                                End Select
                            End If
                        Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead <= Protocol.SearchForDeviceResponseSize + 3

                        tmrFirmwareUpdate.Enabled = False

                        ' A full reply is 15 bytes. Bytes 1 to 4 are the device address, 7 and 8
                        ' the firmware version, 9 and 10 the hardware version, 11 and 12 the
                        ' product code, and 13 and 14 the CRC (low byte first).
                        If comPort.BytesToRead > Protocol.SearchForDeviceResponseSize + 3 Then
                            Dim ReadBytes(Protocol.SearchForDeviceResponseSize + 3) As Byte
                            comPort.Read(ReadBytes, 0, Protocol.SearchForDeviceResponseSize + 4)

                            Dim RecievedCrc As UInt16 = BitConverter.ToUInt16(ReadBytes, Protocol.SearchForDeviceResponseSize + 2)
                            If RecievedCrc <> BitConverter.ToUInt16(fnCRC(ReadBytes.ToList, 1, Protocol.SearchForDeviceResponseSize + 1), 0) Then
                                btnConnectToDevice.Text = connectToDeviceText
                                ' Exit Try continues after End Try, where the port is closed and
                                ' "Device is not connected" is shown.
                                Exit Try
                            End If

                            ' Low byte first: bytes 44 and 1 give 300, which must equal
                            ' ProductCode.
                            Dim deviceProductCode As UInt16 = BitConverter.ToUInt16(New Byte() {ReadBytes(11), ReadBytes(12)}, 0)
                            If (deviceProductCode <> ProductCode) Then
                                Cursor = Cursors.Default
                                MsgBox($"Connect is canceled!{vbNewLine}Incorrect product code: {deviceProductCode}")
                                btnConnectToDevice.Text = connectToDeviceText
                                Exit Sub
                            End If

                            ' The version is shown high byte first. Byte 8 = 1 and byte 7 = 3
                            ' display as "Firmware: 1.3".
                            LabelDeviceInfo.Text = $"Firmware: {ReadBytes(8)}.{ReadBytes(7)}, Hardware: {ReadBytes(10)}.{ReadBytes(9)}"
                            ' These four address bytes are the ones the configuration handlers put
                            ' in their frames and expect back.
                            Buffer.BlockCopy(ReadBytes, 1, DeviceAddress, 0, 4)

                            btnConnectToDevice.Text = "Disconnect device"

                            Cursor = Cursors.Default
                            If disableUsbNotifijation = False Then
                                MsgBox("Device connected")
                                lastConnectionError = 0
                            End If


                            Exit Sub
                        End If
                    Next
                Catch ex As Exception
                    MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
                End Try
                ' This point is reached after all polls fail, after a reply with a bad CRC or after
                ' an exception, and either way the port is closed.
                Try
                    comPort.Close()
                Catch ex As Exception
                    MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
                End Try

                MsgBox("Device is not connected")
                btnConnectToDevice.Text = connectToDeviceText
                Cursor = Cursors.Default

            ' Only sets the flag. The running connect loop sees it on its next DoEvents pass and
            ' closes the port.
            Case "Cancel"
                OtkaziUpdate = True

            Case "Disconnect device"
                btnConnectToDevice.Text = connectToDeviceText
                LabelDeviceInfo.Text = ""
                Try
                    comPort.Close()
                Catch ex As Exception
                    MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
                End Try

        End Select
        ' Every path that reaches the end turns notifications back on. Paths that leave through
        ' Exit Sub skip this.
        disableUsbNotifijation = False
    End Sub

    ''' <summary>
    ''' Writes the settings block and then sends a second frame. Each frame waits for an 11-byte
    ''' reply that must echo DeviceAddress, carry a valid CRC in bytes 9 and 10, and have 0 in
    ''' status byte 7. If no device is connected, it runs the connect handler first.
    ''' </summary>
    Private Sub btnSendConfig_Click(sender As Object, e As EventArgs) Handles btnSendConfig.Click
        Try
            If btnConnectToDevice.Text = connectToDeviceText Then
                btnConnectToDevice_Click(sender, e)
            End If

            Dim OtherData As Byte() = makeSettingsArray()

            ' The frame is the start byte, four address bytes, 34, 2, 0, the 32 settings bytes,
            ' and then the CRC: 40 bytes before the CRC.
            Dim WriteData As New List(Of Byte) From {Protocol.StartByteApplicationMode}
            WriteData.AddRange(DeviceAddress)
            WriteData.Add(34)
            WriteData.Add(2)
            WriteData.Add(0)

            For SourceCounter = 0 To 31
                WriteData.Add(OtherData(SourceCounter))
            Next
            WriteData.AddRange(fnCRC(WriteData, 1, 39))

            comPort.DiscardInBuffer()
            comPort.Write(WriteData.ToArray, 0, WriteData.Count)

            ' Waits up to 1 s for at least 11 bytes. The loop runs while 10 or fewer have arrived.
            tmrFirmwareUpdate.Interval = 1000
            tmrFirmwareUpdate.Enabled = True
            Do
                Threading.Thread.Sleep(0)
                My.Application.DoEvents()


            Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead <= Protocol.SearchForDeviceResponseSize - 1
            tmrFirmwareUpdate.Enabled = False
            'Check response
            If comPort.BytesToRead > Protocol.SearchForDeviceResponseSize - 1 Then

                Dim ReadBytes(Protocol.SearchForDeviceResponseSize - 1) As Byte
                comPort.Read(ReadBytes, 0, Protocol.SearchForDeviceResponseSize)

                ' Compares the four echoed address bytes with DeviceAddress as one 32-bit value.
                If Not (BitConverter.ToUInt32(ReadBytes, 1) = BitConverter.ToUInt32(DeviceAddress, 0)) Then
                    MsgBox("Device address does not match!")
                    Exit Sub
                End If


                Dim RecievedCrc As UInt16 = BitConverter.ToUInt16(ReadBytes, 9)
                If RecievedCrc <> BitConverter.ToUInt16(fnCRC(ReadBytes.ToList, 1, 8), 0) Then
                    MsgBox("CRC error, block ")
                    Exit Sub
                End If

                If ReadBytes(7) <> 0 Then
                    MsgBox("Error in response " & ReadBytes(7).ToString & ", " & ReadBytes(8).ToString & ", block ")
                    Exit Sub
                End If
            Else

                If comPort.BytesToRead > 0 Then
                    MsgBox("Incoplete response from device, received " & comPort.BytesToRead.ToString & " bytes")
                    Exit Sub
                Else
                    MsgBox("No response from device for block")
                    Exit Sub
                End If

            End If

            'Save config
            Dim WriteData2 As New List(Of Byte) From {Protocol.StartByteApplicationMode}
            WriteData2.AddRange(DeviceAddress)
            WriteData2.Add(1)
            WriteData2.Add(4)
            WriteData2.AddRange(fnCRC(WriteData2, 1, 6))

            comPort.DiscardInBuffer()
            comPort.Write(WriteData2.ToArray, 0, WriteData2.Count)

            tmrFirmwareUpdate.Interval = 2000
            tmrFirmwareUpdate.Enabled = True
            Do
                Threading.Thread.Sleep(0)
                My.Application.DoEvents()


            Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead <= Protocol.SearchForDeviceResponseSize - 1
            tmrFirmwareUpdate.Enabled = False
            'Check response
            If comPort.BytesToRead > Protocol.SearchForDeviceResponseSize - 1 Then

                Dim ReadBytes(Protocol.SearchForDeviceResponseSize - 1) As Byte
                comPort.Read(ReadBytes, 0, Protocol.SearchForDeviceResponseSize)

                If Not (BitConverter.ToUInt32(ReadBytes, 1) = BitConverter.ToUInt32(DeviceAddress, 0)) Then
                    MsgBox("Device address does not match!")
                    Exit Sub
                End If


                Dim RecievedCrc As UInt16 = BitConverter.ToUInt16(ReadBytes, 9)
                If RecievedCrc <> BitConverter.ToUInt16(fnCRC(ReadBytes.ToList, 1, 8), 0) Then
                    MsgBox("CRC error on Write config")
                    Exit Sub
                End If

                If ReadBytes(7) <> 0 Then
                    MsgBox("Error in Write config" & " response " & ReadBytes(7).ToString & ".")
                    Exit Sub
                End If
            Else

                If comPort.BytesToRead > 0 Then
                    MsgBox("Incoplete response from device on Write config, received " & comPort.BytesToRead.ToString & " bytes")
                    Exit Sub
                Else
                    MsgBox("No response from device for Write config")
                    Exit Sub
                End If

            End If
            MsgBox("Send configuration to device done.")
        Catch ex As System.IO.IOException
            Threading.Thread.Sleep(1000)
            ComPortIoExcetionReopen(sender, e)
        Catch ex As Exception
            MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Requests the settings block and reads the 42-byte reply in two stages. First come 11 bytes,
    ''' checked for the address echo. Then the remaining 31 bytes are checked against the CRC in
    ''' bytes 40 and 41.
    ''' </summary>
    Private Sub ButtonLoadFromDevice_Click(sender As Object, e As EventArgs) Handles ButtonLoadFromDevice.Click

        If btnConnectToDevice.Text = connectToDeviceText Then
            btnConnectToDevice_Click(sender, e)
        End If
        ' Holds 33 bytes. The 32 settings bytes fill it from index 0, and DisplaySetting reads
        ' only the first three.
        Dim OtherData(32) As Byte
        Try

            Dim WriteData As New List(Of Byte) From {Protocol.StartByteApplicationMode}
            WriteData.AddRange(DeviceAddress)
            WriteData.Add(Protocol.SendBlock)
            WriteData.Add(3)
            WriteData.Add(0)
            WriteData.AddRange(fnCRC(WriteData, 1, 7))

            comPort.DiscardInBuffer()
            comPort.Write(WriteData.ToArray, 0, WriteData.Count)


            tmrFirmwareUpdate.Interval = 500
            tmrFirmwareUpdate.Enabled = True
            Do
                Threading.Thread.Sleep(0)
                My.Application.DoEvents()
            Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead <= Protocol.SearchForDeviceResponseSize - 1
            tmrFirmwareUpdate.Enabled = False


            Dim ReadBytes(41) As Byte
            If comPort.BytesToRead > Protocol.SearchForDeviceResponseSize - 1 Then

                comPort.Read(ReadBytes, 0, Protocol.SearchForDeviceResponseSize)
                If Not (BitConverter.ToUInt32(ReadBytes, 1) = BitConverter.ToUInt32(DeviceAddress, 0)) Then
                    MsgBox("Device address does not match!")
                    Exit Sub
                End If

                ' A reply with 3 in byte 5 is reported as an error, showing bytes 7 and 8.
                If ReadBytes(5) = 3 Then
                    MsgBox("Error in response " & ReadBytes(7).ToString & ", " & ReadBytes(8).ToString & ", block ")
                    Exit Sub
                End If
            Else
                If comPort.BytesToRead > 0 Then
                    MsgBox("Incoplete response from device, received " & comPort.BytesToRead.ToString & " bytes for block")
                Else
                    MsgBox("No response from device for block ")
                End If
                Exit Sub
            End If

            ' Re-arms the timer with the same 500 ms interval to wait for the rest of the reply.
            tmrFirmwareUpdate.Enabled = True
            Do
                Threading.Thread.Sleep(0)
                My.Application.DoEvents()
            Loop While tmrFirmwareUpdate.Enabled = True AndAlso comPort.BytesToRead <= 30
            tmrFirmwareUpdate.Enabled = False

            If comPort.BytesToRead > 30 Then

                ' Appends the remaining 31 bytes after the first 11, so the settings sit at bytes
                ' 8 to 39 of the whole reply.
                comPort.Read(ReadBytes, 11, 31)

                Dim RecievedCrc As UInt16 = BitConverter.ToUInt16(ReadBytes, 40)
                If RecievedCrc <> BitConverter.ToUInt16(fnCRC(ReadBytes.ToList, 1, 39), 0) Then
                    MsgBox("CRC error, block ")
                    Exit Sub
                End If

                Buffer.BlockCopy(ReadBytes, 8, OtherData, 0, 32)

            Else
                ' Adds the 11 bytes already read, so the message gives the total received.
                MsgBox($"Incoplete response from device, received {comPort.BytesToRead + 11} bytes for block ")
                Exit Sub

            End If
            DisplaySetting(OtherData)
            MsgBox("Configuration is loaded.")
        Catch ex As Exception
            MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A template is a text file of tag lines. The line after "&lt;Settings&gt;" holds the
    ''' comma-separated settings bytes, and the lines between "&lt;Description&gt;" and
    ''' "&lt;Description End&gt;" hold the description.
    ''' </summary>
    Private Sub btnLoadTemplate_Click(sender As Object, e As EventArgs) Handles btnLoadTemplate.Click
        Try
            If ComboBoxTemplates.Text.Length = 0 Then
                MsgBox("Select template!")
                Exit Sub
            End If

            Dim templateContent = IO.File.ReadAllLines($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Templates\{ComboBoxTemplates.Text}.template")
            ' If "<Settings>" is missing, FindIndex gives -1 and the index becomes 0. The first
            ' line is then parsed, CByte fails on it, and the Catch shows the error. A value
            ' outside 0 to 255 fails the same way.
            Dim startSettingsLine As Integer = Array.FindIndex(templateContent, Function(s) s = "<Settings>") + 1
            Dim settings As String() = Split(templateContent(startSettingsLine), ",")
            Dim byteSettings As Byte() = Array.ConvertAll(Of String, Byte)(settings, Function(i) CByte(i))
            'Show settings info to DisplayModule
            DisplaySetting(byteSettings)

            TextBoxTemplateDesc.Clear()
            Dim startDescriptionLine As Integer = Array.FindIndex(templateContent, Function(s) s = "<Description>") + 1
            Dim endDescriptionLine As Integer = Array.FindIndex(templateContent, Function(s) s = "<Description End>")
            ' Missing description tags give start 0 and end -1, so no lines are added.
            If startDescriptionLine < endDescriptionLine Then
                For line = startDescriptionLine To endDescriptionLine - 1
                    TextBoxTemplateDesc.AppendText(templateContent(line) & vbNewLine)
                Next
            End If

            MsgBox("Template is loaded.")
        Catch ex As Exception
            MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    Private Sub btnSaveTemplate_Click(sender As Object, e As EventArgs) Handles btnSaveTemplate.Click
        Try
            If ComboBoxTemplates.Text.Length = 0 Then
                MsgBox("Select template!")
                Exit Sub
            End If
            ' Overwriting needs a Yes answer.
            If MsgBox($"Overwrite template {ComboBoxTemplates.Text}?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            Dim path As String = $"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Templates\{ComboBoxTemplates.Text}.template"
            Dim templateToString As List(Of String)

            ' Writes the same layout btnLoadTemplate_Click reads. A multi-line description is
            ' written with its own line breaks, so loading reads it back line by line.
            templateToString = New List(Of String) From {"<Template Version>", "1", "<Template Version End>", "<Device Product Code>", ProductCode.ToString, "<Device Product Code End>", "<Description>", TextBoxTemplateDesc.Text, "<Description End>", "<Settings>"}

            'Add Settings and Full Parameters of MTP
            templateToString.Add(Join(Array.ConvertAll(Of Byte, String)(makeSettingsArray(), Function(x) x.ToString), ","))

            templateToString.Add("<Settings End>")

            'First delete the file before save new file,
            IO.File.Delete(path)

            Using templateFile As System.IO.StreamWriter = System.IO.File.CreateText(path)
                For i = 0 To templateToString.Count - 1
                    templateFile.WriteLine(templateToString(i))
                Next
            End Using
            loadTemplates()
            MsgBox("Template is saved.")
        Catch ex As Exception
            MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    Private Sub ButtonTemplateNew_Click(sender As Object, e As EventArgs) Handles ButtonTemplateNew.Click
        Try
            ' When the description is empty or still the default text, Cancel stops the save and
            ' Yes moves focus to the box and stops. Only No continues without a description.
            If TextBoxTemplateDesc.Text = DescriptionDefaultText OrElse TextBoxTemplateDesc.TextLength = 0 Then
                Select Case MsgBox("Do you want to add template description?", MsgBoxStyle.YesNoCancel)
                    Case MsgBoxResult.Cancel
                        Exit Sub
                    Case MsgBoxResult.Yes
                        Me.ActiveControl = TextBoxTemplateDesc
                        TextBoxTemplateDesc.Focus()
                        TextBoxTemplateDesc.SelectAll()
                        Exit Sub
                End Select
            End If


            Dim templateName As String = InputBox("Enter template name")
            ' InputBox returns an empty string when the user cancels, which ends the save here.
            If templateName.Length = 0 Then Exit Sub
            Dim path As String = $"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Templates\{templateName}.template"

            ' New templates never overwrite; btnSaveTemplate_Click is the overwrite path.
            If IO.File.Exists(path) Then
                MsgBox("Template with the same name already exists!")
                Exit Sub
            End If

            Dim templateToString As List(Of String)

            templateToString = New List(Of String) From {"<Template Version>", "1", "<Template Version End>", "<Device Product Code>", ProductCode.ToString, "<Device Product Code End>", "<Description>", TextBoxTemplateDesc.Text, "<Description End>", "<Settings>"}

            'Add Settings and Full Parameters of MTP
            templateToString.Add(Join(Array.ConvertAll(Of Byte, String)(makeSettingsArray(), Function(x) x.ToString), ","))

            templateToString.Add("<Settings End>")

            Using templateFile As System.IO.StreamWriter = System.IO.File.CreateText(path)
                For i = 0 To templateToString.Count - 1
                    templateFile.WriteLine(templateToString(i))
                Next
            End Using

            loadTemplates()

            MsgBox("Template is saved.")

        Catch ex As Exception
            MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    Private Sub ButtonDeleteTemplate_Click(sender As Object, e As EventArgs) Handles ButtonDeleteTemplate.Click
        Try
            If ComboBoxTemplates.Text.Length = 0 Then
                MsgBox("Select template!")
                Exit Sub
            End If

            If MsgBox($"Delete template {ComboBoxTemplates.Text}?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            IO.File.Delete($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Templates\{ComboBoxTemplates.Text}.template")

            loadTemplates()
            MsgBox("Template is deleted.")

        Catch ex As Exception
            MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the first three bytes of a settings array to the controls. SelectedIndex must be
    ''' within the speed list, or the assignment throws. A parameter byte with no matching item
    ''' selects Nothing, which clears that box.
    ''' </summary>
    Public Sub DisplaySetting(ByRef SettingList() As Byte)

        ComboBoxDeviceAddress.SelectedItem = CInt(SettingList(ByteOrder.DeviceAddress))

        ComboBoxComSpeedIndex.SelectedIndex = SettingList(ByteOrder.ComSpeedIndex)

        ComboBoxComSpeedParameters.SelectedItem = FindItemFromComboBoxByValue(ComboBoxComSpeedParameters, SettingList(ByteOrder.ComSpeedParameters))

    End Sub

    ''' <summary>
    ''' Builds the 32-byte block sent to the device and written to templates. Only the first three
    ''' positions are filled and the rest stay 0. It expects an entry to be selected in each of the
    ''' three boxes.
    ''' </summary>
    Public Function makeSettingsArray() As Byte()
        Dim Output(31) As Byte

        Output(ByteOrder.DeviceAddress) = CByte(ComboBoxDeviceAddress.SelectedItem)
        Output(ByteOrder.ComSpeedIndex) = ComboBoxComSpeedIndex.SelectedIndex
        Output(ByteOrder.ComSpeedParameters) = CType(ComboBoxComSpeedParameters.SelectedItem, KeyValuePair(Of String, Byte)).Value

        Return Output
    End Function

    ''' <summary>
    ''' Lists the template names without their extension. A missing Templates folder leaves the list
    ''' empty.
    ''' </summary>
    Public Sub loadTemplates()
        ComboBoxTemplates.Items.Clear()
        Dim directory = $"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Templates"

        If IO.Directory.Exists(directory) Then
            Dim Files As String() = System.IO.Directory.GetFiles(directory, "*.template", IO.SearchOption.TopDirectoryOnly)

            For Each file In Files
                ComboBoxTemplates.Items.Add(Replace(IO.Path.GetFileName(file), ".template", ""))
            Next
        End If
    End Sub

    Private Sub ButtonDefaultConfiguration_Click(sender As Object, e As EventArgs) Handles ButtonDefaultConfiguration.Click
        DefaultConfiguration()
    End Sub

#Region "Functions"

    ''' <summary>
    ''' Returns False when no port name is chosen. Otherwise it switches comPort to the chosen name,
    ''' closing the old port if open, and tries to open it, swallowing errors. The caller learns the
    ''' outcome only from the return value.
    ''' </summary>
    Private Function ComPortOpen() As Boolean
        If String.IsNullOrEmpty(comboPorts.Text) Then
            Return False
        Else
            If comboPorts.Text <> comPort.PortName Then
                If (comPort.IsOpen) Then
                    Try
                        comPort.DiscardOutBuffer()
                        comPort.DiscardInBuffer()
                        comPort.Close()
                    Catch ex As Exception

                    End Try
                End If
                comPort.PortName = comboPorts.Text
            End If

            If Not comPort.IsOpen Then
                Try
                    comPort.Open()
                Catch ex As Exception
                    '''do nothing
                End Try
            End If
            Return comPort.IsOpen
        End If
    End Function

    ''' <summary>
    ''' Marks the device as not connected, closes the port, and shows a 9-second reset countdown
    ''' while notifications are off. On OK it reconnects through the connect handler. Both outcomes
    ''' report the configuration as sent.
    ''' </summary>
    Private Sub ComPortIoExcetionReopen(sender As Object, e As EventArgs)
        disableUsbNotifijation = True
        Cursor = Cursors.AppStarting
        Try
            btnConnectToDevice.Text = connectToDeviceText

            If comPort.IsOpen Then
                Try
                    comPort.DiscardInBuffer()
                    comPort.DiscardOutBuffer()
                    comPort.Close()
                Catch ex As Exception

                End Try
            End If
            Dim dialog As New DialogCounter("Please wait!", "Device will be reset, please wait to finish.", 9)
            dialog.ShowDialog()
            If dialog.DialogResult = Windows.Forms.DialogResult.OK Then
                btnConnectToDevice_Click(sender, e)
                MsgBox("Send configuration to device done.")
            ElseIf dialog.DialogResult = Windows.Forms.DialogResult.Cancel Then
                MsgBox($"Send configuration to device done, not waited to reset device.{Environment.NewLine}Please wait until hear beep from device.")
            End If
            disableUsbNotifijation = False

        Catch ex As Exception
            MsgBox(DateAndTime.Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
        disableUsbNotifijation = False
        Cursor = Cursors.Default
    End Sub
#End Region


    ''' <summary>
    ''' Array.Resize gives this local variable a new array, so the caller's array is left unchanged.
    ''' Two CRC bytes are appended, and stale input is discarded so the following wait sees only the
    ''' reply.
    ''' </summary>
    Private Sub ComPortWriteWithCrc(bytesToWrite() As Byte)
        Dim CRCbytes() = modFunkcii.fnCRC(bytesToWrite.ToList, 1, bytesToWrite.Length - 1)
        Array.Resize(bytesToWrite, bytesToWrite.Length + 2)
        bytesToWrite(bytesToWrite.Length - 2) = CRCbytes(0)
        bytesToWrite(bytesToWrite.Length - 1) = CRCbytes(1)
        comPort.DiscardInBuffer()
        comPort.Write(bytesToWrite, 0, bytesToWrite.Length)
    End Sub

    ''' <summary>
    ''' Closes the port only when the connect caption shows no connection. That way a connection the
    ''' user opened survives an update or a failure.
    ''' </summary>
    Private Sub ClosePortDependFromConnectButton()
        If btnConnectToDevice.Text = connectToDeviceText Then
            Try
                comPort.DiscardInBuffer()
                comPort.DiscardInBuffer()
                comPort.Close()
            Catch ex As Exception
                ''do nothing
            End Try
        End If
    End Sub

#Region "Helper Functions"

    ''' <summary>
    ''' Returns the first item whose byte value matches, or Nothing if none does. Every item must be
    ''' a KeyValuePair(Of String, Byte), or the cast throws.
    ''' </summary>
    Private Function FindItemFromComboBoxByValue(cb As ComboBox, value As Byte) As Object
        Dim itemToReturn As Object = Nothing
        For i As Integer = 0 To cb.Items.Count - 1
            If CType(cb.Items(i), KeyValuePair(Of String, Byte)).Value = value Then
                itemToReturn = cb.Items(i)
                Exit For
            End If
        Next

        Return itemToReturn
    End Function

#End Region

End Class
