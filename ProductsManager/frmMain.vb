''' <summary>
''' The products window: lists the products of Products\Products.xml and opens the chosen
''' product's window. Product windows read the chosen product's name from comboProducts.Text.
''' </summary>
Public Class frmMain

    Private ReadOnly Products As New DataSet

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadSettings()
        Text = OEM.SoftwareName
        btnAbout.Text = My.Resources.About
        btnAbout.Image = My.Resources.imgAbout
        btnUpdate.Text = My.Resources.ChecksoftwareUpdate
        btnUpdate.Image = My.Resources.imgUpdateSoftware

        ' Binding the list selects its first row, so the saved choice is read before.
        Dim selectedReader As Integer = My.Settings.SelectedReader
        Products.ReadXml(My.Application.Info.DirectoryPath & "\Products\Products.xml")
        comboProducts.DisplayMember = "Name"
        comboProducts.DataSource = Products.Tables(0)
        If selectedReader < comboProducts.Items.Count Then comboProducts.SelectedIndex = selectedReader
    End Sub

    Private Sub comboProducts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboProducts.SelectedIndexChanged
        My.Settings.SelectedReader = comboProducts.SelectedIndex
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        If comboProducts.SelectedItem Is Nothing Then Exit Sub
        rowSelectedDevice = CType(comboProducts.SelectedItem, DataRowView).Row
        Dim productWindow As Form
        If rowSelectedDevice("Form").ToString = "frmMTPAD_GEN2" Then
            productWindow = New frmMTPAD_GEN2(rowSelectedDevice)
        Else
            ' Every other product window takes the product code.
            productWindow = CType(Activator.CreateInstance(Type.GetType("ProductsManager." & rowSelectedDevice("Form").ToString, True), CInt(rowSelectedDevice("ProductCode"))), Form)
        End If
        productWindow.Show()
    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        Using form As New frmAbout
            form.ShowDialog(Me)
        End Using
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Using form As New frmUpdate
            form.ShowDialog(Me)
        End Using
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A library's settings are not saved on exit by themselves.
        My.Settings.Save()
    End Sub

End Class
