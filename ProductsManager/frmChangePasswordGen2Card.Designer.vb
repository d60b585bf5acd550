<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePasswordGen2Card
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPasswordWarning = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblConfirmPassword = New System.Windows.Forms.Label()
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox()
        Me.lblNewPassword = New System.Windows.Forms.Label()
        Me.txtNewPassword = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.chkChangePassword = New System.Windows.Forms.CheckBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.CurrentPasswordValid = New System.Windows.Forms.CheckBox()
        Me.NewPasswordValid = New System.Windows.Forms.CheckBox()
        Me.ConfirmPasswordValid = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPasswordWarning
        '
        Me.lblPasswordWarning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblPasswordWarning, 3)
        Me.lblPasswordWarning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPasswordWarning.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblPasswordWarning.Location = New System.Drawing.Point(4, 47)
        Me.lblPasswordWarning.Margin = New System.Windows.Forms.Padding(4, 10, 4, 0)
        Me.lblPasswordWarning.Name = "lblPasswordWarning"
        Me.lblPasswordWarning.Size = New System.Drawing.Size(420, 150)
        Me.lblPasswordWarning.TabIndex = 0
        Me.lblPasswordWarning.Text = "lblPasswordWarning"
        Me.lblPasswordWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.lblConfirmPassword, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtConfirmPassword, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNewPassword, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtNewPassword, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPassword, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblPasswordWarning, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPassword, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.chkChangePassword, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnContinue, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.CurrentPasswordValid, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.NewPasswordValid, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ConfirmPasswordValid, 2, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 64)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(428, 356)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblConfirmPassword.AutoSize = True
        Me.lblConfirmPassword.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblConfirmPassword.Location = New System.Drawing.Point(4, 280)
        Me.lblConfirmPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        Me.lblConfirmPassword.Size = New System.Drawing.Size(145, 19)
        Me.lblConfirmPassword.TabIndex = 7
        Me.lblConfirmPassword.Text = "lblConfirmPassword"
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtConfirmPassword.Enabled = False
        Me.txtConfirmPassword.Location = New System.Drawing.Point(157, 278)
        Me.txtConfirmPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtConfirmPassword.MaxLength = 6
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.Size = New System.Drawing.Size(94, 22)
        Me.txtConfirmPassword.TabIndex = 6
        Me.txtConfirmPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNewPassword
        '
        Me.lblNewPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNewPassword.AutoSize = True
        Me.lblNewPassword.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblNewPassword.Location = New System.Drawing.Point(4, 243)
        Me.lblNewPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.Size = New System.Drawing.Size(119, 19)
        Me.lblNewPassword.TabIndex = 5
        Me.lblNewPassword.Text = "lblNewPassword"
        '
        'txtNewPassword
        '
        Me.txtNewPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtNewPassword.Enabled = False
        Me.txtNewPassword.Location = New System.Drawing.Point(157, 241)
        Me.txtNewPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNewPassword.MaxLength = 6
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.Size = New System.Drawing.Size(94, 22)
        Me.txtNewPassword.TabIndex = 4
        Me.txtNewPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblPassword.Location = New System.Drawing.Point(4, 9)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(88, 19)
        Me.lblPassword.TabIndex = 2
        Me.lblPassword.Text = "lblPassword"
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtPassword.Location = New System.Drawing.Point(157, 7)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.MaxLength = 6
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(94, 22)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Text = "000000"
        Me.txtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkChangePassword
        '
        Me.chkChangePassword.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.chkChangePassword, 2)
        Me.chkChangePassword.Location = New System.Drawing.Point(0, 197)
        Me.chkChangePassword.Margin = New System.Windows.Forms.Padding(0)
        Me.chkChangePassword.Name = "chkChangePassword"
        Me.chkChangePassword.Size = New System.Drawing.Size(184, 37)
        Me.chkChangePassword.TabIndex = 3
        Me.chkChangePassword.Text = "chkChangePassword"
        Me.chkChangePassword.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(318, 314)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 36)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnContinue.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnContinue.Location = New System.Drawing.Point(172, 314)
        Me.btnContinue.Margin = New System.Windows.Forms.Padding(4, 6, 20, 6)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(122, 36)
        Me.btnContinue.TabIndex = 9
        Me.btnContinue.Text = "btnContinue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'CurrentPasswordValid
        '
        Me.CurrentPasswordValid.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CurrentPasswordValid.AutoSize = True
        Me.CurrentPasswordValid.Checked = True
        Me.CurrentPasswordValid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CurrentPasswordValid.Enabled = False
        Me.CurrentPasswordValid.Location = New System.Drawing.Point(353, 0)
        Me.CurrentPasswordValid.Margin = New System.Windows.Forms.Padding(0)
        Me.CurrentPasswordValid.Name = "CurrentPasswordValid"
        Me.CurrentPasswordValid.Size = New System.Drawing.Size(35, 37)
        Me.CurrentPasswordValid.TabIndex = 10
        Me.CurrentPasswordValid.UseVisualStyleBackColor = True
        '
        'NewPasswordValid
        '
        Me.NewPasswordValid.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NewPasswordValid.AutoSize = True
        Me.NewPasswordValid.Enabled = False
        Me.NewPasswordValid.Location = New System.Drawing.Point(353, 234)
        Me.NewPasswordValid.Margin = New System.Windows.Forms.Padding(0)
        Me.NewPasswordValid.Name = "NewPasswordValid"
        Me.NewPasswordValid.Size = New System.Drawing.Size(35, 37)
        Me.NewPasswordValid.TabIndex = 11
        Me.NewPasswordValid.UseVisualStyleBackColor = True
        '
        'ConfirmPasswordValid
        '
        Me.ConfirmPasswordValid.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ConfirmPasswordValid.AutoSize = True
        Me.ConfirmPasswordValid.Enabled = False
        Me.ConfirmPasswordValid.Location = New System.Drawing.Point(353, 271)
        Me.ConfirmPasswordValid.Margin = New System.Windows.Forms.Padding(0)
        Me.ConfirmPasswordValid.Name = "ConfirmPasswordValid"
        Me.ConfirmPasswordValid.Size = New System.Drawing.Size(35, 37)
        Me.ConfirmPasswordValid.TabIndex = 12
        Me.ConfirmPasswordValid.UseVisualStyleBackColor = True
        '
        'frmChangePasswordGen2Card
        '
        Me.AcceptButton = Me.btnContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(435, 424)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmChangePasswordGen2Card"
        Me.Padding = New System.Windows.Forms.Padding(3, 64, 4, 4)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmChangePasswordGen2Card"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblPasswordWarning As Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As Windows.Forms.TableLayoutPanel
    Friend WithEvents lblConfirmPassword As Windows.Forms.Label
    Friend WithEvents txtConfirmPassword As Windows.Forms.TextBox
    Friend WithEvents lblNewPassword As Windows.Forms.Label
    Friend WithEvents txtNewPassword As Windows.Forms.TextBox
    Friend WithEvents lblPassword As Windows.Forms.Label
    Friend WithEvents txtPassword As Windows.Forms.TextBox
    Friend WithEvents chkChangePassword As Windows.Forms.CheckBox
    Friend WithEvents btnCancel As Windows.Forms.Button
    Friend WithEvents btnContinue As Windows.Forms.Button
    Friend WithEvents CurrentPasswordValid As Windows.Forms.CheckBox
    Friend WithEvents NewPasswordValid As Windows.Forms.CheckBox
    Friend WithEvents ConfirmPasswordValid As Windows.Forms.CheckBox
End Class
