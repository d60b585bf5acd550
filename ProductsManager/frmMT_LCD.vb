' Drives a serial-connected LCD device from a Windows form. It previews two message labels with
' user-chosen colors, sizes and positions, and sends pictures, fixed texts, counter values and
' firmware to the device. SendMessage is the one framing routine used by the picture, text,
' firmware-version and counter buttons; it opens comPort on the port named in comboPorts and
' addresses the device in comboDeviceID. The firmware upgrade sends a reset command and then
' speaks a raw block protocol on the same port, using tmrFirmwareUpdate as its response timeout.
' ProductCode is fixed at construction; it picks the folder for the manual, history and firmware
' files and is checked against device replies and firmware headers.
Imports System.IO.Ports

Partial Public Class frmMT_LCD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set once in the constructor. It selects the Products subfolder and the firmware file names,
    ''' and it must match both the first byte of the device's upgrade header reply and byte 4 of the
    ''' firmware file.
    ''' </summary>
    Private ReadOnly ProductCode As Integer

    ''' <summary>
    ''' Shared by SendMessage and the firmware upgrade. Each reopens it when it is closed or when
    ''' comboPorts names a different port, and SendMessage closes it after any exception so the next
    ''' call reopens it.
    ''' </summary>
    Friend WithEvents comPort As System.IO.Ports.SerialPort
    Friend WithEvents panelLogo As System.Windows.Forms.Panel
    ''' <summary>
    ''' One dialog is reused by every color picker. Each click seeds it with the current color, and
    ''' a cancelled dialog leaves the button unchanged.
    ''' </summary>
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents lblMessage3 As NoPaddingLabel
    Friend WithEvents lblMessage2 As NoPaddingLabel
    Friend WithEvents comboPorts As ComboBox
    Friend WithEvents comboDeviceID As ComboBox
    Friend WithEvents txtFixedText1 As TextBox
    Friend WithEvents txtFixedText2 As TextBox
    Friend WithEvents btnMessageBackColor2 As Button
    Friend WithEvents checkMessagesTransparent2 As CheckBox
    Friend WithEvents btnMessageForeColor2 As Button
    Friend WithEvents comboMessageTextSize2 As ComboBox
    Friend WithEvents comboMessageTextPositionY2 As ComboBox
    Friend WithEvents btnMessageBackColor3 As Button
    Friend WithEvents checkMessagesTransparent3 As CheckBox
    Friend WithEvents btnMessageForeColor3 As Button
    Friend WithEvents comboMessageTextSize3 As ComboBox
    Friend WithEvents comboMessageTextPositionY3 As ComboBox
    Friend WithEvents txtInfo As TextBox
    Friend WithEvents progressTACodes As ProgressBar
    Friend WithEvents txtFixedText3 As TextBox
    Friend WithEvents lblCurrentFirmware As Label
    Friend WithEvents progressbarFirmware As ProgressBar
    Friend WithEvents tmrFirmwareUpdate As Timer
    Friend WithEvents txtCounterIn As TextBox
    Friend WithEvents txtCounterAvailable As TextBox
    Friend WithEvents comboFirmware As ComboBox

    ''' <summary>
    ''' Takes the product code and titles the form with the product currently shown in frmMain's
    ''' product combo.
    ''' </summary>
    Public Sub New(ByVal _ProductCode As Integer)
        InitializeComponent()

        ProductCode = _ProductCode
        Me.Text = frmMain.comboProducts.Text
    End Sub

    Private Sub frmMT_LCD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The manual and history load in their own Try, so a missing document is reported in a
        ' message box without stopping the firmware list from being filled.
        Try
            txtManual.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Manual.rtf")
            txtHistory.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\History.txt", RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            For Each line As String In IO.Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\", $"p{ProductCode}_v*.xhb", IO.SearchOption.TopDirectoryOnly)
                ' Keeps the text after the last "v" in the full path and drops the extension, so
                ' "p5_v1.2.xhb" is listed as "1.2". btnUpgradeFirmware_Click rebuilds the same
                ' file name from that text.
                comboFirmware.Items.Add(Replace(Split(line, "v").Last, ".xhb", ""))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnLoadImage_Click(sender As Object, e As EventArgs) Handles btnLoadImage.Click

        If dialogOpenImage.ShowDialog = DialogResult.OK Then
            ' The image is only displayed here; btnSendImage_Click later scales whatever image the
            ' panel holds to 128x160.
            panelLogo.BackgroundImage = Image.FromFile(dialogOpenImage.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Copies the back color onto the fore-color button, so both buttons preview the same color
    ''' pair as the label.
    ''' </summary>
    Private Sub btnMessageBackColor2_BackColorChanged(sender As Object, e As EventArgs) Handles btnMessageBackColor2.BackColorChanged

        btnMessageForeColor2.BackColor = btnMessageBackColor2.BackColor

    End Sub

    Private Sub checkMessagesTransparent2_CheckedChanged(sender As Object, e As EventArgs) Handles checkMessagesTransparent2.CheckedChanged

        ' Transparent lets the container behind the label show through; otherwise the label takes
        ' the color currently on the back-color button.
        If checkMessagesTransparent2.Checked Then
            lblMessage2.BackColor = Color.Transparent
        Else
            lblMessage2.BackColor = btnMessageBackColor2.BackColor
        End If

    End Sub

    Private Sub btnMessageForeColor2_Click(sender As Object, e As EventArgs) Handles btnMessageForeColor2.Click

        ColorDialog1.Color = btnMessageForeColor2.ForeColor

        If ColorDialog1.ShowDialog = DialogResult.OK Then
            btnMessageForeColor2.ForeColor = ColorDialog1.Color
        End If

    End Sub

    ''' <summary>
    ''' The fore-color button's ForeColor holds the chosen text color. This pushes it to the preview
    ''' label and to the back-color button's text.
    ''' </summary>
    Private Sub btnMessageForeColor2_ForeColorChanged(sender As Object, e As EventArgs) Handles btnMessageForeColor2.ForeColorChanged

        lblMessage2.ForeColor = btnMessageForeColor2.ForeColor
        btnMessageBackColor2.ForeColor = btnMessageForeColor2.ForeColor

    End Sub

    Private Sub comboMessageTextSize2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMessageTextSize2.SelectedIndexChanged

        ' Size is given in pixels rather than points, so a combo value of 16 sets a 16-pixel em
        ' height. The combo text must parse as an integer.
        lblMessage2.Font = New Font("Arial", CInt(comboMessageTextSize2.Text), GraphicsUnit.Pixel)

    End Sub

    Private Sub comboMessageTextPositionY2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMessageTextPositionY2.SelectedIndexChanged

        ' Moves the preview label to the chosen vertical offset inside its container.
        lblMessage2.Top = CInt(comboMessageTextPositionY2.Text)

    End Sub

    Private Sub btnMessageBackColor3_Click(sender As Object, e As EventArgs) Handles btnMessageBackColor3.Click

        ' Seeds the shared dialog with the current back color; the BackColorChanged handler below
        ' passes an accepted choice on.
        ColorDialog1.Color = btnMessageBackColor3.BackColor

        If ColorDialog1.ShowDialog = DialogResult.OK Then
            btnMessageBackColor3.BackColor = ColorDialog1.Color
        End If

    End Sub

    ''' <summary>
    ''' Message 3 is wired the same way as message 2: the back color is copied here, and the
    ''' transparency, size and position handlers below act on lblMessage3.
    ''' </summary>
    Private Sub btnMessageBackColor3_BackColorChanged(sender As Object, e As EventArgs) Handles btnMessageBackColor3.BackColorChanged

        btnMessageForeColor3.BackColor = btnMessageBackColor3.BackColor

    End Sub

    Private Sub checkMessagesTransparent3_CheckedChanged(sender As Object, e As EventArgs) Handles checkMessagesTransparent3.CheckedChanged

        If checkMessagesTransparent3.Checked Then
            lblMessage3.BackColor = Color.Transparent
        Else
            lblMessage3.BackColor = btnMessageBackColor3.BackColor
        End If

    End Sub

    Private Sub btnMessageForeColor3_Click(sender As Object, e As EventArgs) Handles btnMessageForeColor3.Click

        ColorDialog1.Color = btnMessageForeColor3.ForeColor

        If ColorDialog1.ShowDialog = DialogResult.OK Then
            btnMessageForeColor3.ForeColor = ColorDialog1.Color
        End If

    End Sub

    Private Sub btnMessageForeColor3_ForeColorChanged(sender As Object, e As EventArgs) Handles btnMessageForeColor3.ForeColorChanged

        lblMessage3.ForeColor = btnMessageForeColor3.ForeColor
        btnMessageBackColor3.ForeColor = btnMessageForeColor3.ForeColor

    End Sub

    Private Sub comboMessageTextSize3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMessageTextSize3.SelectedIndexChanged

        lblMessage3.Font = New Font("Arial", CInt(comboMessageTextSize3.Text), GraphicsUnit.Pixel)

    End Sub

    Private Sub comboMessageTextPositionY3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMessageTextPositionY3.SelectedIndexChanged

        lblMessage3.Top = CInt(comboMessageTextPositionY3.Text)

    End Sub

    ''' <summary>
    ''' Frames and writes one command, and can read and check the reply. listData is ByRef and
    ''' changed in place, so after the call the caller's list holds the whole outgoing frame. The
    ''' return value is the reply without its start byte and CRC, laid out as type, length, device
    ''' ID, command, payload. It is Nothing when no reply is awaited, when a check fails (logged in
    ''' txtInfo), or when an exception occurs.
    ''' </summary>
    Public Function SendMessage(ByVal Command As Byte, ByRef listData As List(Of Byte), WaitForResponse As Boolean) As List(Of Byte)

        Try
            If comboPorts.Text <> comPort.PortName OrElse comPort.IsOpen = False Then
                If comPort.IsOpen Then comPort.Close()
                comPort.PortName = comboPorts.Text
                comPort.Open()
            End If

            ' Inserting at index 0 in reverse builds type, length, device ID, command in front of
            ' the data. The length is taken after command and ID are in, so it counts data plus 2:
            ' command 9 with no data to device 1 gives 02 02 01 09.
            listData.Insert(0, Command)
            listData.Insert(0, comboDeviceID.Text)
            listData.Insert(0, listData.Count)
            listData.Insert(0, &H2) 'Product Code

            ' The CRC covers type through data, and the 0x22 start byte is added afterwards so it
            ' stays outside the CRC. The example above becomes the 7-byte frame 22 02 02 01 09 c0
            ' c1.
            listData.AddRange(fnCRC(listData, 0, 0))
            listData.Insert(0, &H22)

            ' Drops stale input so the first byte read below belongs to this command's reply.
            comPort.DiscardInBuffer()

            comPort.Write(listData.ToArray, 0, listData.Count)

            If WaitForResponse = False Then
                Return Nothing
            End If


            ' Each ReadByte blocks until a byte arrives, or throws if the port's read timeout
            ' elapses; a throw lands in the Catch.
            Dim Response As Byte = comPort.ReadByte

            If Response <> &H22 Then
                txtInfo.Text &= "Response start byte wrong - " & Response & ControlChars.NewLine
                Return Nothing
            End If

            Dim ResponseList As New List(Of Byte) From {comPort.ReadByte}

            If ResponseList(0) <> &H2 Then
                txtInfo.Text &= "Response Device type wrong - " & ResponseList(0) & ControlChars.NewLine
                Return Nothing
            End If

            ' The length byte at index 1 counts device ID, command and payload, so that many bytes
            ' follow it before the two CRC bytes.
            ResponseList.Add(comPort.ReadByte)

            For I As Integer = 1 To ResponseList(1)
                ResponseList.Add(comPort.ReadByte)
            Next

            If ResponseList(2) <> CByte(comboDeviceID.Text) Then
                txtInfo.Text &= "Response Device ID wrong - " & ResponseList(2) & ControlChars.NewLine
                Return Nothing
            End If

            If ResponseList(3) <> Command Then
                txtInfo.Text &= "Response Command wrong - " & ResponseList(3) & ControlChars.NewLine
                Return Nothing
            End If

            ' The CRC is recomputed over the same span as on send, type through payload, and
            ' compared in order with the next two bytes on the port.
            Dim arrCRC() As Byte = fnCRC(ResponseList, 0, 0)

            If arrCRC(0) <> CByte(comPort.ReadByte) OrElse
                    arrCRC(1) <> CByte(comPort.ReadByte) Then

                txtInfo.Text &= "CRC wrong, should be " &
                                    arrCRC(0).ToString & arrCRC(1).ToString & ControlChars.NewLine
                Return Nothing

            End If

            Return ResponseList

        Catch ex As Exception

            ' Closing after any failure makes the next SendMessage reopen the port from
            ' comboPorts.
            comPort.Close()
            txtInfo.Text &= Now.TimeOfDay.ToString & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message & ControlChars.NewLine

        End Try

        Return Nothing

    End Function

    ''' <summary>
    ''' Packs a color into big-endian RGB565: the top 5 bits of red, 6 of green split across both
    ''' bytes, and the top 5 of blue. Red (255,0,0) gives F8 00, green (0,255,0) gives 07 E0 and
    ''' white gives FF FF. Shifting the Byte G drops bits pushed past bit 7, which leaves the low
    ''' three green bits for the second byte.
    ''' </summary>
    Friend Function fnColor24to16(ByVal Boja As Color) As Byte()

        Return {(Boja.R And &HF8) + (Boja.G >> 5),
                     ((Boja.G << 3) And &HE0) + (Boja.B >> 3)}

    End Function

    ''' <summary>
    ''' Copies every even-index byte of UTF-16LE text, the low byte of each character, into a fixed
    ''' 16-byte zero-filled array. "AB" (41 00 42 00) becomes 41 42 followed by 14 zeros. Input
    ''' shorter than 2 bytes, as from empty text, returns all zeros, and characters above U+00FF
    ''' lose their high byte.
    ''' </summary>
    Friend Function fnRemoveZeros(ByVal arrIn() As Byte) As Byte()

        Dim arrOut(15) As Byte

        If arrIn.Length > 1 Then
            For J As Integer = 0 To arrIn.Length - 1 Step +2
                arrOut(J / 2) = arrIn(J)
            Next
        End If

        Return arrOut

    End Function

    Private Sub btnSendImage_Click(sender As Object, e As EventArgs) Handles btnSendImage.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Scales the panel's image onto a 128x160 canvas. If the panel has no image, DrawImage
            ' throws and the Catch logs the exception.
            Using bmp As New Bitmap(128, 160), g = Graphics.FromImage(bmp)

                g.DrawImage(panelLogo.BackgroundImage, 0, 0, 128, 160)

                progressTACodes.Value = 0
                progressTACodes.Maximum = 320

                'Format to be sent: xxyyyyyy, xx - row, yyyyyy - data(2 bytes per pixel)
                For J As Integer = 0 To 159

                    For K As Integer = 0 To 1

                        progressTACodes.Value += 1

                        Dim newData As New List(Of Byte)
                        ' Each message carries half a row: block index J*2+K as a little-endian
                        ' Short, then 64 pixels of 2 bytes each. Row 5, right half, is block 11,
                        ' sent as 0B 00 with pixels x 64 to 127; the 320 blocks match the progress
                        ' maximum.
                        Dim newDataPixels As Byte() = BitConverter.GetBytes(CShort(J * 2 + K))
                        newData.Add(newDataPixels(0))
                        newData.Add(newDataPixels(1))

                        For I As Integer = K * 64 To K * 64 + 63
                            newData.AddRange(fnColor24to16(bmp.GetPixel(I, J)))
                        Next

                        ' The first failed block aborts the whole transfer; Exit Sub inside Using
                        ' still disposes the bitmap and the graphics.
                        If SendMessage(Commands.WRITE_PICTURE, newData, True) Is Nothing Then
                            txtInfo.Text &= ControlChars.NewLine & "WRITE_PICTURE command fail" & ControlChars.NewLine
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If

                    Next

                Next

            End Using

        Catch ex As Exception

            txtInfo.Text &= Now.TimeOfDay.ToString & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message & ControlChars.NewLine

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnSendFixedTexts_Click(sender As Object, e As EventArgs) Handles btnSendFixedTexts.Click

        Me.Cursor = Cursors.WaitCursor

        ' Sends the three fixed texts as numbers 120 to 122, one Display_TEXT command each. A
        ' failure is logged and the loop moves on to the next text.
        For FixText As Byte = 120 To 122

            Dim DataOut As New List(Of Byte) From {0, FixText, 0}

            DataOut.AddRange(GetFixedTextBytes(FixText))

            Dim DataResult As List(Of Byte) = SendMessage(Commands.Display_TEXT, DataOut, True)

            If DataResult Is Nothing Then
                txtInfo.Text &= ControlChars.NewLine & "Display_TEXT command fail" & ControlChars.NewLine
            Else
                ' Index 4 of the returned list is the first payload byte, read as a ResponseCodes
                ' value.
                txtInfo.Text &= ControlChars.NewLine & "Display_TEXT command response - " & CType(DataResult(4), ResponseCodes).ToString & ControlChars.NewLine
            End If

        Next

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Maps 120 and 121 to the first two text boxes and any other number to the third, and returns
    ''' the 16-byte low-byte form produced by fnRemoveZeros.
    ''' </summary>
    Public Function GetFixedTextBytes(ByVal FixText As Byte) As Byte()

        Dim arrOutData(15) As Byte

        Dim arrNameBytes() As Byte
        Dim arrZerosRemoved() As Byte

        Dim strNameText As String

        Select Case FixText
            Case 120
                strNameText = txtFixedText1.Text
            Case 121
                strNameText = txtFixedText2.Text
            Case Else
                strNameText = txtFixedText3.Text
        End Select

        arrNameBytes = System.Text.Encoding.Unicode.GetBytes(strNameText)
        arrZerosRemoved = fnRemoveZeros(arrNameBytes)
        ' fnRemoveZeros always returns 16 bytes, so this copy fills the whole output array.
        Array.ConstrainedCopy(arrZerosRemoved, 0, arrOutData, 0, arrZerosRemoved.Length)

        Return arrOutData

    End Function

    ''' <summary>
    ''' Shared by the three test buttons. Each button's Tag must convert to a Byte from 1 to 3; it
    ''' selects the text box and leads the payload, which continues with 0, &amp;HDE and the 16 text
    ''' bytes.
    ''' </summary>
    Private Sub btnTestFixText1_Click(sender As Object, e As EventArgs) Handles btnTestFixText1.Click, btnTestFixText2.Click, btnTestFixText3.Click

        Me.Cursor = Cursors.WaitCursor

        Dim FixText As Byte = CType(sender, Button).Tag

        Dim DataOut As New List(Of Byte) From {FixText, 0, &HDE}

        Dim DataBlock(15) As Byte
        Dim strNameText As String
        Select Case FixText
            Case 1 : strNameText = txtFixedText1.Text
            Case 2 : strNameText = txtFixedText2.Text
            Case Else : strNameText = txtFixedText3.Text
        End Select
        Dim arrNameBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(strNameText)
        Dim arrZerosRemoved() As Byte = fnRemoveZeros(arrNameBytes)
        Array.ConstrainedCopy(arrZerosRemoved, 0, DataBlock, 0, arrZerosRemoved.Length)

        DataOut.AddRange(DataBlock)

        Dim DataResult As List(Of Byte) = SendMessage(Commands.Display_TEXT, DataOut, True)
        If DataResult Is Nothing Then
            txtInfo.Text &= ControlChars.NewLine & "Display_TEXT command fail" & ControlChars.NewLine
        Else
            txtInfo.Text &= ControlChars.NewLine & "Display_TEXT command response - " & CType(DataResult(4), ResponseCodes).ToString & ControlChars.NewLine
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnGetFirmware_Click(sender As Object, e As EventArgs) Handles btnGetFirmware.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim DataOut As New List(Of Byte)
            Dim DataResult As List(Of Byte) = SendMessage(Commands.GET_FIRMWARE_VERSION, DataOut, True)

            If DataResult Is Nothing Then
                lblCurrentFirmware.Text = "?"
            Else
                ' Shows payload byte 5, a dot, then payload byte 4, so a payload of 03 01 reads as
                ' "1.3".
                lblCurrentFirmware.Text = DataResult(5).ToString & "." & DataResult(4).ToString
            End If

        Catch ex As Exception

            txtInfo.Text &= Now.TimeOfDay.ToString & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message & ControlChars.NewLine
            lblCurrentFirmware.Text = "?"

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnUpgradeFirmware_Click(sender As Object, e As EventArgs) Handles btnUpgradeFirmware.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            If comboPorts.Text <> comPort.PortName OrElse comPort.IsOpen = False Then
                If comPort.IsOpen Then comPort.Close()
                comPort.PortName = comboPorts.Text
                comPort.Open()
            End If

            ' Command 7 (Commands.RESET) goes out without waiting for a reply. The 100 ms pause
            ' and buffer clear then discard whatever arrives before the header 55 55 55 11 is
            ' written.
            SendMessage(7, New List(Of Byte), False)

            System.Threading.Thread.Sleep(100)
            comPort.DiscardInBuffer()
            comPort.Write(New Byte() {&H55, &H55, &H55, &H11}, 0, 4)

            ' tmrFirmwareUpdate is the timeout, and its Tick handler disables it. DoEvents is
            ' needed in the loop because a Windows Forms timer can only tick through this UI
            ' thread's message loop.
            tmrFirmwareUpdate.Enabled = True


            Do
                System.Threading.Thread.Sleep(1)
                My.Application.DoEvents()
            Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 5

            tmrFirmwareUpdate.Enabled = False

            ' The header reply must be exactly 6 bytes; only its first byte, the product code, is
            ' checked.
            If comPort.BytesToRead <> 6 Then
                Me.Cursor = Cursors.Default
                MsgBox("Upgrade failed!" & ControlChars.NewLine & "Incorrect response for Start header.")
                Exit Sub
            End If

            Dim arrResponse(5) As Byte
            comPort.Read(arrResponse, 0, 6)

            If arrResponse(0) <> ProductCode Then
                Me.Cursor = Cursors.Default
                MsgBox("Upgrade failed!" & ControlChars.NewLine & "Incorrect product code - " & arrResponse(0).ToString)
                Exit Sub
            End If

            ' Rebuilds the file name from the version chosen in comboFirmware, matching the names
            ' listed at load.
            Dim arrAllData() As Byte = IO.File.ReadAllBytes(My.Application.Info.DirectoryPath & "\Products\" & ProductCode & "\" & "p" & ProductCode & "_v" & comboFirmware.Text & ".xhb")

            ' Byte 4 of the file's 16-byte header must equal ProductCode. The header itself is
            ' never sent.
            If arrAllData(4) <> ProductCode Then
                Me.Cursor = Cursors.Default
                MsgBox("Upgrade failed!" & ControlChars.NewLine & "Firmware is not for this device.")
                Exit Sub
            End If

            ' An upper bound of Length-17 gives Length-16 elements, exactly the bytes after the
            ' header.
            Dim arrToSend(arrAllData.Length - 17) As Byte
            Array.ConstrainedCopy(arrAllData, 16, arrToSend, 0, arrToSend.Length)

            ' Pads to whole 256-byte blocks with 0xFF: 1000 bytes become 1024, with bytes 1000 to
            ' 1023 set to 255. An exact multiple of 256 is left as it is.
            If arrToSend.Length Mod 256 > 0 Then

                Dim NewLength As Integer = arrToSend.Length

                ReDim Preserve arrToSend((arrToSend.Length \ 256 + 1) * 256 - 1)
                For I As Integer = NewLength To arrToSend.Length - 1
                    arrToSend(I) = 255
                Next

            End If

            progressbarFirmware.Value = 0
            progressbarFirmware.Maximum = arrToSend.Length \ 256 + 1

            ' Each 256-byte block is tagged with this 16-bit pointer. It starts at 0x1800 and
            ' rises by 0x80 per block, so block n uses 0x1800 + n*0x80 and the third block uses
            ' 0x1900.
            Dim PagePointer As UShort = &H1800

            For I As Integer = 0 To arrToSend.Length - 1 Step 256

                comPort.DiscardInBuffer()

                progressbarFirmware.Value += 1
                ' Block frame: 55, product code, little-endian pointer, then 256 data bytes. The
                ' device must answer with exactly 4 bytes before the timer expires, but their
                ' values are not checked.
                comPort.Write(New Byte() {&H55, CByte(ProductCode)}, 0, 2)
                comPort.Write(BitConverter.GetBytes(PagePointer), 0, 2)
                comPort.Write(arrToSend, I, 256)

                tmrFirmwareUpdate.Enabled = True

                Do
                    My.Application.DoEvents()
                Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 3

                tmrFirmwareUpdate.Enabled = False

                If comPort.BytesToRead <> 4 Then
                    Me.Cursor = Cursors.Default
                    MsgBox("Upgrade failed!" & ControlChars.NewLine & "Incorrect response for data block " & I.ToString & ".")
                    Exit Sub
                End If

                PagePointer += &H80

            Next

            comPort.DiscardInBuffer()
            ' A pointer of FFFF ends the transfer, and no reply is awaited.
            comPort.Write(New Byte() {&H55, CByte(ProductCode), &HFF, &HFF}, 0, 4)

            MsgBox("Upgrade finished.")

        Catch ex As Exception

            txtInfo.Text &= Now.TimeOfDay.ToString & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message & ControlChars.NewLine

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The timer turning itself off is the timeout signal that both upgrade loops poll for.
    ''' </summary>
    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick

        tmrFirmwareUpdate.Enabled = False

    End Sub

    ''' <summary>
    ''' Payload: two little-endian UShorts from the text boxes, then hour, minute, second, day,
    ''' month and two-digit year from the current clock. It is sent without waiting for a reply, and
    ''' both boxes must hold whole numbers from 0 to 65535.
    ''' </summary>
    Private Sub btnCounter_Click(sender As Object, e As EventArgs) Handles btnCounter.Click

        Dim DataOut As New List(Of Byte)
        DataOut.AddRange(BitConverter.GetBytes(CUShort(txtCounterIn.Text)))
        DataOut.AddRange(BitConverter.GetBytes(CUShort(txtCounterAvailable.Text)))
        DataOut.Add(Now.Hour)
        DataOut.Add(Now.Minute)
        DataOut.Add(Now.Second)
        DataOut.Add(Now.Day)
        DataOut.Add(Now.Month)
        DataOut.Add(CByte(Format(Now, "yy")))

        SendMessage(Commands.Display_Counter, DataOut, False)

    End Sub

    ''' <summary>
    ''' Command byte values that SendMessage places after the device ID. RESET's value 7 is also
    ''' what the firmware upgrade sends first.
    ''' </summary>
    Public Enum Commands As Byte
        SET_TIME_DATA = 1
        Display_TIME_ATTENDANCE_CODE = 2
        Display_TEXT = 3
        SET_CONFIG = 4
        SET_DEFAULTS = 5
        WRITE_PICTURE = 6
        RESET = 7
        GET_FIRMWARE_VERSION = 9
        DISPLAY_CARD_NUMBER = 12
        Display_Counter = 13
    End Enum

    ''' <summary>
    ''' Decodes the first payload byte of a reply. The shown code reads it only for Display_TEXT
    ''' results, where ToString gives the member name, or the number if no member matches.
    ''' </summary>
    Public Enum ResponseCodes As Byte
        OK = 0
        TEXT_NUMBER_NOT_IN_RANGE = 100
        SECTION_Not_In_RANGE = 101
        FIXED_TEXT_1_Y_Not_In_RANGE = 110
        FIXED_TEXT_1_X_Not_In_RANGE = 111
        FIXED_TEXT_1_FONT_Not_In_RANGE = 112
        FIXED_TEXT_1_SIZE_Not_In_RANGE = 113
        FIXED_TEXT_1_LOGO_Or_BACKGROUND_Not_In_RANGE = 114
        FIXED_TEXT_2_Y_Not_In_RANGE = 120
        FIXED_TEXT_2_X_Not_In_RANGE = 121
        FIXED_TEXT_2_FONT_Not_In_RANGE = 122
        FIXED_TEXT_2_SIZE_Not_In_RANGE = 123
        FIXED_TEXT_2_LOGO_Or_BACKGROUND_Not_In_RANGE = 124
        FIXED_TEXT_3_Y_Not_In_RANGE = 130
        FIXED_TEXT_3_X_Not_In_RANGE = 131
        FIXED_TEXT_3_FONT_Not_In_RANGE = 132
        FIXED_TEXT_3_SIZE_Not_In_RANGE = 133
        FIXED_TEXT_3_LOGO_Or_BACKGROUND_Not_In_RANGE = 134
        CLOCK_Y_Not_In_RANGE = 140
        CLOCK_X_Not_In_RANGE = 141
        CLOCK_FONT_Not_In_RANGE = 142
        CLCOK_SIZE_Not_In_RANGE = 143
        CLOCK_LOGO_Or_BACKGROUND_Not_In_RANGE = 144
        DATA_POSITION_Y_Not_In_RANGE = 150
        DATA_POSITION_X_Not_In_RANGE = 151
        DATA_FONT_Not_In_RANGE = 152
        DATA_SIZE_Not_In_RANGE = 153
        DATA_LOGO_Or_BACKGROUND_Not_In_RANGE = 154
        MESSAGE_1_Y_Not_In_RANGE = 160
        MESSAGE_1_X_Not_In_RANGE = 161
        MESSAGE_1_FONT_Not_In_RANGE = 162
        MESSAGE_1_SIZE_Not_In_RANGE = 163
        MESSAGE_1_LOGO_Or_BACKGROUND_Not_In_RANGE = 164
        MESSAGE_2_Y_Not_In_RANGE = 170
        MESSAGE_2_X_Not_In_RANGE = 171
        MESSAGE_2_FONT_Not_In_RANGE = 172
        MESSAGE_2_SIZE_Not_In_RANGE = 173
        MESSAGE_2_LOGO_Or_BACKGROUND_Not_In_RANGE = 174
        MESSAGE_3_Y_Not_In_RANGE = 180
        MESSAGE_3_X_Not_In_RANGE = 181
        MESSAGE_3_FONT_Not_In_RANGE = 182
        MESSAGE_3_SIZE_Not_In_RANGE = 183
        MESSAGE_3_LOGO_Or_BACKGROUND_Not_In_RANGE = 184
        MESSAGE_SIZE_Error = 186
        PICTURE_Number_Not_In_RANGE = 190
        PICTURE_BLOCK__Not_In_RANGE = 191
        Unknown_error = 255

        HOUR_Not_In_RANGE = 254
        MINUTES_Not_In_RANGE = 253
        SECONDS_Not_In_RANGE = 252
        DAY_Not_In_RANGE = 251
        WEEK_DAY_Not_In_RANGE = 250
        MONTH_Not_In_RANGE = 249
        YEAR_Not_In_RANGE = 248
    End Enum

    ''' <summary>
    ''' Groups string-keyed dictionaries of colors, booleans and strings with an image and a list of
    ''' strings. Serializable lets runtime serializers that honour the attribute persist it.
    ''' </summary>
    <Serializable>
    Structure stDeviceConfig
        Dim Butons As Dictionary(Of String, Color)
        Dim Checks As Dictionary(Of String, Boolean)
        Dim Combos As Dictionary(Of String, String)
        Dim Texts As Dictionary(Of String, String)
        Dim LogoImage As Image
        Dim Messages As List(Of String)
    End Structure

End Class
