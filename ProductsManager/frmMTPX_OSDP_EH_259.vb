''' <summary>
''' Lets a user read a product's manual and history, send a firmware file or a 256-byte settings
''' block to a reader over a serial port, and edit those settings. UpdateF and UpdateConfig follow
''' the same path. Each opens comPort on the chosen port and resends SearchMessage until an 11-byte
''' reply passes its checks. It then sends 75-byte frames, each carrying 64 payload bytes, and waits
''' for an 8-byte acknowledgement equal to PostDataArray. tmrFirmwareUpdate serves both as a
''' one-shot timeout, and OtkaziUpdate carries a cancel request from a second button click, seen
''' through DoEvents, into the running search loop; Load must build SearchMessage before either
''' transfer runs.
''' </summary>
Public Class frmMTPX_OSDP_EH_259
    ''' <summary>
    ''' Set once in the constructor; it selects the product folder, the file names, the UI layout,
    ''' the address formula and the code bytes placed in every frame.
    ''' </summary>
    Private ReadOnly ProductCode As Integer
    ''' <summary>
    ''' Set True by a click on a button captioned "Cancel"; only the search loops read it, so a
    ''' transfer already past the search is not stopped by it.
    ''' </summary>
    Private OtkaziUpdate As Boolean
    ''' <summary>
    ''' Replaced in Load by the built search frame; both search loops write exactly 7 bytes of it.
    ''' </summary>
    Private SearchMessage(6) As Byte
#Region "buttonstext"
    'The reason for putting buttons text here as constant instead of at designer
    'is to make it easy for testing with different languages
    Private ReadOnly buttonupdatetext As String = "Update firmware"
    Private ReadOnly buttonConfigtext As String = "Configure reader"
#End Region
    ''' <summary>
    ''' Hides the controls for the frequency a product does not use. Setting
    ''' ComboBox125KHz.SelectedIndex here runs its SelectedIndexChanged handler, so index 1
    ''' re-enables ComboBoxEM400 at 7 and index 0 disables it.
    ''' </summary>
    Public Sub New(_ProductCode As Integer)
        InitializeComponent()
        Text = frmMain.comboProducts.Text
        txtVendorID.Text = "E4-1E-0A"
        ComboBoxEM400.SelectedIndex = 7
        ProductCode = _ProductCode
        Select Case ProductCode
            Case 259, 261
                lbl13MHz.Visible = False
                ComboBoxMifare.SelectedIndex = 0
                ComboBoxMifare.Visible = False
                ComboBox125KHz.SelectedIndex = 1
            Case 260, 262
                lbl125KHz.Visible = False
                ComboBox125KHz.SelectedIndex = 0
                flp125KHz.Visible = False
                ComboBoxMifare.SelectedIndex = 1
            Case Else
                ComboBox125KHz.SelectedIndex = 1
                ComboBoxMifare.SelectedIndex = 1
        End Select
        ' 127 entries starting at 0, so the selected index equals the address value written to
        ' settings byte 33.
        For i As Integer = 0 To 126
            ComboBoxOSDPAddress.Items.Add(i)
        Next
    End Sub

    Private Sub frmMTPX_OSDP_EH_259_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' A missing manual or history file is reported and Load goes on.
            txtManual.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Manual.rtf")
            txtHistory.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\History.txt", RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        For Each foundFile As String In IO.Directory.GetFiles(
                        $"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\", $"p{ProductCode}_v*.xha", IO.SearchOption.TopDirectoryOnly)
            ' The version is the text after the last "v" in the full path, minus ".xha", so
            ' "...\p259_v1.2.xha" gives "1.2"; UpdateF rebuilds the same file name from it.
            comboFirmware.Items.Add(Replace(Split(foundFile, "v").Last, ".xha", ""))
        Next
        If comboFirmware.Items.Count > 0 Then comboFirmware.SelectedIndex = comboFirmware.Items.Count - 1
        ' Called directly to fill the port list before a port is selected.
        comboPorts_DropDown(Nothing, Nothing)
        If comboPorts.Items.Count > 0 Then comboPorts.SelectedIndex = comboPorts.Items.Count - 1
        ComboBoxOSDPAddress.SelectedIndex = 0
        ComboBoxOSDPSpeed.SelectedIndex = 2
        ' Frame: 85, the product code's two bytes from BitConverter (for 259 on a little-endian
        ' machine, 3 then 1), 1, 1, then fnCRC's result; the writes send 7 bytes, so fnCRC is
        ' expected to return two.
        Dim SearchMessageArray As New List(Of Byte) From {85}
        SearchMessageArray.AddRange(BitConverter.GetBytes(CUShort(ProductCode)))
        SearchMessageArray.AddRange(New Byte() {1, 1})
        SearchMessageArray.AddRange(fnCRC(SearchMessageArray, 1, 0))
        SearchMessage = SearchMessageArray.ToArray
    End Sub

    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown
        ' Clearing Items resets the text, so the user's entry is restored after refilling.
        Dim selText As String = comboPorts.Text
        comboPorts.Items.Clear()
        comboPorts.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        comboPorts.Text = selText
    End Sub

    Private Sub ComboBox125KHz_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox125KHz.SelectedIndexChanged
        ' Index 0 disables the EM400 choice; 1 and 2 enable it with defaults 7 and 4.
        Select Case ComboBox125KHz.SelectedIndex
            Case 0
                ComboBoxEM400.Enabled = False
            Case 1
                ComboBoxEM400.Enabled = True
                ComboBoxEM400.SelectedIndex = 7
            Case 2
                ComboBoxEM400.Enabled = True
                ComboBoxEM400.SelectedIndex = 4
        End Select
    End Sub

    Private Sub txtVendorID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVendorID.KeyPress
        ' Goes by the current length, not the caret: at lengths 2 and 5 only '-' is accepted,
        ' elsewhere only 0-9, A-F or a-f, so typing builds "E4-1E-0A"; backspace (8) and Ctrl+C
        ' (3) pass everywhere, and Handled = True drops the key.
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        Select Case txtVendorID.TextLength
            Case 2, 5
                e.Handled = Not KeyAscii = 45 AndAlso Not KeyAscii = 8 AndAlso Not KeyAscii = 3
            Case Else
                e.Handled = Not (KeyAscii > 47 And KeyAscii < 58) AndAlso Not (KeyAscii > 64 And KeyAscii < 71) AndAlso Not (KeyAscii > 96 And KeyAscii < 103) AndAlso Not KeyAscii = 8 AndAlso Not KeyAscii = 3
        End Select
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' UpdateF catches its own errors, so the lines after it run on every exit and restore the
        ' caption and both buttons.
        Cursor = Cursors.WaitCursor
        UpdateF()
        Cursor = Cursors.Default
        btnUpdate.Text = buttonupdatetext
        btnUpdate.Enabled = True
        btnSendConfig.Enabled = True
    End Sub

    Public Sub UpdateF()
        ' A caption other than buttonupdatetext means a transfer is running and this click arrived
        ' through DoEvents, so it only flags cancellation for that running call.
        If btnUpdate.Text <> buttonupdatetext Then
            OtkaziUpdate = True
            Exit Sub
        ElseIf comboFirmware.Text = "" Then
            MsgBox("Please select firmware")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        OtkaziUpdate = False
        btnUpdate.Text = "Cancel"
        btnSendConfig.Enabled = False
        Try
            ' Reopens only when the chosen port differs or is closed, so repeated runs reuse an
            ' open port.
            If comboPorts.Text <> comPort.PortName OrElse Not comPort.IsOpen Then
                If comPort.IsOpen Then comPort.Close()
                comPort.PortName = comboPorts.Text
                comPort.Open()
            End If
            ' Up to 201 search attempts of 100 ms each; the bar counts down from 200 to 0.
            tmrFirmwareUpdate.Interval = 100
            ProgressBar1.Maximum = 200
            For attempt As Integer = 0 To 200 Step 1
                ProgressBar1.Value = 200 - attempt
                lblCounter.Text = ProgressBar1.Value.ToString
                ' Drops stale bytes so the reply check sees only the answer to this request.
                comPort.DiscardInBuffer()
                comPort.Write(SearchMessage, 0, 7)
                tmrFirmwareUpdate.Enabled = True
                ' Sleep and DoEvents let the timer Tick and a cancel click run; the loop ends on
                ' timeout or once 11 bytes are waiting.
                Do
                    System.Threading.Thread.Sleep(1)
                    My.Application.DoEvents()
                    If OtkaziUpdate Then
                        MsgBox("Update canceled!")
                        Exit Sub
                    End If
                Loop Until Not tmrFirmwareUpdate.Enabled OrElse comPort.BytesToRead > 10
                tmrFirmwareUpdate.Enabled = False
                ' Fewer than 11 bytes counts as no device yet, and the next attempt resends.
                If comPort.BytesToRead > 10 Then
                    Dim ResponseArray(10) As Byte
                    comPort.Read(ResponseArray, 0, 11)
                    ' Checks run in order: start byte, product code, bytes 3 and 4, then bytes
                    ' 9-10 against the first two bytes fnCRC returns for the reply; bytes 5-8 are
                    ' not checked, and the first mismatch ends the update.
                    If ResponseArray(0) <> 85 Then
                        MsgBox($"Incorrect start byte - {ResponseArray(0)}")
                        Exit Sub
                    ElseIf BitConverter.ToUInt16(ResponseArray, 1) <> ProductCode Then
                        MsgBox($"Incorrect product code - {BitConverter.ToUInt16(ResponseArray, 1)}")
                        Exit Sub
                    ElseIf ResponseArray(3) <> 5 Then
                        MsgBox($"Incorrect message size value - {ResponseArray(3)}")
                        Exit Sub
                    ElseIf ResponseArray(4) <> 129 Then
                        MsgBox($"Incorrect command value - {ResponseArray(4)}")
                        Exit Sub
                    ElseIf BitConverter.ToUInt16(ResponseArray, 9) <> BitConverter.ToUInt16(fnCRC(ResponseArray.ToList, 1, 8), 0) Then
                        MsgBox($"Incorrect CRC value - {ResponseArray(9)}, {ResponseArray(10)}")
                        Exit Sub
                    End If
                    ' Disabled from here, so the Cancel caption cannot be clicked during the block
                    ' transfer.
                    btnUpdate.Enabled = False
                    Dim allread As Byte() = IO.File.ReadAllBytes($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\p{ProductCode}_v{comboFirmware.Text}.xha")
                    ProgressBar1.Value = 0
                    ' One step per 64-byte block plus one: 1000 bytes gives 1000\64+1 = 16 steps
                    ' for 16 blocks, 1024 gives 17 for 16.
                    ProgressBar1.Maximum = allread.Length \ 64 + 1
                    ' Each block waits up to 3 s for its acknowledgement.
                    tmrFirmwareUpdate.Interval = 3000
                    ' Layout: bytes 0-4 header, 5-8 target address, 9-72 payload, 73-74 fnCRC
                    ' result.
                    Dim DataToSend(74) As Byte
                    Dim SpriceAdresa As Byte() = {85, 3, 1, 69, 2}
                    ' Overwrites bytes 1-2 with the product code's two low bytes.
                    Buffer.BlockCopy(BitConverter.GetBytes(ProductCode), 0, SpriceAdresa, 1, 2)
                    Buffer.BlockCopy(SpriceAdresa, 0, DataToSend, 0, 5)
                    ' The exact 8-byte acknowledgement every block must produce, built once
                    ' because it does not change.
                    Dim PostDataArray As Byte() = {85, 3, 1, 2, 130, 0, 0, 0}
                    Buffer.BlockCopy(BitConverter.GetBytes(ProductCode), 0, PostDataArray, 1, 2)
                    Buffer.BlockCopy(fnCRC(PostDataArray.ToList, 1, 5), 0, PostDataArray, 6, 2)
                    For i As Integer = 0 To allread.Length - 1 Step 64
                        System.Threading.Thread.Sleep(1)
                        comPort.DiscardInBuffer()
                        ProgressBar1.Value += 1
                        lblCounter.Text = ProgressBar1.Value.ToString
                        ' The first 256 bytes (blocks at 0, 64, 128 and 192) carry AllFF's four
                        ' bytes as their address.
                        If i < 255 Then
                            Buffer.BlockCopy(AllFF, 0, DataToSend, 5, 4)
                        Else
                            Select Case ProductCode
                                Case 259
                                    ' For 259 the address grows with the byte offset: i = 256
                                    ' gives &H4000, i = 320 gives &H4040.
                                    Buffer.BlockCopy(BitConverter.GetBytes(CUInt(&H4000 + i - &H100)), 0, DataToSend, 5, 4)
                                Case 260
                                    ' Other codes halve the offset: i = 256 gives &H3000 for 260
                                    ' and &H4000 otherwise, and i = 320 gives &H3020 or &H4020; i
                                    ' is a multiple of 64, so i / 2 is whole before CUInt.
                                    Buffer.BlockCopy(BitConverter.GetBytes(CUInt(&H3000 + i / 2 - &H80)), 0, DataToSend, 5, 4)
                                Case Else
                                    Buffer.BlockCopy(BitConverter.GetBytes(CUInt(&H4000 + i / 2 - &H80)), 0, DataToSend, 5, 4)
                            End Select
                        End If
                        ' A short last block is zero-padded so bytes from the previous block are
                        ' not resent.
                        If allread.Length - i < 64 Then Array.Clear(DataToSend, 9, 64)
                        Buffer.BlockCopy(allread, i, DataToSend, 9, Math.Min(64, allread.Length - i))
                        ' Recomputed per block because address and payload change.
                        Buffer.BlockCopy(fnCRC(DataToSend.ToList, 1, 72), 0, DataToSend, 73, 2)
                        comPort.Write(DataToSend, 0, DataToSend.Length)
                        tmrFirmwareUpdate.Enabled = True
                        ' Waits for the 3 s timeout or at least 8 bytes; there is no cancel check
                        ' here.
                        Do
                            My.Application.DoEvents()
                        Loop Until Not tmrFirmwareUpdate.Enabled OrElse comPort.BytesToRead > 7
                        tmrFirmwareUpdate.Enabled = False
                        Dim ReadCount As Integer = comPort.BytesToRead
                        ' Zero bytes means a timeout, exactly 8 must equal PostDataArray, and any
                        ' other count, including a partial reply after timeout, fails the update.
                        Select Case ReadCount
                            Case 0
                                MsgBox($"No response on block {i}")
                                Exit Sub
                            Case 8
                                Dim ReadArr(7) As Byte
                                comPort.Read(ReadArr, 0, 8)
                                If Not ReadArr.SequenceEqual(PostDataArray) Then
                                    MsgBox($"Update failed!{vbNewLine}Incorrect response for data block {i}.{vbNewLine}{Join(Array.ConvertAll(ReadArr, Function(x) x.ToString), ", ")}")
                                    Exit Sub
                                End If
                            Case Else
                                Dim ReadArr(ReadCount - 1) As Byte
                                comPort.Read(ReadArr, 0, ReadCount)
                                MsgBox($"Update failed!{vbNewLine}Incorrect response for data block {i}.{vbNewLine}{Join(Array.ConvertAll(ReadArr, Function(x) x.ToString), ", ")}")
                                Exit Sub
                        End Select
                    Next
                    MsgBox("Update finished!")
                    ProgressBar1.Value = 0
                    Exit Sub
                End If
            Next
            ' Reached when none of the 201 attempts drew an 11-byte reply.
            MsgBox("Device is not found!")
        Catch ex As Exception
            ' Any exception, such as an unavailable port or a missing firmware file, is shown with
            ' the time and this method's name and ends the run.
            MsgBox(Now.TimeOfDay.ToString & " " & Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the timer one-shot; the wait loops read Enabled = False as a timeout.
    ''' </summary>
    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick
        tmrFirmwareUpdate.Enabled = False
    End Sub

    Private Sub btnSendConfig_Click(sender As Object, e As EventArgs) Handles btnSendConfig.Click
        ' Same caption rule as btnUpdate_Click: a click during a run only cancels, and the lines
        ' after restore the caption and buttons.
        UpdateConfig()
        btnSendConfig.Text = buttonConfigtext
        btnSendConfig.Enabled = True
        btnUpdate.Enabled = True
        Cursor = Cursors.Default
    End Sub

    Public Sub UpdateConfig()
        ' A caption other than buttonConfigtext means a run is in progress, so this click only
        ' flags cancellation.
        If btnSendConfig.Text <> buttonConfigtext Then
            OtkaziUpdate = True
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        OtkaziUpdate = False
        btnSendConfig.Text = "Cancel"
        btnUpdate.Enabled = False
        Try
            If comboPorts.Text <> comPort.PortName OrElse Not comPort.IsOpen Then
                If comPort.IsOpen Then comPort.Close()
                comPort.PortName = comboPorts.Text
                comPort.Open()
            End If
            tmrFirmwareUpdate.Interval = 100
            pbConfig.Maximum = 200
            For attempt As Integer = 0 To 200 Step 1
                pbConfig.Value = 200 - attempt
                lblCounter.Text = pbConfig.Value.ToString
                comPort.DiscardInBuffer()
                comPort.Write(SearchMessage, 0, 7)
                tmrFirmwareUpdate.Enabled = True
                Do
                    System.Threading.Thread.Sleep(1)
                    My.Application.DoEvents()
                    If OtkaziUpdate Then
                        MsgBox("Update canceled!")
                        Exit Sub
                    End If
                Loop Until Not tmrFirmwareUpdate.Enabled OrElse comPort.BytesToRead > 10
                tmrFirmwareUpdate.Enabled = False
                ' Same reply checks as in UpdateF.
                If comPort.BytesToRead > 10 Then
                    Dim ResponseArray(10) As Byte
                    comPort.Read(ResponseArray, 0, 11)
                    If ResponseArray(0) <> 85 Then
                        MsgBox($"Incorrect start byte - {ResponseArray(0)}")
                        Exit Sub
                    ElseIf BitConverter.ToUInt16(ResponseArray, 1) <> ProductCode Then
                        MsgBox($"Incorrect product code - {BitConverter.ToUInt16(ResponseArray, 1)}")
                        Exit Sub
                    ElseIf ResponseArray(3) <> 5 Then
                        MsgBox($"Incorrect message size value - {ResponseArray(3)}")
                        Exit Sub
                    ElseIf ResponseArray(4) <> 129 Then
                        MsgBox($"Incorrect command value - {ResponseArray(4)}")
                        Exit Sub
                    ElseIf BitConverter.ToUInt16(ResponseArray, 9) <> BitConverter.ToUInt16(fnCRC(ResponseArray.ToList, 1, 8), 0) Then
                        MsgBox($"Incorrect CRC value - {ResponseArray(9)}, {ResponseArray(10)}")
                        Exit Sub
                    End If
                    btnSendConfig.Enabled = False
                    ' 256-byte settings image, zero except the fields set below, sent as four
                    ' 64-byte blocks.
                    Dim allread(255) As Byte
                    ' Combo indexes are stored directly as the setting values.
                    allread(1) = ComboBoxMifare.SelectedIndex
                    allread(2) = ComboBox125KHz.SelectedIndex
                    If CheckBacklight.Checked Then allread(&H6) = 1
                    allread(7) = ComboBoxEM400.SelectedIndex
                    allread(8) = ComboBoxEM400.SelectedIndex     'HID
                    allread(32) = ComboBoxOSDPSpeed.SelectedIndex
                    allread(33) = ComboBoxOSDPAddress.SelectedIndex
                    ' Like's * matches any run of characters, so the pattern only asks for two
                    ' hyphens. Each part must also parse as hex, or the default is used.
                    If Not (txtVendorID.Text Like "**-**-**" AndAlso IsHexByteParts(Split(txtVendorID.Text, "-"))) Then
                        ' The text is reset so the conversion below reads the default.
                        txtVendorID.Text = "E4-1E-0A"
                        MessageBox.Show($"{lblVendorID.Text} value is incorrect! Default value will be used (E4-1E-0A)")
                    End If
                    ' Converts the three hex parts into bytes 34-36, so "E4-1E-0A" gives &HE4,
                    ' &H1E, &H0A.
                    Buffer.BlockCopy(Array.ConvertAll(Split(txtVendorID.Text, "-"), Function(x) Convert.ToByte(x, 16)), 0, allread, 34, 3)
                    If checkSCBK_D_AlwaysValid.Checked Then allread(&H29) = 1
                    pbConfig.Value = 0
                    ' Four blocks fit within a maximum of 5.
                    pbConfig.Maximum = 5
                    tmrFirmwareUpdate.Interval = 3000
                    Dim DataToSend(74) As Byte
                    ' Puts &HBC in bytes 5-8 where firmware frames carry an address; it is copied
                    ' once because it is the same for every block.
                    Dim SpriceAdresa As Byte() = {85, 3, 1, 69, 3, &HBC, &HBC, &HBC, &HBC}
                    Buffer.BlockCopy(BitConverter.GetBytes(ProductCode), 0, SpriceAdresa, 1, 2)
                    Buffer.BlockCopy(SpriceAdresa, 0, DataToSend, 0, 9)
                    ' Differs from the firmware acknowledgement at byte 4 and so in the fnCRC
                    ' bytes.
                    Dim PostDataArray As Byte() = {85, 3, 1, 2, 131, 0, 0, 0}
                    Buffer.BlockCopy(BitConverter.GetBytes(ProductCode), 0, PostDataArray, 1, 2)
                    Buffer.BlockCopy(fnCRC(PostDataArray.ToList, 1, 5), 0, PostDataArray, 6, 2)
                    For i As Integer = 0 To allread.Length - 1 Step 64
                        System.Threading.Thread.Sleep(1)
                        comPort.DiscardInBuffer()
                        pbConfig.Value += 1
                        lblCounter.Text = pbConfig.Value.ToString
                        ' allread's length is a multiple of 64, so every block is full and needs
                        ' no padding.
                        Buffer.BlockCopy(allread, i, DataToSend, 9, 64)
                        Buffer.BlockCopy(fnCRC(DataToSend.ToList, 1, 72), 0, DataToSend, 73, 2)
                        comPort.Write(DataToSend, 0, DataToSend.Length)
                        tmrFirmwareUpdate.Enabled = True
                        Do
                            My.Application.DoEvents()
                        Loop Until Not tmrFirmwareUpdate.Enabled OrElse comPort.BytesToRead > 7
                        tmrFirmwareUpdate.Enabled = False
                        Dim ReadCount As Integer = comPort.BytesToRead
                        Select Case ReadCount
                            Case 0
                                MsgBox($"No response on block {i}")
                                Exit Sub
                            Case 8
                                Dim ReadArr(7) As Byte
                                comPort.Read(ReadArr, 0, 8)
                                If Not ReadArr.SequenceEqual(PostDataArray) Then
                                    MsgBox($"Update failed!{vbNewLine}Incorrect response for data block {i}.{vbNewLine}{Join(Array.ConvertAll(ReadArr, Function(x) x.ToString), ", ")}")
                                    Exit Sub
                                End If
                            Case Else
                                Dim ReadArr(ReadCount - 1) As Byte
                                comPort.Read(ReadArr, 0, ReadCount)
                                MsgBox($"Update failed!{vbNewLine}Incorrect response for data block {i}.{vbNewLine}{Join(Array.ConvertAll(ReadArr, Function(x) x.ToString), ", ")}")
                                Exit Sub
                        End Select
                    Next
                    MsgBox("Update finished!")
                    pbConfig.Value = 0
                    Exit Sub
                End If
            Next
            ' Reached when none of the 201 attempts drew an 11-byte reply.
            MsgBox("Device is not found!")
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString & " " & Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
    End Sub
End Class
