' Flashes firmware to a device over a serial port. On load, the form shows the product's manual
' and history and lists the firmware versions found as p{code}_v*.xhc files. Clicking Update opens
' the chosen port and repeats a handshake until the device answers with the right product code. It
' then sends the firmware in 64-byte blocks with rising addresses and ends with a closing frame.
' The timer works as a timeout for each wait, and a second click on the same button sets a shared
' cancel flag.
Imports System.IO
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Threading
Imports System.Reflection


Public Class frmRB0408

    ''' <summary>
    ''' Builds every file path and must match the first byte of the device's handshake reply.
    ''' </summary>
    Private ReadOnly ProductCode As Integer
    Public Sub New(_ProductCode As Integer)
        InitializeComponent()
        ProductCode = _ProductCode
        Me.Text = frmMain.comboProducts.Text
    End Sub

    Private Sub frmDisplayModule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            txtManual.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\Manual.rtf")
            txtHistory.LoadFile($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\History.txt", RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            For Each file In Directory.GetFiles($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\", $"p{ProductCode}_v*.xhc", SearchOption.TopDirectoryOnly)
                ' Keeps the text after the last "v" and drops ".xhc", so "p12_v1.3.xhc" is listed
                ' as "1.3".
                comboFirmware.Items.Add(Replace((Split(file, "v").Last), ".xhc", ""))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmRB0408_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If comPort.IsOpen Then
            comPort.Close()
        End If
    End Sub

    ''' <summary>
    ''' Set by a click while an update runs; only the handshake wait loop reads it.
    ''' </summary>
    Dim OtkaziUpdate As Boolean
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click

        If btnUpdate.Text = "Update" Then

            Me.Cursor = Cursors.WaitCursor
            OtkaziUpdate = False
            btnUpdate.Text = "Cancel"

            Try
                ' Reopens only if the selected port changed or is closed, so repeated updates
                ' reuse the open port.
                If comboPorts.Text <> comPort.PortName OrElse Not comPort.IsOpen Then
                    If comPort.IsOpen Then comPort.Close()
                    comPort.PortName = comboPorts.Text
                    comPort.Open()
                End If

                ProgressBar1.Maximum = 20
                ' Makes 21 handshake attempts, and the progress bar counts down from 20 to 0 as a
                ' countdown.
                For i As Integer = 0 To 20
                    ProgressBar1.Value = 20 - i : lblCounter.Text = ProgressBar1.Value.ToString
                    comPort.DiscardInBuffer()
                    comPort.Write({&H55, &H55, &H55, &H11}, 0, 4)
                    tmrFirmwareUpdate.Enabled = True
                    ' Waits until the timer tick disables the timer or more than 5 bytes arrive.
                    ' DoEvents lets the tick and a Cancel click run on the UI thread.
                    Do
                        Thread.Sleep(1)
                        Application.DoEvents()
                        If OtkaziUpdate Then Me.Cursor = Cursors.Default : MsgBox("Update canceled!") : btnUpdate.Text = "Update" : Exit Sub
                    Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 5
                    tmrFirmwareUpdate.Enabled = False

                    If comPort.BytesToRead > 5 Then
                        Dim buffer(5) As Byte
                        comPort.Read(buffer, 0, 6)
                        If buffer(0) <> ProductCode Then Me.Cursor = Cursors.Default : MsgBox("Update failed!" & vbNewLine & "Incorrect product code - " & buffer(0).ToString) : btnUpdate.Text = "Update" : Exit Sub

                        Dim tmp = File.ReadAllBytes($"{My.Application.Info.DirectoryPath}\Products\{ProductCode}\p{ProductCode}_v{comboFirmware.Text}.xhc")
                        ' Sized tmp.Length-16, which skips a 16-byte header; a 1000-byte file
                        ' gives 984 bytes.
                        Dim bytes(tmp.Length - 17) As Byte
                        Array.ConstrainedCopy(tmp, 16, bytes, 0, bytes.Length)

                        ' Pads with &HFF to a multiple of 64, so 984 bytes become 1024 bytes (16
                        ' blocks, the last 40 bytes filled).
                        If bytes.Length Mod 64 > 0 Then
                            Dim tmp1 = bytes.Length
                            ReDim Preserve bytes((bytes.Length \ 64 + 1) * 64 - 1)
                            For j As Integer = tmp1 To bytes.Length - 1
                                bytes(j) = &HFF
                            Next
                        End If

                        ' With 16 blocks the maximum is 17, and the value ends at 16.
                        ProgressBar1.Value = 0 : ProgressBar1.Maximum = bytes.Length \ 64 + 1

                        Dim adress As UInt16 = &H800

                        For k As Integer = 0 To bytes.Length - 1 Step 64
                            comPort.DiscardInBuffer()
                            ProgressBar1.Value += 1 : lblCounter.Text = ProgressBar1.Value.ToString
                            comPort.Write({&H55, ProductCode}, 0, 2)
                            ' The 16-bit address goes out in host byte order after &H55 and the
                            ' product code, followed by 64 data bytes.
                            comPort.Write(BitConverter.GetBytes(adress), 0, 2)
                            comPort.Write(bytes, k, 64)

                            tmrFirmwareUpdate.Enabled = True
                            Do
                                Application.DoEvents()
                            Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 3
                            tmrFirmwareUpdate.Enabled = False

                            ' The device must reply with exactly 4 bytes per block; any other
                            ' count stops the update.
                            If comPort.BytesToRead <> 4 Then Me.Cursor = Cursors.Default : MsgBox("Update failed!" & vbNewLine & "Incorrect response for data block " & k.ToString & ".") : btnUpdate.Text = "Update" : Exit Sub

                            adress += 64
                        Next

                        comPort.DiscardInBuffer()
                        ' The closing frame uses address &HFFFF and carries no data.
                        comPort.Write({&H55, ProductCode, &HFF, &HFF}, 0, 4)
                        Thread.Sleep(100)
                        MsgBox("Update finished!") : ProgressBar1.Value = 0 : btnUpdate.Text = "Update" : Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next
                ' Reached only when all 21 handshake attempts time out.
                MsgBox("Update failed!" & vbNewLine & "No response from device.")
            Catch ex As Exception
                MsgBox(Now.TimeOfDay.ToString & " " & MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
            End Try

            btnUpdate.Text = "Update" : Me.Cursor = Cursors.Default

        Else
            OtkaziUpdate = True

        End If

    End Sub

    ''' <summary>
    ''' Turning the timer off is what ends the wait loops as a timeout.
    ''' </summary>
    Private Sub tmrFirmwareUpdate_Tick(sender As Object, e As EventArgs) Handles tmrFirmwareUpdate.Tick
        tmrFirmwareUpdate.Enabled = False
    End Sub

    ''' <summary>
    ''' Refreshes the port list each time the list opens, keeping the text already entered.
    ''' </summary>
    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown
        Dim tmp = comboPorts.Text
        comboPorts.Items.Clear()
        comboPorts.Items.AddRange(SerialPort.GetPortNames)
        comboPorts.Text = tmp
    End Sub

End Class
