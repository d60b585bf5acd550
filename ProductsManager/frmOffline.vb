' Offline firmware updater for one product's USB reader. On load it shows the product's manual and
' history, lists the product's firmware files, and watches two USB connections: one for normal
' mode and one for bootloader mode. Both connections report attach and detach to the same handler,
' which refreshes the status label and the update button. An update sends a command to a reader in
' normal mode, then runs OfflineBootloader.exe on the chosen firmware file and waits for it to
' exit.
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports USBDevice

Public Class frmOffline
    ReadOnly ProductCode As Integer
    Dim USBLock As USBConnection
    Dim USBLockBootloader As USBConnection
    Dim FwVersion As Version
    ReadOnly hexfileX As HexFile
    ReadOnly ReaderNotFound As String = "Reader not found"
    Public Sub New(ByVal _ProductCode As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ProductCode = _ProductCode
        ' The window title is taken from the product combo box on frmMain.
        Me.Text = frmMain.comboProducts.Text

    End Sub

    Private Sub frmOffline_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The documents have their own Try block, so a missing manual or history file does not
        ' stop the firmware list or the USB setup.
        Try
            'Firmware information
            txtManual.LoadFile(String.Format("{0}\Products\{1}\Manual.rtf", My.Application.Info.DirectoryPath, ProductCode))
            txtHistory.LoadFile(String.Format("{0}\Products\{1}\History.txt", My.Application.Info.DirectoryPath, ProductCode), RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            For Each file As String In IO.Directory.GetFiles(String.Format("{0}\Products\{1}\", My.Application.Info.DirectoryPath, ProductCode), String.Format("p{0}_v*.ehx", ProductCode), SearchOption.TopDirectoryOnly)
                ' This keeps the text after the last "v" in the path, minus the extension, so
                ' "...\p12_v1.3.ehx" gives "1.3".
                comboFirmware.Items.Add(Replace(Split(file, "v").Last, ".ehx", ""))
            Next

            USBLock = New USBConnection(63, 1240)
            AddHandler USBLock.USBEvent, AddressOf USBLockEventHandler
            USBLockBootloader = New USBConnection(60, 1240)
            AddHandler USBLockBootloader.USBEvent, AddressOf USBLockEventHandler
            'Enable controls
            EnableControl()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If comboFirmware.Text = "" Then
            MsgBox("Select firmware version!")
            Exit Sub
        End If
        btnUpdate.Enabled = False
        ' FirmwareUpdate blocks this thread until the external tool exits, so the button is
        ' disabled until then to stop a second click.
        Cursor = Cursors.WaitCursor
        FirmwareUpdate()
        Cursor = Cursors.Default
        btnUpdate.Enabled = True
    End Sub

    Sub USBLockEventHandler(ByVal sender As Object, ByVal connected As Boolean)
        EnableControl()
    End Sub


    Sub EnableControl()
        ' The button stays disabled unless a bootloader-mode device is attached or the version
        ' query succeeds.
        btnUpdate.Enabled = False
        If USBLock.DeviceAttached Then
            getProductVersion()
        ElseIf USBLockBootloader.DeviceAttached Then
            btnUpdate.Enabled = True
            lblMessage.Text = "Device connected, make sure it is right model"
        Else
            lblMessage.Text = ReaderNotFound
        End If
    End Sub

    Sub getProductVersion()
        Try
            ' A VB array bound of 64 gives 65 bytes, indexes 0 to 64.
            Dim buf(64) As Byte
            buf(2) = &H4
            buf(3) = &HA1
            buf(4) = &HA5
            Dim ret As Byte()
            ret = USBLock.SendData(buf, True, True, 0)
            If IsNothing(ret) Then
                MsgBox("No response from reader.")
                Exit Sub
            End If
            ' Reply byte 4 must equal this form's product code. Bytes 5 and 6 are the firmware
            ' major and minor version, and bytes 7 and 8 are the bootloader version.
            If ProductCode <> ret(4) Then
                MsgBox("No response from reader.")
                Exit Sub
            End If
            FwVersion = New Version(CInt(ret(5)), CInt(ret(6)))
            lblMessage.Text = String.Format("Reader connected, Firmware: {0}, Bootloader: {1}.{2}", FwVersion, ret(7), ret(8))
            btnUpdate.Enabled = True
        Catch ex As Exception
            MsgBox(MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    Sub FirmwareUpdate()
        Try
            Dim buf As Byte()
            Dim ret As Byte()
            ' The command is sent only to a reader in normal mode. A device already in bootloader
            ' mode goes straight to the tool.
            If USBLock.DeviceAttached Then
                ReDim buf(64)
                buf(2) = &H15
                buf(3) = &H12
                ret = USBLock.SendData(buf, True, True, 0)
                If IsNothing(ret) Then
                    MsgBox("No response from reader.")
                    Exit Sub
                End If
            End If

            Thread.Sleep(300)

            Dim startInfo As New ProcessStartInfo
            With startInfo
                .FileName = String.Format("{0}\OfflineBootloader.exe", My.Application.Info.DirectoryPath)
                ' The file path is rebuilt from the same pattern used to fill the list. Product 12
                ' with version "1.3" gives "p12_v1.3.ehx", quoted in case the path contains
                ' spaces.
                .Arguments = String.Format("""{0}\Products\{1}\p{2}_v{3}.ehx""", My.Application.Info.DirectoryPath, ProductCode, ProductCode, comboFirmware.Text)
            End With
            Using p As Process = Process.Start(startInfo)
                p.WaitForInputIdle()
                p.WaitForExit()
            End Using

        Catch ex As Exception
            MsgBox(MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

End Class
