''' <summary>
''' Lets the user flash firmware to a serial-connected device whose product code was passed to the
''' constructor, and view that product's manual, history and available firmware versions. The load
''' handler fills the display boxes and the version list from the product's folder under the
''' application directory. The update button first runs a handshake, retrying until the device
''' answers with the same product code, then streams the chosen image in 64-byte blocks and waits
''' for each block's reply. A second click on the same button sets a cancel flag. The timer only
''' limits each wait by switching itself off on its first tick.
''' </summary>
Public Class frmEX6
    Private ReadOnly ProductCode As Integer

    ''' <summary>
    ''' Cancel request raised by a second click on the update button, reset at the start of each
    ''' update.
    ''' </summary>
    Private OtkaziUpdate As Boolean

    Public Sub New(ByVal _ProductCode As Integer)
        InitializeComponent()

        ProductCode = _ProductCode
        Me.Text = frmMain.comboProducts.Text
    End Sub

    Private Sub frmDisplayModule_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' If the manual fails to load, the catch also skips the history file, but the firmware
            ' scan below still runs.
            txtManual.LoadFile(String.Format("{0}\Products\{1}\Manual.rtf", My.Application.Info.DirectoryPath, ProductCode))
            txtHistory.LoadFile(String.Format("{0}\Products\{1}\History.txt", My.Application.Info.DirectoryPath, ProductCode), RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            Dim listaXHB As String() = System.IO.Directory.GetFiles(String.Format("{0}\Products\{1}\", My.Application.Info.DirectoryPath, ProductCode), String.Format("p{0}_v*.xhb", ProductCode), IO.SearchOption.TopDirectoryOnly)
            For Each s As String In listaXHB
                ' The version is taken from the text after the last "v" in the path, so
                ' "p7_v1.2.xhb" lists as "1.2".
                comboFirmware.Items.Add(Replace(Split(s, "v").Last, ".xhb", ""))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmEX6_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If comPort.IsOpen Then comPort.Close()
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If btnUpdate.Text = "Update" Then
            Cursor = Cursors.WaitCursor

            OtkaziUpdate = False
            btnUpdate.Text = "Cancel"

            Try
                ' The port is reopened only when the selected name differs or the port is closed,
                ' so repeated updates reuse an open connection.
                If (comboPorts.Text <> comPort.PortName) OrElse (comPort.IsOpen = False) Then
                    If comPort.IsOpen Then comPort.Close()
                    comPort.PortName = comboPorts.Text
                    comPort.Open()
                End If

                Dim BrojPokusaja As Integer
                With ProgressBar1
                    .Maximum = 20
                End With


                ' There are up to 21 handshake attempts, and the bar counts down from 20 to 0 as
                ' they are used.
                For BrojPokusaja = 0 To 20
                    With ProgressBar1
                        .Value = 20 - BrojPokusaja
                        lblCounter.Text = .Value.ToString
                    End With

                    comPort.DiscardInBuffer()
                    comPort.Write({&H55, &H55, &H55, &H11}, 0, 4)

                    tmrFirmwareUpdate.Enabled = True
                    ' DoEvents keeps the form responsive so the timer can tick and a Cancel click
                    ' can set the flag.
                    Do
                        Threading.Thread.Sleep(1)
                        My.Application.DoEvents()

                        If OtkaziUpdate Then
                            Cursor = Cursors.Default
                            MsgBox("Update canceled!")
                            btnUpdate.Text = "Update"
                            Exit Sub
                        End If
                    Loop While tmrFirmwareUpdate.Enabled AndAlso (comPort.BytesToRead <= 5)
                    tmrFirmwareUpdate.Enabled = False

                    If comPort.BytesToRead > 5 Then
                        Dim Odgovor(5) As Byte
                        comPort.Read(Odgovor, 0, 6)

                        If Odgovor(0) <> ProductCode Then
                            Cursor = Cursors.Default
                            MsgBox("Update failed!" & vbNewLine & "Incorrect product code - " & Odgovor(0).ToString)
                            btnUpdate.Text = "Update"
                            Exit Sub
                        End If


                        Dim dataBin As Byte() = IO.File.ReadAllBytes(String.Format("{0}\Products\{1}\p{2}_v{3}.xhb", My.Application.Info.DirectoryPath, ProductCode, ProductCode, comboFirmware.Text))
                        ' The array gets dataBin.Length - 16 elements, so the first 16 bytes of
                        ' the file are dropped.
                        Dim data(dataBin.Length - 17) As Byte
                        Array.ConstrainedCopy(dataBin, 16, data, 0, data.Length)

                        Dim BrojBajtova, CountBlocks As Integer
                        ' A short last block is padded with &HFF. For example, a 150-byte file
                        ' leaves 134 bytes, and 134 Mod 64 = 6, so the array grows to 192 and
                        ' bytes 134 to 191 become &HFF.
                        If data.Length Mod 64 > 0 Then
                            BrojBajtova = data.Length
                            ReDim Preserve data(((data.Length \ 64) + 1) * 64 - 1)
                            For i As Integer = BrojBajtova To data.Length - 1
                                data(i) = &HFF
                            Next
                        End If

                        ProgressBar1.Value = 0
                        ' The maximum is one more than the number of blocks, so three blocks give
                        ' a maximum of 4.
                        ProgressBar1.Maximum = data.Length \ 64 + 1
                        Dim RegAdr As UShort = &H800
                        For pos As Integer = 0 To data.Length - 1 Step 64
                            comPort.DiscardInBuffer()

                            With ProgressBar1
                                .Value += 1
                                lblCounter.Text = .Value.ToString
                            End With

                            comPort.Write({85, ProductCode}, 0, 2)
                            ' The two address bytes are sent in the machine's byte order as given
                            ' by BitConverter.
                            comPort.Write(BitConverter.GetBytes(RegAdr), 0, 2)
                            comPort.Write(data, pos, 64)

                            tmrFirmwareUpdate.Enabled = True
                            Do
                                My.Application.DoEvents()
                            Loop While tmrFirmwareUpdate.Enabled AndAlso (comPort.BytesToRead <= 3)
                            tmrFirmwareUpdate.Enabled = False

                            ' A reply counts as correct only when exactly 4 bytes are waiting.
                            ' Fewer bytes after a timeout, or extra bytes, both stop the update.
                            If comPort.BytesToRead <> 4 Then
                                Cursor = Cursors.Default
                                MsgBox("Update failed!" & vbNewLine & "Incorrect response for data block " & pos.ToString & ".")
                                btnUpdate.Text = "Update"
                                Exit Sub
                            End If

                            ' The address advances by 64 per block: &H800, &H840, &H880, and so
                            ' on.
                            RegAdr += CUShort(&H40)
                        Next

                        comPort.DiscardInBuffer()
                        ' This closing frame is sent without waiting for a reply. Only a fixed 100
                        ' ms pause follows.
                        comPort.Write({85, ProductCode, &HFF, &HFF}, 0, 4)
                        Threading.Thread.Sleep(100)


                        MsgBox("Update finished!")
                        ProgressBar1.Value = 0
                        btnUpdate.Text = "Update"
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                Next BrojPokusaja
                ' Reached only when all 21 handshake attempts pass without 6 or more reply bytes.
                MsgBox("Update failed!" & vbNewLine & "No response from device.")

            Catch ex As Exception
                MsgBox(Now.TimeOfDay.ToString & " " & Reflection.MethodBase.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
            End Try

            btnUpdate.Text = "Update"
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Runs only when the button reads "Cancel". The flag is read in the handshake wait loop.
        OtkaziUpdate = True
    End Sub

    Private Sub tmrFirmwareUpdate_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrFirmwareUpdate.Tick
        ' Turning the timer off is the timeout signal that the wait loops check.
        tmrFirmwareUpdate.Enabled = False
    End Sub

    Private Sub comboPorts_DropDown(sender As Object, e As EventArgs) Handles comboPorts.DropDown
        Dim PreviousPort As String = comboPorts.Text
        comboPorts.Items.Clear()
        comboPorts.Items.AddRange(IO.Ports.SerialPort.GetPortNames)
        ' Puts the previous selection back after the port list is rebuilt.
        comboPorts.Text = PreviousPort
    End Sub
End Class
