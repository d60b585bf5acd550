''' <summary>
''' Dialog that collects the settings for a new card encryption: a name, the master key choice, an
''' application ID, a file number from 0 to 31 and a 32-character application key. Help labels show
''' message boxes, and two buttons fill the ID and key from a new GUID. The save handler runs its
''' checks in order, stops at the first failure with a warning, and sets DialogResult to OK only
''' when every check passes. When shown modally, setting DialogResult closes the form, and the
''' caller then reads the entered values.
''' </summary>
Public Class frmEncryption

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        For dataIndex As Integer = 0 To 31
            ' Items are added in order, so each item's index equals its value.
            comboFileID.Items.Add(dataIndex)
        Next
        ' Index 1 holds the value 1, so file number 1 is preselected.
        comboFileID.SelectedIndex = 1

    End Sub

    Private Sub txtName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtName.KeyPress
        ' Setting Handled to True discards the keystroke, so the result of isNameText decides
        ' which characters are blocked.
        e.Handled = KeyPressFilters.isNameText(Asc(e.KeyChar))
    End Sub

    Private Sub lblHelpDesfireMasterKey_Click(sender As Object, e As EventArgs) Handles lblHelpDesfireMasterKey.Click
        MessageBox.Show($"Master Key is the main key to access the card.{vbNewLine}{vbNewLine}Use default key unless card is formatted by other system where this key is not at default value.{vbNewLine}{vbNewLine}If custom key is used, card has to be configured by the other system before you create encription by this software.", lblDesfireMasterKey.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub rbCustomMasterKey_CheckedChanged(sender As Object, e As EventArgs) Handles rbCustomMasterKey.CheckedChanged
        ' The custom key box is only editable while this option is checked, and the save check on
        ' its length applies only in that case.
        txtCustomMasterKey.Enabled = rbCustomMasterKey.Checked
    End Sub

    Private Sub lblHelpCustomMasterKey_Click(sender As Object, e As EventArgs) Handles lblHelpCustomMasterKey.Click
        MessageBox.Show($"Custom Master Key entry will be used to access the card and create encryption files.{vbNewLine}{vbNewLine}Cards that you will use has to have this Master Key already programmed by other system.{vbNewLine}{vbNewLine}Enter number in hexadecimal format (0-9 and A to F) with 32 characters.", lblCustomMasterKey.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnRandomAID_Click(sender As Object, e As EventArgs) Handles btnRandomAID.Click
        Dim appID As Guid = Guid.NewGuid
        ' A GUID string starts with 8 hex digits, so the first 6 characters are always hex, for
        ' example "3f2a9c" from "3f2a9c71-...".
        txtApplicationID.Text = Mid(appID.ToString, 1, 6)
    End Sub

    Private Sub lblHelpAppID_Click(sender As Object, e As EventArgs) Handles lblHelpAppID.Click
        MessageBox.Show($"Application ID is application identificator for your system.{vbNewLine}{vbNewLine}Keep a safe copy and do not share it with unauthorized persons.{vbNewLine}{vbNewLine}Enter number in hexadecimal format (0-9 and A to F) with 6 characters", lblApplicationID.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub lblHelpFileID_Click(sender As Object, e As EventArgs) Handles lblHelpFileID.Click
        MessageBox.Show($"File ID is file identificator for your system.{vbNewLine}{vbNewLine}Keep a safe copy and do not share it with unauthorized persons.", lblFileID.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub txtRandomAppKey_Click(sender As Object, e As EventArgs) Handles txtRandomAppKey.Click
        Dim appKey As Guid = Guid.NewGuid
        ' Removing the four hyphens leaves exactly 32 lowercase hex digits, which passes the
        ' 32-character check in btnSave_Click.
        txtApplicationKey.Text = Replace(appKey.ToString, "-", "")
    End Sub

    Private Sub lblAppKeyHelp_Click(sender As Object, e As EventArgs) Handles lblAppKeyHelp.Click
        MessageBox.Show($"Application Key entry will be used to access the card and create encryption files.{vbNewLine}{vbNewLine}Enter number in hexadecimal format (0-9 and A to F) with 32 characters.", lblApplicationKey.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If txtName.TextLength = 0 Then
            MessageBox.Show("Enter Encryption name.", "New encryption", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtName.Focus()
            Exit Sub
        End If

        ' Only the length is checked here, not whether the characters are hex.
        If rbCustomMasterKey.Checked AndAlso txtCustomMasterKey.TextLength <> 32 Then
            MessageBox.Show("Custom Master key length is not 32 chars!", "New encryption", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If txtApplicationID.TextLength = 0 Then
            MessageBox.Show("Application ID is empty!", "New encryption", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim appIdValue As Integer
        Try
            ' Parses the text as base 16, so "1A2B3C" gives 1715004, and a non-hex character
            ' raises FormatException.
            appIdValue = Convert.ToInt32(txtApplicationID.Text, 16)
        Catch ex As FormatException
            MessageBox.Show("Application ID must be a hexadecimal number (0-9 and A to F)!", "New encryption", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtApplicationID.Focus()
            Exit Sub
        End Try
        ' Text such as "000000" parses to 0 and is rejected here.
        If appIdValue = 0 Then
            MessageBox.Show("Application ID cannot be 0!", "New encryption", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If txtApplicationKey.TextLength <> 32 Then
            MessageBox.Show("Application key length is not 32 chars!", "New encryption", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The file path is built from EncryptDir, the name and EncryptExtension, so the name must
        ' be unique among the saved encryption files.
        If IO.File.Exists($"{EncryptDir}\{txtName.Text}.{EncryptExtension}") Then
            MessageBox.Show("Encryption with the same name already exists.", "New encryption", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtName.Focus()
            Exit Sub
        End If

        ' Reached only after every check above has passed.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
