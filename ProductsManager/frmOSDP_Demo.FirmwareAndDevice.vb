' Provides a device demo form for one product. On load it shows the product's manual and history
' and lists the firmware files found for it. Over one shared serial port it can flash firmware in
' 256-byte blocks, look for a device and check its product code and checksum, and send a
' configuration in five 32-byte blocks followed by a write command. Every serial wait loop uses
' tmrFirmwareUpdate as a one-shot timeout and calls DoEvents, so a second click on the same button
' can set OtkaziUpdate and stop the loop. The connect step fills DeviceAddress, and sending the
' configuration depends on it. The remaining handlers keep paired combo boxes, track bars and
' labels in step.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions ' za RegEx 


Partial Public Class frmOSDP_Demo
    Inherits Form

    ''' <summary>
    ''' Each of the two Try blocks reports its own failure and the load goes on, so a missing manual
    ''' does not prevent the firmware list from filling.
    ''' </summary>
    Private Sub frmDisplayModule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            txtManual.LoadFile(String.Format("{0}\Products\{1}\Manual.rtf", My.Application.Info.DirectoryPath, ProductCode))
            txtHistory.LoadFile(String.Format("{0}\Products\{1}\History.txt", My.Application.Info.DirectoryPath, ProductCode), RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            ' Matching files are named p{code}_v*.xhc, and each list item is the text after the
            ' last "v" of the full path with ".xhc" removed. For example, ...\p12_v1.3.xhc becomes
            ' "1.3". btnUpdate_Click uses that text to rebuild the same file name.
            For Each s As String In Directory.GetFiles(String.Format("{0}\Products\{1}\", My.Application.Info.DirectoryPath, ProductCode), String.Format("p{0}_v*.xhc", ProductCode), SearchOption.TopDirectoryOnly)
                comboFirmware.Items.Add(Replace(Split(s, "v").Last, ".xhc", ""))
            Next

            loadTemplates()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Both combo boxes are attached to the card handler, which reads only ComboBoxCardWiegand.
        ' FormClosing detaches the same pair.
        AddHandler ComboBoxCardWiegand.SelectedIndexChanged, AddressOf ComboBoxCardWiegand_SelectedIndexChanged
        AddHandler ComboLEDInput.SelectedIndexChanged, AddressOf ComboBoxCardWiegand_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Exceptions are swallowed so that closing the form always goes ahead, even if detaching the
    ''' handlers or closing the port fails.
    ''' </summary>
    Private Sub frmDisplayModule_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            RemoveHandler ComboBoxCardWiegand.SelectedIndexChanged, AddressOf ComboBoxCardWiegand_SelectedIndexChanged
            RemoveHandler ComboLEDInput.SelectedIndexChanged, AddressOf ComboBoxCardWiegand_SelectedIndexChanged

            If comPort.IsOpen = True Then comPort.Close()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The port list is re-read every time the list drops down. The saved text is put back after
    ''' Items.Clear, so the chosen port name survives even when it is no longer listed.
    ''' </summary>
    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown
        Dim tmp As String = comboPorts.Text
        comboPorts.Items.Clear()
        comboPorts.Items.AddRange(SerialPort.GetPortNames())
        comboPorts.Text = tmp
    End Sub

    ''' <summary>
    ''' The button text doubles as the state. "Update firmware" starts a run, and any other text
    ''' (the "Cancel" shown during a run) only sets OtkaziUpdate, which the running loop below polls
    ''' through DoEvents.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If btnUpdate.Text = "Update firmware" Then

            If comboFirmware.Text = "" Then : MsgBox("Please select firmware") : Exit Sub : End If
            Me.Cursor = Cursors.WaitCursor
            OtkaziUpdate = False
            btnUpdate.Text = "Cancel"

            Try

                ' The port is reopened only when the selected name differs from the open port's
                ' name or the port is closed. This lets repeated runs reuse an open connection.
                If comboPorts.Text <> comPort.PortName OrElse Not comPort.IsOpen Then
                    If comPort.IsOpen Then comPort.Close()
                    comPort.PortName = comboPorts.Text
                    comPort.Open()
                End If
                ' The handshake makes up to 201 attempts, each waiting up to 100 ms, so about 20
                ' seconds in total. The progress bar counts down from 200 to 0 to show the
                ' attempts left.
                tmrFirmwareUpdate.Interval = 100
                ProgressBar1.Maximum = 200

                'clear serial port buffer, start firmware
                For i = 0 To 200

                    ProgressBar1.Value = 200 - i
                    lblCounter.Text = ProgressBar1.Value.ToString

                    ' Stale input is dropped before each 4-byte request, so the byte count tested
                    ' below belongs only to the reply to this attempt.
                    comPort.DiscardInBuffer()
                    comPort.Write(New Byte() {&H55, &H55, &H55, &H11}, 0, 4)

                    ' The timer acts as a timeout: its Tick disables it. The loop ends on timeout,
                    ' on more than 5 received bytes, or on cancel.
                    tmrFirmwareUpdate.Enabled = True
                    Do
                        Thread.Sleep(1)
                        My.Application.DoEvents()

                        If OtkaziUpdate Then
                            Me.Cursor = Cursors.Default
                            MsgBox("Update canceled!")
                            btnUpdate.Text = "Update firmware"
                            Exit Sub
                        End If

                    Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 5
                    tmrFirmwareUpdate.Enabled = False

                    ' A reply of at least 6 bytes ends the handshake. Only its first byte is
                    ' checked, against ProductCode, and anything else aborts with that byte in the
                    ' message.
                    If comPort.BytesToRead > 5 Then

                        Dim by(5) As Byte
                        comPort.Read(by, 0, 6)

                        If by(0) <> ProductCode Then
                            Me.Cursor = Cursors.Default
                            MsgBox("Update failed!" & vbCrLf & "Incorrect product code - " & by(0).ToString)
                            btnUpdate.Text = "Update firmware"
                            Exit Sub
                        End If

                        ' The first 16 bytes of the firmware file are skipped. Because the array's
                        ' upper bound is ff.Length - 17, data gets exactly ff.Length - 16 bytes. A
                        ' 16-byte file gives an empty payload, so no block is sent, only the final
                        ' frame.
                        Dim ff() As Byte = File.ReadAllBytes(String.Format("{0}\Products\{1}\p{2}_v{3}.xhc", My.Application.Info.DirectoryPath, ProductCode, ProductCode, comboFirmware.Text))
                        Dim data(ff.Length - 17) As Byte
                        Array.ConstrainedCopy(ff, 16, data, 0, data.Length)

                        'PADD data
                        If data.Length Mod 256 > 0 Then
                            ' Padding example: 1000 payload bytes give 1000 \ 256 + 1 = 4 blocks,
                            ' so the array grows to 1024 bytes and bytes 1000 to 1023 are set to
                            ' &HFF.
                            Dim cnt As Integer = data.Length
                            ReDim Preserve data((data.Length \ 256 + 1) * 256 - 1)
                            For n = cnt To data.Length - 1
                                data(n) = &HFF
                            Next
                        End If

                        ProgressBar1.Value = 0
                        ' The maximum is the block count plus one, so the single increment per
                        ' block can never exceed it. For 1024 bytes: 4 blocks, maximum 5.
                        ProgressBar1.Maximum = data.Length \ 256 + 1

                        ' The address starts at &H1800 and advances by &H80 for each 256-byte
                        ' block sent. Each block gets a 3-second reply timeout.
                        Dim addr As Integer = &H1800
                        tmrFirmwareUpdate.Interval = 3000

                        For j = 0 To data.Length - 1 Step 256

                            Thread.Sleep(5)

                            comPort.DiscardInBuffer()
                            ProgressBar1.Value += 1
                            lblCounter.Text = ProgressBar1.Value.ToString
                            ' Each frame is 262 bytes: two header bytes, the four-byte address
                            ' from BitConverter in the machine's byte order, then 256 payload
                            ' bytes starting at j.
                            comPort.Write(New Byte() {&H55, CByte(ProductCode)}, 0, 2) 'posalji komanda za update fw ('U')
                            comPort.Write(BitConverter.GetBytes(addr), 0, 4) 'posalji adresa
                            comPort.Write(data, j, 256) 'podatoci

                            tmrFirmwareUpdate.Enabled = True
                            Do
                                My.Application.DoEvents()
                            Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 3
                            tmrFirmwareUpdate.Enabled = False

                            ' Only a count of exactly 4 bytes is accepted as success; their values
                            ' are not examined. A timeout with fewer bytes, or a longer reply,
                            ' aborts and lists whatever bytes arrived.
                            If comPort.BytesToRead <> 4 Then
                                Dim b(comPort.BytesToRead - 1) As Byte
                                comPort.Read(b, 0, comPort.BytesToRead)

                                Me.Cursor = Cursors.Default
                                MsgBox("Update failed!" & vbCrLf & "Incorrect response for data block " & j.ToString & "." & vbCrLf & Join(Array.ConvertAll(b, Function(x) x.ToString), ", "))
                                btnUpdate.Text = "Update firmware"
                                Exit Sub
                            End If

                            addr += &H80

                        Next

                        ' After the last block, a 4-byte frame with &HFF, &HFF where the address
                        ' would go is sent. The 100 ms pause gives it time to go out before the
                        ' message box.
                        Thread.Sleep(5)
                        comPort.DiscardInBuffer()
                        comPort.Write(New Byte() {&H55, CByte(ProductCode), &HFF, &HFF}, 0, 4)
                        Thread.Sleep(100)

                        MsgBox("Update finished!")
                        ProgressBar1.Value = 0
                        btnUpdate.Text = "Update firmware"
                        Me.Cursor = Cursors.Default
                        Exit Sub

                    End If

                Next
                ' Reached only when all 201 handshake attempts time out without more than 5 bytes
                ' arriving.
                MsgBox("Update failed!" & vbCrLf & "No response from device.")

            Catch ex As Exception
                MsgBox(Now.TimeOfDay.ToString() + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
            End Try

            ' This is reached when all attempts pass without a reply, or after an exception. Both
            ' have shown their message, and the button is reset.
            btnUpdate.Text = "Update firmware"
            Me.Cursor = Cursors.Default

        Else
            OtkaziUpdate = True
        End If
    End Sub

    ''' <summary>
    ''' Disabling the timer in its own Tick makes it fire once. Each wait loop reads Enabled = False
    ''' as its timeout.
    ''' </summary>
    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick
        tmrFirmwareUpdate.Enabled = False
    End Sub

    ''' <summary>
    ''' Accepts only the digits 0 to 9 (codes 48 to 57) and backspace (8). Setting Handled to True
    ''' discards any other key.
    ''' </summary>
    Private Sub TextBoxMasterCode_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim KeyAscii As Integer
        KeyAscii = Asc(e.KeyChar)
        e.Handled = Not ((KeyAscii > 47 And KeyAscii < 58) Or KeyAscii = 8)
    End Sub

#Region "LED Configuration"
    ''' <summary>
    ''' Each combo box and its track bar set each other. The exchange stops because assigning the
    ''' value a control already holds raises no further change event. The index must stay within the
    ''' track bar's range.
    ''' </summary>
    Private Sub ComboBoxGreenLevel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxGreenLevel.SelectedIndexChanged, ComboBoxGreenLevel.SelectedValueChanged
        TrackBarGreen.Value = ComboBoxGreenLevel.SelectedIndex
    End Sub

    Private Sub TrackBarGreen_ValueChanged(sender As Object, e As EventArgs) Handles TrackBarGreen.ValueChanged
        ' The track bar value becomes the green channel, so it must stay between 0 and 255 or
        ' FromArgb throws.
        TrackBarGreen.BackColor = Color.FromArgb(0, TrackBarGreen.Value, 0)
        ComboBoxGreenLevel.SelectedIndex = TrackBarGreen.Value
    End Sub

    Private Sub ComboBoxRedLevel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRedLevel.SelectedIndexChanged
        TrackBarRed.Value = ComboBoxRedLevel.SelectedIndex
    End Sub

    Private Sub TrackBarRed_ValueChanged(sender As Object, e As EventArgs) Handles TrackBarRed.ValueChanged
        ' Same pairing as green, using the red channel. The value must also stay between 0 and
        ' 255.
        TrackBarRed.BackColor = Color.FromArgb(TrackBarRed.Value, 0, 0)
        ComboBoxRedLevel.SelectedIndex = TrackBarRed.Value
    End Sub

    Private Sub ComboBoxBuzzerLevel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBuzzerLevel.SelectedIndexChanged
        TrackBarBuzzerLevel.Value = ComboBoxBuzzerLevel.SelectedIndex
    End Sub

    ''' <summary>
    ''' The buzzer pair is synchronised the same way but has no colour feedback.
    ''' </summary>
    Private Sub TrackBarBuzzerLevel_ValueChanged(sender As Object, e As EventArgs) Handles TrackBarBuzzerLevel.ValueChanged
        ComboBoxBuzzerLevel.SelectedIndex = TrackBarBuzzerLevel.Value
    End Sub

#End Region

#Region "General Configuration"
    ''' <summary>
    ''' Mode index 0, 1 or 2 enables exactly one of the three tab pages. An index of -1 (no
    ''' selection) disables all three.
    ''' </summary>
    Private Sub ComboMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMode.SelectedIndexChanged
        TabControlConfiguration.TabPages("TabPageOSDP").Enabled = ComboBoxMode.SelectedIndex = 0
        TabControlConfiguration.TabPages("TabPageWS").Enabled = ComboBoxMode.SelectedIndex = 1
        TabControlConfiguration.TabPages("TabPageWiegand").Enabled = ComboBoxMode.SelectedIndex = 2
    End Sub

    Private Sub CheckBox125KHz_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox125KHz.CheckedChanged
        FlowLayoutPanel125KHz.Enabled = CheckBox125KHz.Checked
    End Sub

    ''' <summary>
    ''' Shared by both radio buttons. When neither is checked, the enabled state of both combo boxes
    ''' is left unchanged.
    ''' </summary>
    Private Sub RadioButtonEmOrRadioButtonHid_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonEM.CheckedChanged, RadioButtonHID.CheckedChanged
        If RadioButtonEM.Checked Then
            ComboBoxHidCompatible.Enabled = False
            ComboBoxEM400.Enabled = True
        ElseIf RadioButtonHID.Checked Then
            ComboBoxHidCompatible.Enabled = True
            ComboBoxEM400.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lets through only hexadecimal digits in either case, plus backspace.
    ''' </summary>
    Private Sub TextBoxOSDPSCBK_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim KeyAscii As Integer
        KeyAscii = Asc(e.KeyChar)
        'allow numbers, letters a-f, capital letters A-F and backspace
        e.Handled = (KeyAscii < 48 Or KeyAscii > 57) AndAlso (KeyAscii < 65 Or KeyAscii > 70) AndAlso (KeyAscii < 97 Or KeyAscii > 102) AndAlso KeyAscii <> 8
    End Sub

#End Region

#Region "Wiegand Configuration"
    ''' <summary>
    ''' Card and PIN output panels appear only in mode 0. PIN length uses the same rule as
    ''' ComboBoxPINWiegand_SelectedIndexChanged, so both handlers must change together.
    ''' </summary>
    Private Sub ComboBoxWiegandMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxWiegandMode.SelectedIndexChanged
        ComboBoxPINWiegand.Enabled = ComboBoxWiegandMode.SelectedIndex = 0
        FlowLayoutPanelCardOutput.Visible = ComboBoxWiegandMode.SelectedIndex = 0
        FlowLayoutPanelPINOutput.Visible = ComboBoxWiegandMode.SelectedIndex = 0
        ComboBoxPINLength.Enabled = ComboBoxWiegandMode.SelectedIndex <> 0 OrElse ComboBoxPINWiegand.SelectedIndex >= 3
    End Sub

#Region "Card and LED Wiegand configuration"
    ''' <summary>
    ''' SelectedValue must convert to a Byte. Plain formats label all bits as data. Parity formats
    ''' read the number from the display text, so 26 gives "Parity bit 26", "Parity bit 1" and "Card
    ''' data bits 2-25". For 31, 33 or any value not listed, the labels keep their previous text.
    ''' </summary>
    Private Sub ComboBoxCardWiegand_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim x As Byte = CByte(ComboBoxCardWiegand.SelectedValue)
        Select Case x
            Case 24, 32, 40, 56
                Dim i As Integer = CInt(ComboBoxCardWiegand.SelectedValue)
                LabelParity1.Text = ""
                LabelParity2.Text = ""
                LabelCardData.Text = "Card data bits 1-" & i.ToString
            Case 26, 30, 34, 42, 58
                Dim i As Integer = CInt(ComboBoxCardWiegand.Text)
                LabelParity1.Text = "Parity bit " & i.ToString
                LabelParity2.Text = "Parity bit 1"
                LabelCardData.Text = "Card data bits 2-" & (i - 1).ToString
            Case 0
                LabelParity1.Text = ""
                LabelParity2.Text = ""
                LabelCardData.Text = "Card data Auto"
            Case 31, 33
        End Select
    End Sub

    ''' <summary>
    ''' Fires when ComboBuzzerInput changes but reads ComboBoxPINWiegand. Indexes 0 to 2 give key
    ''' bits 1-4, 1-6 and 1-8 (index * 2 + 4). Higher indexes take the bit count from the display
    ''' text. For example, a parity entry showing 34 yields data bits 2-33.
    ''' </summary>
    Private Sub ComboBoxPINSitelength_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBuzzerInput.SelectedIndexChanged
        Select Case ComboBoxPINWiegand.SelectedIndex
            Case 0 To 2
                LabelParity3.Text = ""
                LabelParity4.Text = ""
                LabelPINData.Text = "Key bits 1-" & (ComboBoxPINWiegand.SelectedIndex * 2 + 4).ToString
            Case 3, 6, 8, 10
                Dim i As Integer = CInt(ComboBoxPINWiegand.Text)
                LabelParity3.Text = ""
                LabelParity4.Text = ""
                LabelPINData.Text = "PIN data bits 1-" & i.ToString
            Case 4, 5, 7, 9, 11
                Dim i As Integer = CInt(ComboBoxPINWiegand.Text)
                LabelParity3.Text = "Parity bit " & i.ToString
                LabelParity4.Text = "Parity bit 1"
                LabelPINData.Text = "PIN data bits 2-" & (i - 1).ToString
        End Select
    End Sub

    ''' <summary>
    ''' After updating the PIN length rule, the label handler is called directly with Nothing,
    ''' because it ignores its arguments.
    ''' </summary>
    Private Sub ComboBoxPINWiegand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxPINWiegand.SelectedIndexChanged
        ComboBoxPINLength.Enabled = ComboBoxWiegandMode.SelectedIndex <> 0 OrElse ComboBoxPINWiegand.SelectedIndex >= 3
        ComboBoxPINSitelength_SelectedIndexChanged(Nothing, Nothing)
    End Sub

#End Region

#End Region

#Region "Comunications Configuration"

    ''' <summary>
    ''' The button text selects one of three states: connect, cancel a running connect, or
    ''' disconnect. The product code is read from the selected row before the Try, so a failed
    ''' conversion is not caught here.
    ''' </summary>
    Private Sub btnConnectToDevice_Click(sender As Object, e As EventArgs) Handles btnConnectToDevice.Click

        Select Case btnConnectToDevice.Text

            Case "Connect to device"

                Me.Cursor = Cursors.AppStarting
                OtkaziUpdate = False
                btnConnectToDevice.Text = "Cancel"

                Dim ProdCode As UShort = CUShort(rowSelectedDevice("ProductCode"))

                Try

                    If comboPorts.Text <> comPort.PortName OrElse Not comPort.IsOpen Then
                        If comPort.IsOpen Then comPort.Close()
                        comPort.PortName = comboPorts.Text
                        comPort.Open()
                    End If
                    ProgressBarConnect.Maximum = 100
                    tmrFirmwareUpdate.Interval = 100

                    ' The query frame holds &H55, four &HFF bytes and 1, 1, followed by the bytes
                    ' fnCRC returns for this list.
                    Dim MesCmdI As New List(Of Byte) From {&H55, &HFF, &HFF, &HFF, &HFF, 1, 1}
                    MesCmdI.AddRange(fnCRC(MesCmdI, 1, 0))
                    Dim MesCmd As Byte() = MesCmdI.ToArray

                    ' Up to 101 attempts, each waiting up to 100 ms. Each attempt clears the input
                    ' first so that the 15-byte test counts only this reply.
                    For i = 0 To ProgressBarConnect.Maximum

                        ProgressBarConnect.Value = ProgressBarConnect.Maximum - i

                        comPort.DiscardInBuffer()
                        comPort.Write(MesCmd, 0, MesCmd.Length)

                        tmrFirmwareUpdate.Enabled = True
                        Do
                            Thread.Sleep(0)
                            My.Application.DoEvents()

                            If OtkaziUpdate Then
                                Me.Cursor = Cursors.Default
                                Try
                                    comPort.Close()
                                Catch ex As Exception
                                    MsgBox(Now.TimeOfDay.ToString() + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
                                End Try
                                MsgBox("Connect is canceled!")
                                btnConnectToDevice.Text = "Connect to device"
                                Exit Sub
                            End If

                        Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 14
                        tmrFirmwareUpdate.Enabled = False

                        ' Reply layout used below: byte 1 to 4 address, 7 to 10 version bytes, 11
                        ' to 12 product code and 13 to 14 checksum. The checksum is compared with
                        ' fnCRC over the received list.
                        If comPort.BytesToRead > 14 Then

                            Dim bReadBuf(14) As Byte
                            comPort.Read(bReadBuf, 0, 15)

                            Dim ChkSumRx As UShort = BitConverter.ToUInt16(bReadBuf, 13)
                            Dim ChkSumTx As UShort = BitConverter.ToUInt16(fnCRC(bReadBuf.ToList, 1, 12), 0)
                            If (ChkSumRx <> ChkSumTx) Then
                                Me.Cursor = Cursors.Default
                                MsgBox("Connect is canceled!" & vbCrLf & "CRC error in response")
                                btnConnectToDevice.Text = "Connect to device"
                                Exit Sub
                            End If

                            Dim DevProdCode As UShort = BitConverter.ToUInt16(bReadBuf, 11)
                            If DevProdCode <> ProdCode Then
                                Me.Cursor = Cursors.Default
                                MsgBox(String.Format("Connect is canceled!{0}Incorrect product code: {1}", vbCrLf, DevProdCode))
                                btnConnectToDevice.Text = "Connect to device"
                                Exit Sub
                            End If

                            ' Versions are printed high byte first. For example, byte 8 = 2 and
                            ' byte 7 = 5 show "Firmware: 2.5". The address is printed from byte 4
                            ' down to byte 1.
                            LabelDeviceInfo.Text = String.Format("Firmware: {0}.{1}, Hardware: {2}.{3}, " & vbCrLf & "                                                        Address: {4}.{5}.{6}.{7}", bReadBuf(8), bReadBuf(7), bReadBuf(10), bReadBuf(9), bReadBuf(4), bReadBuf(3), bReadBuf(2), bReadBuf(1))
                            ' DeviceAddress keeps the four address bytes. btnSendConfig_Click uses
                            ' them both to address its frames and to check the replies.
                            Buffer.BlockCopy(bReadBuf, 1, DeviceAddress, 0, 4)
                            btnConnectToDevice.Text = "Disconnect device"
                            Me.Cursor = Cursors.Default

                            MsgBox("Device connected")
                            Exit Sub

                        End If

                    Next

                Catch ex As Exception
                    MsgBox(Now.TimeOfDay.ToString() + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
                End Try

                ' Reached after every attempt times out or after an exception. The port is closed
                ' in both cases.
                Try
                    comPort.Close()
                Catch ex As Exception
                    MsgBox(Now.TimeOfDay.ToString() + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
                End Try
                MsgBox("Device is not connected")
                btnConnectToDevice.Text = "Connect to device"
                Me.Cursor = Cursors.Default

            Case "Cancel"

                ' This only sets the flag. The first click's handler is still running its wait
                ' loop, and it sees the flag through DoEvents, closes the port and resets the
                ' button.
                OtkaziUpdate = True
                Exit Sub

            Case "Disconnect device"

                btnConnectToDevice.Text = "Connect to device"
                LabelDeviceInfo.Text = ""
                Try
                    comPort.Close()
                Catch ex As Exception
                    MsgBox(Now.TimeOfDay.ToString() + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
                End Try

        End Select
    End Sub

#End Region

#Region "Send configuration"

    ''' <summary>
    ''' The configuration must already be connected so that DeviceAddress is filled.
    ''' makeSettingsArray must return at least 160 bytes, or indexing fails and the exception is
    ''' shown.
    ''' </summary>
    Private Sub btnSendConfig_Click(sender As Object, e As EventArgs) Handles btnSendConfig.Click

        Try

            Dim CfgData As Byte() = makeSettingsArray()

            For Block As Byte = 0 To 4 '5 x 32 bytes

                ' Each block frame is &H55, four address bytes, &H22, &H2, the block number and 32
                ' settings bytes, which makes 40 bytes before the checksum bytes are appended.
                Dim CmdI As New List(Of Byte) From {&H55}
                CmdI.AddRange(DeviceAddress)
                CmdI.Add(&H22)
                CmdI.Add(&H2)
                CmdI.Add(Block)
                For i = Block * 32 To Block * 32 + 31
                    CmdI.Add(CfgData(i))
                Next
                CmdI.AddRange(fnCRC(CmdI, 1, 39))

                comPort.DiscardInBuffer()
                comPort.Write(CmdI.ToArray, 0, CmdI.Count)

                ' Each block waits up to 1 second. Unlike connect and firmware update, this loop
                ' has no cancel check.
                tmrFirmwareUpdate.Interval = 1000
                tmrFirmwareUpdate.Enabled = True
                Do
                    Thread.Sleep(0)
                    My.Application.DoEvents()
                Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10
                tmrFirmwareUpdate.Enabled = False

                ' The 11-byte reply must echo DeviceAddress in bytes 1 to 4 and carry a checksum
                ' in bytes 9 to 10. A non-zero byte 7 reports an error together with byte 8.
                If comPort.BytesToRead > 10 Then

                    Dim bReadBuf(10) As Byte
                    comPort.Read(bReadBuf, 0, 11)
                    If BitConverter.ToUInt32(bReadBuf, 1) <> BitConverter.ToUInt32(DeviceAddress, 0) Then
                        MsgBox("Device address does not match!")
                        Exit Sub
                    End If
                    Dim ChkSumRx As UShort = BitConverter.ToUInt16(bReadBuf, 9)
                    Dim ChkSumTx As UShort = BitConverter.ToUInt16(fnCRC(bReadBuf.ToList, 1, 8), 0)
                    If (ChkSumRx <> ChkSumTx) Then
                        MsgBox(String.Format("CRC error, block {0}", Block))
                        Exit Sub
                    End If

                    If bReadBuf(7) > 0 Then
                        MsgBox(String.Format("Error in response {0}, {1}, block {2}", bReadBuf(7), bReadBuf(8), Block))
                        Exit Sub
                    End If

                Else

                    ' On timeout, a partial reply is reported with its byte count, and silence is
                    ' reported per block. Either way the send stops, and the blocks already
                    ' accepted are not undone.
                    If comPort.BytesToRead > 0 Then
                        MsgBox("Incoplete response from device, received " & comPort.BytesToRead.ToString & " bytes")
                    Else
                        MsgBox(String.Format("No response from device for block {0}", Block))
                    End If
                    Exit Sub
                End If

            Next

            ' Once all five blocks are accepted, a short frame with &H1, &H4 is sent with a
            ' 2-second timeout. Its reply is checked the same way as the block replies.
            Dim MesCmdI As New List(Of Byte) From {&H55}
            MesCmdI.AddRange(DeviceAddress)
            MesCmdI.Add(&H1)
            MesCmdI.Add(&H4)
            MesCmdI.AddRange(fnCRC(MesCmdI, 1, 6))

            comPort.DiscardInBuffer()
            comPort.Write(MesCmdI.ToArray, 0, MesCmdI.Count)

            tmrFirmwareUpdate.Interval = 2000
            tmrFirmwareUpdate.Enabled = True

            Do
                Thread.Sleep(0)
                My.Application.DoEvents()
            Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10
            tmrFirmwareUpdate.Enabled = False

            If comPort.BytesToRead > 10 Then

                Dim bReadBuf(10) As Byte
                comPort.Read(bReadBuf, 0, 11)
                If BitConverter.ToUInt32(bReadBuf, 1) <> BitConverter.ToUInt32(DeviceAddress, 0) Then
                    MsgBox("Device address does not match!")
                    Exit Sub
                End If
                Dim ChkSumRx As UShort = BitConverter.ToUInt16(bReadBuf, 9)
                Dim ChkSumTx As UShort = BitConverter.ToUInt16(fnCRC(bReadBuf.ToList, 1, 8), 0)
                If (ChkSumRx <> ChkSumTx) Then
                    MsgBox("CRC error on Write config")
                    Exit Sub
                End If

                If bReadBuf(7) > 0 Then
                    MsgBox(String.Format("Error in Write config response {0}.", bReadBuf(7)))
                    Exit Sub
                End If

            Else

                If comPort.BytesToRead > 0 Then
                    MsgBox(String.Format("Incoplete response from device on Write config, received {0} bytes", comPort.BytesToRead))
                Else
                    MsgBox("No response from device for Write config")
                End If
                Exit Sub

            End If

            ' Shown only when every block and the final write reply passed the address, checksum
            ' and status checks.
            MsgBox("Send configuration to device done.")

        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString() + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
        End Try

    End Sub

#End Region

End Class
