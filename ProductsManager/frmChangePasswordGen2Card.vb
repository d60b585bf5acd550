Public Class frmChangePasswordGen2Card
    ''' <summary>
    ''' Captions are assigned after InitializeComponent, because the controls exist only once it has
    ''' run.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Text = My.Resources.ReaderConfigurationPassword
        lblPassword.Text = My.Resources.frmLogin_PasswordLabel_Text
        lblPasswordWarning.Text = My.Resources.PasswordWarning
        chkChangePassword.Text = My.Resources.ChangeReaderPassword
        lblNewPassword.Text = My.Resources.frmChangeOperatorPassword_Label2_Text
        lblConfirmPassword.Text = My.Resources.frmChangeOperatorPassword_Label3_Text
        btnContinue.Text = My.Resources.ContinueX
        btnCancel.Text = My.Resources.frmLogin_btnCancel_Text
    End Sub

    Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPassword.TextChanged
        ' The check box only indicates length: it is checked at exactly six characters, so five or
        ' seven characters both leave it unchecked.
        CurrentPasswordValid.Checked = txtPassword.TextLength = 6
    End Sub

    Private Sub chkChangePassword_CheckedChanged(sender As Object, e As EventArgs) Handles chkChangePassword.CheckedChanged
        ' The new and confirm boxes accept input only while a change is requested. Unchecking
        ' keeps their text, but btnContinue then skips checking them.
        txtNewPassword.Enabled = chkChangePassword.Checked
        txtConfirmPassword.Enabled = chkChangePassword.Checked
    End Sub

    Private Sub txtNewPassword_TextChanged(sender As Object, e As EventArgs) Handles txtNewPassword.TextChanged
        NewPasswordValid.Checked = txtNewPassword.TextLength = 6
    End Sub

    Private Sub txtConfirmPassword_TextChanged(sender As Object, e As EventArgs) Handles txtConfirmPassword.TextChanged
        ' This checks length alone; btnContinue_Click checks that the two entries match.
        ConfirmPasswordValid.Checked = txtConfirmPassword.TextLength = 6
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        ' check incorrect password size
        If txtPassword.TextLength <> 6 Then
            MessageBox.Show(My.Resources.Password6char, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        If chkChangePassword.Checked Then
            If txtNewPassword.TextLength <> 6 Then
                MessageBox.Show(My.Resources.NewPassword6char, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            If txtConfirmPassword.Text <> txtNewPassword.Text Then
                MessageBox.Show(My.Resources.ConfirmPasswordNomatch, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
        End If
        ' Setting OK closes a modally shown form.
        DialogResult = DialogResult.OK
    End Sub
End Class
