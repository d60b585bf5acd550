' Lets the user pick a firmware file for one product and write it to a reader over a serial port,
' and shows that product's manual and history. Load builds a search message from the product code.
' UpdateF sends it until the reader gives a valid reply, then sends the firmware in 64-byte
' blocks, each of which must be acknowledged. tmrFirmwareUpdate is used only as a timeout: its
' Tick turns it off, and the wait loops stop when Enabled goes false. Those loops call DoEvents,
' so a second click on btnUpdate can run during an update and set the cancel flag.
Imports System.IO.Ports
Imports System.Buffer

Public Class frmWS4StandardReaders
    Private ReadOnly ProductCode As Integer
    ''' <summary>
    ''' Cancel flag. A click on btnUpdate while its text is "Cancel" sets it, and only the search
    ''' loop in UpdateF reads it.
    ''' </summary>
    Private OtkaziUpdate As Boolean
    ''' <summary>
    ''' Holds the 7 bytes that Load builds: start byte &amp;H55, two product-code bytes, &amp;H1,
    ''' &amp;H1 and the bytes from fnCRC.
    ''' </summary>
    Private SearchMessage(6) As Byte
    Private ReadOnly buttonupdatetext As String = "Update firmware"
    Private ReadOnly buttonConfigtext As String = "Configure reader"

    ''' <summary>
    ''' ProductCode sets the folder and file names and goes into every packet. The window title is
    ''' copied from the main form's product combo.
    ''' </summary>
    Sub New(_ProductCode As Integer)

        InitializeComponent()
        Text = frmMain.comboProducts.Text
        ProductCode = _ProductCode
    End Sub

    Private Sub frmMTPX_OSDP_EH_259_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            ' Files are read from "<app folder>\Products\<code> - WS4\". A load error is shown and
            ' the form still opens.
            txtManual.LoadFile(String.Format("{0}\Products\{1} - WS4\Manual.rtf", My.Application.Info.DirectoryPath, ProductCode))
            txtHistory.LoadFile(String.Format("{0}\Products\{1} - WS4\History.txt", My.Application.Info.DirectoryPath, ProductCode), RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        For Each a As String In IO.Directory.GetFiles(String.Format("{0}\Products\{1} - WS4\", My.Application.Info.DirectoryPath, ProductCode), String.Format("p{0}_v*.xha", ProductCode), IO.SearchOption.TopDirectoryOnly)

            ' Keeps the text after the last "v" and removes ".xha", so "p259_v1.2.xha" is listed
            ' as "1.2". UpdateF rebuilds the file name from this text.
            comboFirmware.Items.Add(Replace(Split(a, "v").Last, ".xha", ""))

        Next

        If comboFirmware.Items.Count > 0 Then comboFirmware.SelectedIndex = comboFirmware.Items.Count - 1
        ' Fills the port list the same way the drop-down does, so the port combo has items when
        ' the form opens.
        comboPorts_DropDown(Nothing, Nothing)
        If comboPorts.Items.Count > 0 Then comboPorts.SelectedIndex = comboPorts.Items.Count - 1

        Dim a1 As New List(Of Byte) From {&H55}
        a1.AddRange(BitConverter.GetBytes(CUShort(ProductCode)))
        a1.AddRange({&H1, &H1})
        a1.AddRange(fnCRC(a1, 1, 0))
        SearchMessage = a1.ToArray

    End Sub

    Private Sub frmWS4StandardReaders_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If comPort.IsOpen Then
            comPort.Close()
        End If

    End Sub

    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown

        ' The selected port name is saved and put back, so refreshing the list does not clear the
        ' choice.
        Dim selectedtext As String = comboPorts.Text
        comboPorts.Items.Clear()
        comboPorts.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        comboPorts.Text = selectedtext

    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click

        Cursor = Cursors.WaitCursor
        ' Runs again, inside the DoEvents loop, when the user clicks Cancel. Afterwards the
        ' cursor, caption and enabled state are reset, whatever way UpdateF ended.
        UpdateF()
        Cursor = Cursors.Default
        btnUpdate.Text = buttonupdatetext
        btnUpdate.Enabled = True

    End Sub

    Sub UpdateF()

        ' Any caption other than the update text means an update is running, so this click only
        ' asks it to cancel.
        If btnUpdate.Text <> buttonupdatetext Then

            OtkaziUpdate = True
            Exit Sub

        End If

        If comboFirmware.Text = "" Then

            MsgBox("Please select firmware")
            Exit Sub

        End If

        Cursor = Cursors.WaitCursor
        OtkaziUpdate = False
        btnUpdate.Text = "Cancel"

        Try

            Dim FirmwareData() As Byte = IO.File.ReadAllBytes(String.Format("{0}\Products\{1} - WS4\p{2}_v{3}.xha", My.Application.Info.DirectoryPath, ProductCode, ProductCode, comboFirmware.Text))

            ' The port is reopened only if another port was chosen or it is closed. An open port
            ' on the same name is reused.
            If comboPorts.Text <> comPort.PortName OrElse Not comPort.IsOpen Then

                If comPort.IsOpen Then comPort.Close()
                comPort.PortName = comboPorts.Text
                comPort.Open()

            End If

            ' Search phase: 201 tries, each waiting up to 100 ms. The progress bar counts down
            ' from 200 to 0.
            tmrFirmwareUpdate.Interval = 100
            ProgressBar1.Maximum = 200

            For a As Integer = 0 To 200 Step 1

                ProgressBar1.Value = 200 - a

                lblCounter.Text = ProgressBar1.Value.ToString()

                comPort.DiscardInBuffer()
                comPort.Write(SearchMessage, 0, 7)

                tmrFirmwareUpdate.Enabled = True

                ' Waits until the timer ticks or more than 10 bytes arrive. Messages keep being
                ' handled, so the cancel click is seen here.
                Do
                    Threading.Thread.Sleep(1)
                    My.Application.DoEvents()

                    If OtkaziUpdate Then

                        MsgBox("Update canceled!")
                        Exit Sub

                    End If

                Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10

                tmrFirmwareUpdate.Enabled = False

                ' Only a reply of at least 11 bytes is checked: byte 0 must be &H55, bytes 1–2 the
                ' product code, byte 3 &H5, byte 4 &H81, and bytes 9–10 must equal fnCRC over the
                ' reply.
                If comPort.BytesToRead > 10 Then

                    Dim ReceiveBuffer(10) As Byte
                    comPort.Read(ReceiveBuffer, 0, 11)

                    If ReceiveBuffer(0) <> &H55 Then

                        MsgBox(String.Format("Incorrect start byte - {0}", ReceiveBuffer(0)))
                        Exit Sub

                    End If

                    If BitConverter.ToUInt16(ReceiveBuffer, 1) <> ProductCode Then

                        MsgBox(String.Format("Incorrect product code - {0}", BitConverter.ToUInt16(ReceiveBuffer, 1)))
                        Exit Sub

                    End If

                    If ReceiveBuffer(3) <> &H5 Then

                        MsgBox(String.Format("Incorrect message size value - {0}", ReceiveBuffer(3)))
                        Exit Sub

                    End If

                    If ReceiveBuffer(4) <> &H81 Then

                        MsgBox(String.Format("Incorrect command value - {0}", ReceiveBuffer(4)))
                        Exit Sub

                    End If

                    Dim CRC As UInt16 = BitConverter.ToUInt16(ReceiveBuffer, 9)

                    If CRC <> BitConverter.ToUInt16(fnCRC(ReceiveBuffer.ToList, 1, 8), 0) Then

                        MsgBox(String.Format("Incorrect CRC value - {0}, {1}", ReceiveBuffer(9), ReceiveBuffer(10)))
                        Exit Sub

                    End If

                    btnUpdate.Enabled = False

                    'setup progress bar
                    ProgressBar1.Value = 0
                    ' One step for each block plus one. For a 1000-byte file: 1000\64 = 15, so the
                    ' maximum is 16, and the loop sends 16 blocks (offsets 0 to 960).
                    ProgressBar1.Maximum = (FirmwareData.Length \ 64) + 1

                    ' From here each block may wait up to 3 seconds for its acknowledgement.
                    tmrFirmwareUpdate.Interval = 3000

                    ' 75-byte packet: 5 header bytes, 4 address bytes at 5–8, 64 data bytes at
                    ' 9–72 and the CRC at 73–74.
                    Dim BufferData(74) As Byte
                    Dim FirmwarePacket() As Byte = {&H55, 3, 1, &H45, 2}
                    ' The placeholder bytes 3, 1 are replaced with the product code bytes.
                    BlockCopy(BitConverter.GetBytes(ProductCode), 0, FirmwarePacket, 1, 2)
                    BlockCopy(FirmwarePacket, 0, BufferData, 0, 5)

                    ' The expected 8-byte acknowledgement for each block: &H55, product code, &H2,
                    ' &H82, 0, then the CRC from fnCRC at bytes 6–7.
                    Dim FinishPacket() As Byte = {&H55, 3, 1, &H2, &H82, 0, 0, 0}
                    BlockCopy(BitConverter.GetBytes(ProductCode), 0, FinishPacket, 1, 2)
                    BlockCopy(fnCRC(FinishPacket.ToList, 1, 5), 0, FinishPacket, 6, 2)

                    For Block As Integer = 0 To FirmwareData.Length - 1 Step 64

                        Threading.Thread.Sleep(1)

                        ProgressBar1.Value += 1
                        lblCounter.Text = ProgressBar1.Value.ToString()

                        ' Offsets 0, 64, 128 and 192 get the AllFF address bytes. From offset 256
                        ' on, the address is computed per product. For 259, offset 320 gives
                        ' &H4040. For 260, offset 320 gives &H3000 + 160 - 128 = &H3020.
                        If Block < &HFF Then
                            BlockCopy(AllFF, 0, BufferData, 5, 4)
                        Else
                            Select Case ProductCode
                                Case 259
                                    BlockCopy(BitConverter.GetBytes(CUInt(&H4000 + Block - 256)), 0, BufferData, 5, 4)
                                Case 260
                                    BlockCopy(BitConverter.GetBytes(CUInt(&H3000 + (Block / 2) - 128)), 0, BufferData, 5, 4)
                                Case Else
                                    BlockCopy(BitConverter.GetBytes(CUInt(&H4000 + (Block / 2) - 128)), 0, BufferData, 5, 4)
                            End Select
                        End If

                        BlockCopy(FirmwareData, Block, BufferData, 9, 64)
                        BlockCopy(fnCRC(BufferData.ToList, 1, 72), 0, BufferData, 73, 2)

                        comPort.DiscardInBuffer()
                        comPort.Write(BufferData, 0, BufferData.Length)
                        tmrFirmwareUpdate.Enabled = True

                        Do
                            ' No Sleep here, so this loop keeps polling until the timer stops or 8
                            ' or more bytes arrive.
                            My.Application.DoEvents()
                        Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 7

                        tmrFirmwareUpdate.Enabled = False

                        Dim BytesCount As Integer = comPort.BytesToRead

                        ' Only exactly 8 bytes that match FinishPacket let the update go on. No
                        ' bytes means a timeout, and any other count is shown as a failed
                        ' response.
                        Select Case BytesCount

                            Case 0

                                MsgBox(String.Format("No response on block {0}", Block))
                                Exit Sub

                            Case 8

                                Dim ResponseByte(7) As Byte
                                comPort.Read(ResponseByte, 0, 8)

                                If Not ResponseByte.SequenceEqual(FinishPacket) Then

                                    MsgBox(String.Format("Update failed!{0}Incorrect response for data block {1}.{2}{3}", ControlChars.NewLine, Block, ControlChars.NewLine, Join(Array.ConvertAll(ResponseByte, Function(x) x.ToString), ", ")))
                                    Exit Sub

                                End If

                            Case Else

                                Dim ResponseByte(BytesCount - 1) As Byte
                                comPort.Read(ResponseByte, 0, BytesCount)

                                MsgBox(String.Format("Update failed!{0}Incorrect response for data block {1}.{2}{3}", ControlChars.NewLine, Block, ControlChars.NewLine, Join(Array.ConvertAll(ResponseByte, Function(x) x.ToString), ", ")))
                                Exit Sub

                        End Select

                    Next

                    MsgBox("Update finished!")
                    ProgressBar1.Value = 0
                    Exit Sub

                End If

            Next

            ' Reached when none of the 201 searches got an 11-byte reply.
            MsgBox("Device is not found!")

        Catch ex As Exception

            ' Covers errors such as a missing firmware file or a port that fails to open.
            MsgBox(Now.TimeOfDay.ToString + " " + System.Reflection.MethodBase.GetCurrentMethod.Name + ", Exception: ," + ex.Message)

        End Try

    End Sub

    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick

        ' Turning the timer off in its first Tick makes it a one-shot timeout that ends the active
        ' wait loop.
        tmrFirmwareUpdate.Enabled = False

    End Sub

End Class
