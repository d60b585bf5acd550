''' <summary>
''' Form that shows a product's manual and history, lists the firmware files found in that product's
''' folder, and flashes a chosen file to a device over a serial port. The whole update runs inside
''' the update button's click handler, which pumps messages with DoEvents so that another click on
''' the same button, then labelled "Cancel", can set OtkaziUpdate. The timer's tick only disables
''' the timer, so each wait loop uses it as a one-shot timeout. The port list is refreshed whenever
''' the drop-down opens, and the port is closed when the form closes.
''' </summary>
Public Class frmPIC24FJ_128Kb_xhc
    Private ReadOnly ProductCode As Integer
    Private OtkaziUpdate As Boolean
    Private ReadOnly DeviceAddress As Byte() = New Byte(3) {}
    Public Sub New(_ProductCode As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ProductCode = _ProductCode
        ' The title is copied from the main form's product combo when the form is built.
        Me.Text = frmMain.comboProducts.Text
    End Sub
    Private Sub frmDisplayModule_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both files share one Try, so a missing Manual.rtf also stops History.txt from loading;
        ' the error is only shown and the form still opens.
        Try

            txtManual.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Manual.rtf")

            txtHistory.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\History.txt", RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try

            For Each file As String In IO.Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\", $"p{ProductCode}_v*.xhc", IO.SearchOption.TopDirectoryOnly)
                comboFirmware.Items.Add(Replace(Split(file, "v").Last, ".xhc", ""))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub frmDisplayModule_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If comPort.IsOpen Then comPort.Close()
    End Sub
    Structure Protocol
        ' Telegram structure
        Const StartByte As Byte = 85

        ''' <summary>
        ''' Of these values, this form sends only StartByte (85).
        ''' </summary>
        Const GetDeviceInfo As Byte = 1
        Const GetBlock As Byte = 3
        Const SendBlock As Byte = 2
        Const SaveConfig As Byte = 4

    End Structure
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' The button text doubles as state, so these literals must match the ones assigned below.
        If btnUpdate.Text = "Update firmware" Then
            If comboFirmware.Text = "" Then
                MsgBox("Please select firmware")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            OtkaziUpdate = False
            btnUpdate.Text = "Cancel"
            Try
                ' The port is reopened only when another port was selected or the port is closed.
                If comboPorts.Text <> comPort.PortName OrElse Not comPort.IsOpen Then

                    If comPort.IsOpen Then comPort.Close()
                    comPort.PortName = comboPorts.Text
                    comPort.Open()
                End If


                tmrFirmwareUpdate.Interval = 100
                ProgressBar1.Maximum = 200
                ' There are up to 201 handshake attempts (three start bytes then 17), each waiting
                ' 100 ms, which is about 20 seconds in all; the bar counts down from 200.
                For i As Integer = 0 To 200
                    ProgressBar1.Value = 200 - i
                    lblCounter.Text = ProgressBar1.Value.ToString
                    comPort.DiscardInBuffer()
                    comPort.Write(New Byte(3) {Protocol.StartByte, Protocol.StartByte, Protocol.StartByte, 17}, 0, 4)
                    tmrFirmwareUpdate.Enabled = True
                    Do
                        Threading.Thread.Sleep(1)
                        My.Application.DoEvents()
                        If OtkaziUpdate Then
                            Me.Cursor = Cursors.Default
                            MsgBox("Update canceled!")
                            btnUpdate.Text = "Update firmware"
                            Exit Sub
                        End If

                    Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 5
                    tmrFirmwareUpdate.Enabled = False
                    If comPort.BytesToRead > 5 Then
                        Dim response As Byte() = New Byte(5) {}
                        comPort.Read(response, 0, 6)
                        ' Only the first of the 6 reply bytes is checked, and it must equal the
                        ' product code.
                        If response(0) <> ProductCode Then
                            Me.Cursor = Cursors.Default
                            MsgBox("Update failed!" & vbNewLine & "Incorrect product code - " & response(0).ToString)
                            btnUpdate.Text = "Update firmware"

                            Exit Sub
                        End If
                        Dim FirmwareBinary As Byte() = IO.File.ReadAllBytes($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\p{ProductCode}_v{comboFirmware.Text}.xhc")
                        ' The first 16 bytes of the file are skipped, so a 1000-byte file gives
                        ' 984 bytes to flash.
                        Dim dataToFlash As Byte() = New Byte(FirmwareBinary.Length - 17) {}
                        Array.ConstrainedCopy(FirmwareBinary, 16, dataToFlash, 0, dataToFlash.Length)

                        If dataToFlash.Length Mod 256 > 0 Then
                            Dim arrayLength As Integer = dataToFlash.Length
                            ' The data is padded to whole 256-byte blocks with 255; for example,
                            ' 984 becomes 1024 and bytes 984 to 1023 are set to 255.
                            ReDim Preserve dataToFlash((dataToFlash.Length \ 256 + 1) * 256 - 1)
                            For x As Integer = arrayLength To dataToFlash.Length - 1
                                dataToFlash(x) = 255
                            Next
                        End If
                        ProgressBar1.Value = 0
                        ' There is one step per block plus one, so 1024 bytes gives a maximum of
                        ' 5.
                        ProgressBar1.Maximum = dataToFlash.Length \ 256 + 1
                        ' The address advances by 128 for each 256-byte block, so the second block
                        ' goes to &H1880.
                        Dim startAddress As Integer = &H1800
                        tmrFirmwareUpdate.Interval = 3000
                        For i1 As Integer = 0 To dataToFlash.Length - 1 Step 256
                            Threading.Thread.Sleep(5)
                            comPort.DiscardInBuffer()
                            ProgressBar1.Value += 1
                            lblCounter.Text = ProgressBar1.Value.ToString
                            ' Each packet is the start byte, the product code, the 4 address bytes
                            ' in BitConverter's machine byte order and 256 data bytes, 262 bytes
                            ' in all.
                            comPort.Write(New Byte() {Protocol.StartByte, ProductCode}, 0, 2)
                            comPort.Write(BitConverter.GetBytes(startAddress), 0, 4)
                            comPort.Write(dataToFlash, i1, 256)

                            tmrFirmwareUpdate.Enabled = True
                            ' This loop waits up to 3 s for 4 bytes and does not read
                            ' OtkaziUpdate.
                            Do
                                My.Application.DoEvents()
                            Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 3
                            tmrFirmwareUpdate.Enabled = False
                            ' A reply of exactly 4 bytes counts as success without its contents
                            ' being checked; on timeout the array is empty and the message lists
                            ' nothing.
                            If comPort.BytesToRead <> 4 Then
                                Dim blockResponse As Byte() = New Byte(comPort.BytesToRead - 1) {}
                                comPort.Read(blockResponse, 0, comPort.BytesToRead)
                                Me.Cursor = Cursors.Default
                                MsgBox("Update failed!" & vbNewLine & "Incorrect response for data block " & i1.ToString & "." & vbNewLine & Join(Array.ConvertAll(Of Byte, String)(blockResponse, Function(x) x.ToString), ", "))
                                btnUpdate.Text = "Update firmware"

                                Exit Sub
                            End If
                            startAddress += 128
                        Next
                        Threading.Thread.Sleep(5)
                        comPort.DiscardInBuffer()
                        ' A closing packet of the start byte, the product code and two 255 bytes
                        ' follows the last block, with a 100 ms pause before success is reported.
                        comPort.Write(New Byte() {Protocol.StartByte, ProductCode, &HFF, &HFF}, 0, 4)
                        Threading.Thread.Sleep(100)
                        MsgBox("Update finished!")
                        ProgressBar1.Value = 0
                        btnUpdate.Text = "Update firmware"
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next
                ' This is reached only when none of the 201 attempts got more than 5 bytes.
                MsgBox("Update failed!" & vbNewLine & "No response from device.")
            Catch ex As Exception
                MsgBox($"{Now.TimeOfDay} {System.Reflection.MethodBase.GetCurrentMethod().Name}, Exception: ,{ex.Message}")
            End Try
            btnUpdate.Text = "Update firmware"
            Me.Cursor = Cursors.Default
        Else
            ' This only sets the flag; the running handshake loop sees it on its next poll and
            ' resets the button.
            OtkaziUpdate = True

        End If

    End Sub

    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick
        ' Disabling the timer ends whichever wait loop is running.
        tmrFirmwareUpdate.Enabled = False
    End Sub

    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown
        ' The current text is kept so that clearing the list does not lose the selection.
        Dim portName As String = comboPorts.Text
        comboPorts.Items.Clear()
        comboPorts.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        comboPorts.Text = portName
    End Sub
End Class
