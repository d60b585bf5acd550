<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowSettings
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
        txtSeting = New TextBox()
        btnCancel = New Button()
        btnLoadSettings = New Button()
        SuspendLayout()
        ' 
        ' txtSeting
        ' 
        txtSeting.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        txtSeting.Location = New Point(19, 17)
        txtSeting.Margin = New Padding(4)
        txtSeting.Multiline = True
        txtSeting.Name = "txtSeting"
        txtSeting.ScrollBars = ScrollBars.Both
        txtSeting.Size = New Size(701, 399)
        txtSeting.TabIndex = 0
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.AutoSizeMode = AutoSizeMode.GrowAndShrink
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Location = New Point(557, 436)
        btnCancel.Margin = New Padding(5, 7, 5, 7)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(106, 36)
        btnCancel.TabIndex = 1
        btnCancel.Text = "btnCancel"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' btnLoadSettings
        ' 
        btnLoadSettings.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnLoadSettings.AutoSize = True
        btnLoadSettings.AutoSizeMode = AutoSizeMode.GrowAndShrink
        btnLoadSettings.DialogResult = DialogResult.OK
        btnLoadSettings.Location = New Point(17, 446)
        btnLoadSettings.Margin = New Padding(5, 7, 5, 7)
        btnLoadSettings.Name = "btnLoadSettings"
        btnLoadSettings.Size = New Size(114, 26)
        btnLoadSettings.TabIndex = 2
        btnLoadSettings.Text = "btnLoadSettings"
        btnLoadSettings.UseVisualStyleBackColor = True
        ' 
        ' frmShowSettings
        ' 
        AutoScaleDimensions = New SizeF(8F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(741, 480)
        Controls.Add(btnLoadSettings)
        Controls.Add(btnCancel)
        Controls.Add(txtSeting)
        Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Margin = New Padding(4)
        Name = "frmShowSettings"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "frmShowSettings"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents txtSeting As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnLoadSettings As Button
End Class
