''' <summary>
''' Shows a product's manual and history, lists its firmware files, and writes a chosen image to the
''' device over a serial port. The update click first probes the device until it answers with its
''' product code. It then sends the image in 256-byte blocks, each with a target address, and waits
''' for a 4-byte reply to each block. The timer works as a one-shot timeout: its tick only disables
''' it, and the wait loops end when Enabled turns false. DoEvents in those loops lets the tick and a
''' second click (the cancel) run.
''' </summary>
Public Class frmPIC24FJ_128Kb
    Private ReadOnly ProductCode As Integer
    ''' <summary>
    ''' Cancel flag, set by a second click on the button; only the probe wait loop reads it.
    ''' </summary>
    Private OtkaziUpdate As Boolean
    Sub New(_ProductCode As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ProductCode = _ProductCode
        ' The window title is taken from the main form's product combo.
        Me.Text = frmMain.comboProducts.Text
    End Sub
    Private Sub frmDisplayModule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' A missing text file skips the loads after it in this Try, but not the firmware list.
            txtManual.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Manual.rtf")
            ' History is read as plain text, while the manual is read as RTF.
            txtHistory.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\History.txt", RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try

            For Each value As String In System.IO.Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\", $"p{ProductCode}_v*.xhb", System.IO.SearchOption.TopDirectoryOnly)
                ' Keeps what follows the last "v" in the full path, minus the extension, so
                ' "p5_v1.2.xhb" becomes "1.2".
                comboFirmware.Items.Add(Replace(Split(value, "v").Last, ".xhb", ""))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub frmDisplayModule_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closes the port so it is released when the form goes away.
        If comPort.IsOpen Then comPort.Close()
    End Sub
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' The button caption holds the state: "Update" starts a run, and any other caption makes
        ' the click a cancel request.
        If btnUpdate.Text = "Update" Then
            Cursor = Cursors.WaitCursor
            OtkaziUpdate = False
            btnUpdate.Text = "Cancel"
            Try
                'OTVORI SERIJSKI STRUJNI PORT
                If comboPorts.Text <> comPort.PortName OrElse Not comPort.IsOpen Then
                    If comPort.IsOpen Then comPort.Close()
                    comPort.PortName = comboPorts.Text
                    comPort.Open()
                End If

                ' Probing allows up to 201 attempts of 100 ms each, with the progress bar counting
                ' down from 200 to 0.
                tmrFirmwareUpdate.Interval = 100
                ProgressBar1.Maximum = 200

                For i As Integer = 0 To 200
                    ProgressBar1.Value = 200 - i
                    lblCounter.Text = ProgressBar1.Value.ToString
                    comPort.DiscardInBuffer()
                    comPort.Write({&H55, &H55, &H55, 17}, 0, 4)
                    tmrFirmwareUpdate.Enabled = True
                    ' Waits until the timer tick disables itself or more than 5 bytes arrive.
                    Do
                        Threading.Thread.Sleep(1)
                        My.Application.DoEvents()
                        If OtkaziUpdate Then
                            Me.Cursor = Cursors.Default
                            MsgBox("Update canceled!")
                            btnUpdate.Text = "Update"
                            Exit Sub
                        End If
                    Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 5

                    tmrFirmwareUpdate.Enabled = False
                    ' A probe reply is 6 bytes, and its first byte must equal the product code.
                    If comPort.BytesToRead > 5 Then
                        Dim bytBuffer(5) As Byte
                        comPort.Read(bytBuffer, 0, 6)
                        If bytBuffer(0) <> ProductCode Then
                            Me.Cursor = Cursors.Default
                            MsgBox("Update failed!" & vbCrLf & "Incorrect product code - " & bytBuffer(0).ToString)
                            btnUpdate.Text = "Update"
                            Exit Sub
                        End If

                        Dim bytCitajFirmware() As Byte = IO.File.ReadAllBytes($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\p{ProductCode}_v{comboFirmware.Text}.xhb")
                        ' The array holds Length-16 bytes, so the image's first 16 bytes are
                        ' skipped.
                        Dim bytPoslaj(bytCitajFirmware.Length - 17) As Byte
                        Array.ConstrainedCopy(bytCitajFirmware, 16, bytPoslaj, 0, bytPoslaj.Length)

                        ' Pads the data to whole 256-byte blocks with 0xFF, e.g. 1000 bytes
                        ' becomes 1024, and bytes 1000 to 1023 are 255.
                        If bytPoslaj.Length Mod 256 > 0 Then
                            Dim l As Integer = bytPoslaj.Length
                            ReDim Preserve bytPoslaj((bytPoslaj.Length \ 256 + 1) * 256 - 1)
                            For j = l To bytPoslaj.Length - 1
                                bytPoslaj(j) = 255
                            Next
                        End If
                        ProgressBar1.Value = 0
                        ' One more than the block count, so for 1024 bytes the maximum is 5 with 4
                        ' blocks sent.
                        ProgressBar1.Maximum = bytPoslaj.Length \ 256 + 1

                        ' Start address, raised by 128 per 256-byte block: 0x1800, then 0x1880,
                        ' 0x1900, and so on.
                        Dim intPrenos As Integer = &H1800
                        tmrFirmwareUpdate.Interval = 3000
                        ' Each block goes out as 0x55, the product code byte, 4 address bytes in
                        ' host byte order and 256 data bytes, with a 3 s reply timeout.
                        For k As Integer = 0 To bytPoslaj.Length - 1 Step 256
                            Threading.Thread.Sleep(5)

                            comPort.DiscardInBuffer()
                            ProgressBar1.Value += 1
                            lblCounter.Text = ProgressBar1.Value.ToString
                            comPort.Write({&H55, CType(ProductCode, Byte)}, 0, 2)
                            comPort.Write(BitConverter.GetBytes(intPrenos), 0, 4)
                            comPort.Write(bytPoslaj, k, 256)
                            tmrFirmwareUpdate.Enabled = True
                            Do
                                My.Application.DoEvents()
                            Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 3
                            tmrFirmwareUpdate.Enabled = False
                            ' Any reply other than exactly 4 bytes aborts the update, and leftover
                            ' bytes are read off first.
                            If comPort.BytesToRead <> 4 Then
                                If comPort.BytesToRead > 0 Then
                                    Dim bytRez(comPort.BytesToRead) As Byte
                                    comPort.Read(bytRez, 0, bytRez.Count)
                                End If
                                Me.Cursor = Cursors.Default
                                MsgBox("Update failed!" & vbCrLf & "Incorrect response for data block " & k.ToString & ".")
                                btnUpdate.Text = "Update"
                                Exit Sub
                            End If
                            intPrenos += 128
                        Next
                        comPort.DiscardInBuffer()
                        ' Closing packet with 0xFF 0xFF in place of an address; the sleep gives it
                        ' time to leave before the message box.
                        comPort.Write({&H55, CType(ProductCode, Byte), &HFF, &HFF}, 0, 4)
                        Threading.Thread.Sleep(100)

                        MsgBox("Update finished!")
                        ProgressBar1.Value = 0
                        btnUpdate.Text = "Update"
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    Else
                        ' A short probe reply is drained before the next attempt.
                        If comPort.BytesToRead > 0 Then
                            Dim bytRez(comPort.BytesToRead) As Byte
                            comPort.Read(bytRez, 0, bytRez.Count)
                        End If
                    End If
                Next
                ' Reached only when all 201 probes end without a 6-byte reply.
                MsgBox("Update failed!" & vbCrLf & "No response from device.")
            Catch ex As Exception
                ' Reports the time, method name and exception message, then resets the button
                ' below.
                MsgBox(Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
            End Try
            btnUpdate.Text = "Update"
            Cursor = Cursors.Default
        Else
            ' Seen by the probe wait loop, which then ends the run.
            OtkaziUpdate = True
        End If
    End Sub

    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick
        ' Disabling the timer signals the wait loops that the timeout has passed.
        tmrFirmwareUpdate.Enabled = False
    End Sub

    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown
        Dim s As String = comboPorts.Text
        comboPorts.Items.Clear()
        ' Refreshes the port list each time it drops down, keeping the text already shown.
        comboPorts.Items.AddRange(IO.Ports.SerialPort.GetPortNames)
        comboPorts.Text = s
    End Sub
End Class
