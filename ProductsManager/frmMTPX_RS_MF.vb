' Flashes firmware to a device over a serial port, using the manual, history and firmware files
' kept in the product's folder. Loading fills the version list from the .xhb file names, and the
' update button both starts an upload and, while it reads "Cancel", requests a stop. An upload
' handshakes with the device, removes a 16-byte header from the chosen file, pads it to 256-byte
' blocks and sends each block with its address. The timer serves as a timeout: each wait enables
' it, and the Tick handler disables it, so a wait ends on the tick or when enough reply bytes
' arrive.
Imports System.IO
Imports System.Threading

Public Class frmMTPX_RS_MF
    ''' <summary>
    ''' Set once by the constructor and used for the folder path, the file-name pattern, the check
    ''' on the handshake reply and the second byte of every frame.
    ''' </summary>
    Private ReadOnly ProductCode As Integer
    ''' <summary>
    ''' Cleared when an upload starts and set by a click on "Cancel"; only the handshake wait loop
    ''' polls it.
    ''' </summary>
    Private OtkaziUpdate As Boolean
    Public Sub New(ByVal _ProductCode As Integer)
        InitializeComponent()
        ProductCode = _ProductCode
        Me.Text = frmMain.comboProducts.Text
    End Sub

    Private Sub frmDisplayModule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' A missing manual or history file is reported, and the firmware list is still
            ' filled.
            Try
                txtManual.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Manual.rtf")
                txtHistory.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\History.txt", RichTextBoxStreamType.PlainText)
            Catch exLoad As Exception
                MsgBox(exLoad.Message)
            End Try
            ' The version is the text after the last "v" in the full path, minus ".xhb", so
            ' "...\p7_v1.2.xhb" lists "1.2". The upload rebuilds the same file name from the combo
            ' text.
            Dim LastSorted() As String = System.IO.Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\", $"p{ProductCode}_v*.xhb", IO.SearchOption.TopDirectoryOnly)
            For Each line As String In LastSorted
                comboFirmware.Items.Add(Replace(Split(line, "v").Last, ".xhb", ""))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmDisplayModule_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the port so it can be opened again.
        If comPort.IsOpen Then
            comPort.Close()
        End If
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If btnUpdate.Text = "Update" Then
            Cursor = Cursors.WaitCursor
            OtkaziUpdate = False
            btnUpdate.Text = "Cancel"
            Try
                ' The port is reopened only if another port was chosen or it is closed.
                If comboPorts.Text <> comPort.PortName OrElse Not comPort.IsOpen Then
                    If comPort.IsOpen Then comPort.Close()
                    comPort.PortName = comboPorts.Text
                    comPort.Open()
                End If
                ProgressBar1.Maximum = 20
                ' Allows up to 21 handshake attempts, and the progress bar counts down from 20 to
                ' 0.
                For i As Integer = 0 To 20
                    ProgressBar1.Value = 20 - i
                    lblCounter.Text = ProgressBar1.Value.ToString
                    'FLUSH SERIAL BUFFER
                    comPort.DiscardInBuffer()
                    'SEND INIT CODE
                    comPort.Write(New Byte() {&H55, &H55, &H55, &H11}, 0, 4)
                    'RESET FIRMWARE UPDATE TIMER
                    tmrFirmwareUpdate.Enabled = True
                    'WAIT RESPONSE FOR CONNECTION
                    Do
                        ' Sleep and DoEvents keep the form responsive, so the timer Tick and a
                        ' Cancel click can run during the wait.
                        Thread.Sleep(1)
                        My.Application.DoEvents()
                        If OtkaziUpdate = True Then
                            Cursor = Cursors.Default
                            MsgBox("Update canceled!")
                            btnUpdate.Text = "Update"
                            Exit Sub
                        End If
                    Loop Until tmrFirmwareUpdate.Enabled = False OrElse comPort.BytesToRead > 5
                    'DISABLE FIRMWARE UPDATE TIMER
                    tmrFirmwareUpdate.Enabled = False
                    '============================================================================================================
                    If comPort.BytesToRead > 5 Then
                        'READ TERMINAL'S RESPONSE
                        Dim Buffer(5) As Byte
                        ' The reply is six bytes, but only the first is compared with the product
                        ' code.
                        comPort.Read(Buffer, 0, 6)
                        'CHECK RESPONSE
                        If Buffer(0) <> ProductCode Then
                            Cursor = Cursors.Default
                            MsgBox("Update failed!" & vbCrLf & "Incorrect product code - " & Buffer(0).ToString)
                            btnUpdate.Text = "Update"
                            Exit Sub
                        Else
                            'OPEN FIRMWARE FILE
                            Dim FirmwareBuffer() As Byte = File.ReadAllBytes($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\p{ProductCode}_v{comboFirmware.Text}.xhb")
                            ' Drops the 16-byte header, so a 1016-byte file leaves 1000 bytes to
                            ' send.
                            Dim FirmwareToUpload((FirmwareBuffer.Length - 16) - 1) As Byte
                            Array.ConstrainedCopy(FirmwareBuffer, 16, FirmwareToUpload, 0, FirmwareToUpload.Length)
                            'IF LENGTH IS NOT DIVISIBLE WITH 256 PAD THE END WITH 0xFF BYTES UNTIL IT IS
                            If (FirmwareToUpload.Length Mod 256) > 0 Then
                                Dim FirmwareLength As Integer = FirmwareToUpload.Length
                                ' For 1000 bytes: 1000 \ 256 = 3, then (3 + 1) * 256 = 1024 bytes,
                                ' and bytes 1000 to 1023 become 0xFF.
                                ReDim Preserve FirmwareToUpload((FirmwareToUpload.Length \ 256 + 1) * 256 - 1)
                                For d As Integer = FirmwareLength To FirmwareToUpload.Length - 1
                                    FirmwareToUpload(d) = 255
                                Next
                            End If
                            ProgressBar1.Value = 0
                            ' One step per 256-byte block, plus one spare step.
                            ProgressBar1.Maximum = (FirmwareToUpload.Length \ 256) + 1
                            ' The address grows by 128 for every 256 bytes, so it counts 16-bit
                            ' words: 0x1800, 0x1880, 0x1900 and so on.
                            Dim StartAddress As UInt16 = &H1800
                            For s As Integer = 0 To FirmwareToUpload.Length - 1 Step 256
                                'FLUSH SERIAL BUFFER
                                comPort.DiscardInBuffer()
                                ProgressBar1.Value += 1
                                lblCounter.Text = ProgressBar1.Value.ToString
                                'SEND DATA BLOCK
                                comPort.Write(New Byte() {&H55, ProductCode}, 0, 2)
                                comPort.Write(BitConverter.GetBytes(StartAddress), 0, 2)
                                comPort.Write(FirmwareToUpload, s, 256)
                                'RESET FIRMWARE UPDATE TIMER
                                tmrFirmwareUpdate.Enabled = True
                                'WAIT RESPONSE FOR CONNECTION
                                Do
                                    ' Unlike the handshake wait, this loop has no Sleep, and it
                                    ' does not check the cancel flag.
                                    My.Application.DoEvents()
                                Loop Until tmrFirmwareUpdate.Enabled = False OrElse comPort.BytesToRead > 3
                                'DISABLE FIRMWARE UPDATE TIMER
                                tmrFirmwareUpdate.Enabled = False
                                'CHECK RESPONSE
                                If comPort.BytesToRead <> 4 Then
                                    Cursor = Cursors.Default
                                    MsgBox("Update failed!" & vbCrLf & "Incorrect response for data block " & s.ToString & ".")
                                    btnUpdate.Text = "Update"
                                    Exit Sub
                                End If
                                'ADDRESS IS LENGTH INCREASED BY 128 WORDS OR 256 BYTES
                                StartAddress += 128
                            Next
                            'FLUSH SERIAL BUFFER
                            comPort.DiscardInBuffer()
                            'SEND FINISH CODE
                            comPort.Write(New Byte() {&H55, ProductCode, &HFF, &HFF}, 0, 4)
                            'WAIT TERMINAL TO RESTART
                            Thread.Sleep(100)
                            ' Reached after every block is acknowledged and the finish frame 0x55,
                            ' code, 0xFF, 0xFF has been sent, followed by a 100 ms pause.
                            MsgBox("Update finished!")
                            ProgressBar1.Value = 0
                            btnUpdate.Text = "Update"
                            Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                Next
                ' Reached only when all 21 attempts time out or return fewer than six bytes.
                MsgBox("Update failed!" & vbCrLf & "No response from device.")
            Catch ex As Exception
                ' Catches failures such as a port that cannot open or a missing firmware file.
                MsgBox(Now.TimeOfDay.ToString & " " & System.Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
            End Try
            ' Restores the button and cursor after the no-response and exception paths.
            btnUpdate.Text = "Update"
            Cursor = Cursors.Default
        Else
            ' A second click only raises the flag, and the running handler acts on it at its next
            ' poll.
            OtkaziUpdate = True
        End If
    End Sub

    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick
        ' A single tick ends the current wait as a timeout.
        tmrFirmwareUpdate.Enabled = False
    End Sub

    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown
        Dim SelectedPort As String = comboPorts.Text
        comboPorts.Items.Clear()
        ' Rebuilds the list of ports each time it opens and keeps the text already chosen.
        comboPorts.Items.AddRange(IO.Ports.SerialPort.GetPortNames)
        comboPorts.Text = SelectedPort
    End Sub

End Class
