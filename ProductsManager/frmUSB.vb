''' <summary>
''' Lists the firmware images stored for one product, shows that product's manual and history, and
''' writes a chosen image to an attached USB reader. The constructor fixes the product code. Load
''' fills the text boxes and firmware list, then subscribes to reader USB events and checks the
''' device already attached. EnableControl handles both that first check and every later event,
''' enabling updates only when the device type equals the product code. Closing unsubscribes and
''' disposes the reader.
''' </summary>
Public Class frmUSB
    Private USBReader As New DesktopReaderNoBio.Reader
    Private ReadOnly ProductCode As Integer

    Public Sub New(_ProductCode As Integer)
        InitializeComponent()
        ProductCode = _ProductCode
        ' The title comes from the main form's product combo, so it shows whatever was selected
        ' there when this form was built.
        Me.Text = frmMain.comboProducts.Text
    End Sub

    Private Sub frmUSB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The manual and history loads have their own Try, so a missing manual or history
            ' file does not stop the firmware scan.
            txtManual.LoadFile(String.Format("{0}\Products\{1}\Manual.rtf", My.Application.Info.DirectoryPath, ProductCode))
            txtHistory.LoadFile(String.Format("{0}\Products\{1}\History.txt", My.Application.Info.DirectoryPath, ProductCode), RichTextBoxStreamType.PlainText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            Dim Listfw() As String = IO.Directory.GetFiles(String.Format("{0}\Products\{1}\", My.Application.Info.DirectoryPath, ProductCode), String.Format("p{0}_v*.xhc", ProductCode), IO.SearchOption.TopDirectoryOnly)
            For Each Item In Listfw
                ' The version is the text after the last "v" with ".xhc" removed; for example
                ' "p12_v1.4.xhc" gives "1.4". btnUpdate_Click rebuilds the file path from this
                ' text, so both formats must match.
                comboFirmware.Items.Add(Replace(Split(Item, "v").Last, ".xhc", ""))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        AddHandler USBReader.USBEvent, AddressOf USBEventHandler
        EnableControl(USBReader.AttachedDevice)
    End Sub

    Private Sub frmUSB_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The Nothing check lets a repeated Closing pass without touching the disposed reader.
        If USBReader IsNot Nothing Then
            RemoveHandler USBReader.USBEvent, AddressOf USBEventHandler
            USBReader.Dispose()
            USBReader = Nothing
        End If
    End Sub

    Public Sub USBEventHandler(sender As Object, e As DesktopReaderNoBio.USBEventArgs)
        EnableControl(e.device)
    End Sub

    Public Sub EnableControl(readertype As Integer)
        Try
            ' Any device type other than the product code disables updating.
            If readertype <> ProductCode Then
                lblMessage.Text = "Reader not found"
                btnUpdate.Enabled = False
            Else
                lblMessage.Text = String.Format("Reader attached, firmware {0}", USBReader.AttachedDeviceVersion)
                btnUpdate.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(String.Format("{0}, Exception: {1}", System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message), OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' The button stays disabled during the upgrade so a second click cannot start another one.
        btnUpdate.Enabled = False
        Try
            If comboFirmware.Text = "" Then
                MsgBox("Please select firmware")
            ElseIf MessageBox.Show(My.Resources.FirmwareUpgradeWarning, OEM.SoftwareName, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                ' For product 12 and version "1.4" this builds Products\12\p12_v1.4.xhc.
                Dim FileFWName As String = String.Format("{0}\Products\{1}\p{2}_v{3}.xhc", My.Application.Info.DirectoryPath, ProductCode, ProductCode, comboFirmware.Text)
                Dim buffer() As Byte = IO.File.ReadAllBytes(FileFWName)

                Dim result As Integer = USBReader.FirmwareUpgrade(buffer)
                ' Only 255 counts as success. Any other code is shown with its ErrorCodes name,
                ' which is blank when the code is not defined.
                If result <> 255 Then
                    MsgBox(String.Format("{0}{1} {2}: {3}", My.Resources.FirmwareUpgradeFailed, vbNewLine, result, System.Enum.GetName(GetType(DesktopReaderNoBio.ConstantsUSB.ErrorCodes), result)))
                Else
                    MsgBox(My.Resources.FirmwareUpgradeDone)
                End If
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception: ," & ex.Message)
        End Try
        ' These lines follow the Try, so the cursor and button are restored even after a caught
        ' exception.
        Me.Cursor = Cursors.Default
        btnUpdate.Enabled = True
    End Sub

End Class
