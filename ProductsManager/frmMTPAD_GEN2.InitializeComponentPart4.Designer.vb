Partial Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        btnSaveTemplate.Text = "Save"
        btnSaveTemplate.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        btnSaveTemplate.UseAccentColor = False
        btnSaveTemplate.UseVisualStyleBackColor = False
        txtTemplateDesc.Dock = System.Windows.Forms.DockStyle.Fill
        txtTemplateDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtTemplateDesc.Location = New System.Drawing.Point(3, 88)
        txtTemplateDesc.Multiline = True
        txtTemplateDesc.Name = "txtTemplateDesc"
        txtTemplateDesc.Size = New System.Drawing.Size(1026, 294)
        txtTemplateDesc.TabIndex = 13
        txtTemplateDesc.Text = "Enter template description here"
        '
        'TabPageSerialNumber
        '
        TabPageSerialNumber.BackColor = System.Drawing.Color.White
        TabPageSerialNumber.Controls.Add(Splitter1)
        TabPageSerialNumber.Controls.Add(ButtonWriteSerialNumber)
        TabPageSerialNumber.Controls.Add(LabelSerialNumberDescription)
        TabPageSerialNumber.Controls.Add(MaskedTextBoxSerialNumber)
        TabPageSerialNumber.Controls.Add(LabelSerialNumber)
        TabPageSerialNumber.Location = New System.Drawing.Point(4, 28)
        TabPageSerialNumber.Name = "TabPageSerialNumber"
        TabPageSerialNumber.Padding = New System.Windows.Forms.Padding(3)
        TabPageSerialNumber.Size = New System.Drawing.Size(1038, WM_DEVICECHANGE)
        TabPageSerialNumber.TabIndex = 5
        TabPageSerialNumber.Text = "Serial Number"
        '
        'Splitter1
        '
        Splitter1.Location = New System.Drawing.Point(3, 3)
        Splitter1.Name = "Splitter1"
        Splitter1.Size = New System.Drawing.Size(3, 531)
        Splitter1.TabIndex = 4
        Splitter1.TabStop = False
        '
        'ButtonWriteSerialNumber
        '
        ButtonWriteSerialNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        ButtonWriteSerialNumber.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        ButtonWriteSerialNumber.BackColor = System.Drawing.Color.White
        ButtonWriteSerialNumber.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        ButtonWriteSerialNumber.Depth = 0
        ButtonWriteSerialNumber.HighEmphasis = True
        ButtonWriteSerialNumber.Icon = Nothing
        ButtonWriteSerialNumber.Location = New System.Drawing.Point(115, 1099)
        ButtonWriteSerialNumber.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        ButtonWriteSerialNumber.MouseState = MaterialSkin.MouseState.HOVER
        ButtonWriteSerialNumber.Name = "ButtonWriteSerialNumber"
        ButtonWriteSerialNumber.Size = New System.Drawing.Size(181, 36)
        ButtonWriteSerialNumber.TabIndex = 3
        ButtonWriteSerialNumber.Text = "Write Serial Number"
        ButtonWriteSerialNumber.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        ButtonWriteSerialNumber.UseAccentColor = False
        ButtonWriteSerialNumber.UseVisualStyleBackColor = False
        '
        'LabelSerialNumberDescription
        '
        LabelSerialNumberDescription.AutoSize = True
        LabelSerialNumberDescription.Depth = 0
        LabelSerialNumberDescription.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LabelSerialNumberDescription.Location = New System.Drawing.Point(9, 64)
        LabelSerialNumberDescription.MouseState = MaterialSkin.MouseState.HOVER
        LabelSerialNumberDescription.Name = "LabelSerialNumberDescription"
        LabelSerialNumberDescription.Size = New System.Drawing.Size(749, 19)
        LabelSerialNumberDescription.TabIndex = 2
        LabelSerialNumberDescription.Text = "(YY-MM-DD-SN) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "YY - Year(20-99)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MM - Month(01-12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DD - Day (01-31)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SN - Serial Number (1-" & _
    "65535)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MaskedTextBoxSerialNumber
        '
        MaskedTextBoxSerialNumber.Anchor = System.Windows.Forms.AnchorStyles.Left
        MaskedTextBoxSerialNumber.Location = New System.Drawing.Point(9, 1099)
        MaskedTextBoxSerialNumber.Mask = "00-00-00-00000"
        MaskedTextBoxSerialNumber.Name = "MaskedTextBoxSerialNumber"
        MaskedTextBoxSerialNumber.Size = New System.Drawing.Size(100, 22)
        MaskedTextBoxSerialNumber.TabIndex = 1
        '
        'LabelSerialNumber
        '
        LabelSerialNumber.AutoSize = True
        LabelSerialNumber.Depth = 0
        LabelSerialNumber.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LabelSerialNumber.Location = New System.Drawing.Point(6, 12)
        LabelSerialNumber.MouseState = MaterialSkin.MouseState.HOVER
        LabelSerialNumber.Name = "LabelSerialNumber"
        LabelSerialNumber.Size = New System.Drawing.Size(103, 19)
        LabelSerialNumber.TabIndex = 0
        LabelSerialNumber.Text = "Serial number:"
        '
        'TabPagePassword
        '
        TabPagePassword.BackColor = System.Drawing.Color.White
        TabPagePassword.Controls.Add(TableLayoutPanel9)
        TabPagePassword.Location = New System.Drawing.Point(4, 28)
        TabPagePassword.Name = "TabPagePassword"
        TabPagePassword.Padding = New System.Windows.Forms.Padding(3)
        TabPagePassword.Size = New System.Drawing.Size(1038, WM_DEVICECHANGE)
        TabPagePassword.TabIndex = 6
        TabPagePassword.Text = "Password"
        '
        'TableLayoutPanel9
        '
        TableLayoutPanel9.AutoSize = True
        TableLayoutPanel9.ColumnCount = 2
        TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel9.Controls.Add(LabelChangePassword, 0, 0)
        TableLayoutPanel9.Controls.Add(LabelNewPassword, 0, 2)
        TableLayoutPanel9.Controls.Add(Label20, 0, 3)
        TableLayoutPanel9.Controls.Add(TextBoxNewPassword, 1, 2)
        TableLayoutPanel9.Controls.Add(TextBoxConfirmNewPassword, 1, 3)
        TableLayoutPanel9.Controls.Add(ButtonChangePassword, 1, 4)
        TableLayoutPanel9.Controls.Add(Label9, 0, 1)
        TableLayoutPanel9.Controls.Add(TextBoxOldPassword, 1, 1)
        TableLayoutPanel9.Controls.Add(LabelResetPassword, 0, 6)
        TableLayoutPanel9.Controls.Add(ButtonCreateSnFile, 1, 7)
        TableLayoutPanel9.Controls.Add(ButtonSendResetKey, 1, 8)
        TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Top
        TableLayoutPanel9.Location = New System.Drawing.Point(3, 3)
        TableLayoutPanel9.Name = "TableLayoutPanel9"
        TableLayoutPanel9.RowCount = 10
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        TableLayoutPanel9.Size = New System.Drawing.Size(1032, 344)
        TableLayoutPanel9.TabIndex = 0
        '
        'LabelChangePassword
        '
        LabelChangePassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        LabelChangePassword.AutoSize = True
        TableLayoutPanel9.SetColumnSpan(LabelChangePassword, 2)
        LabelChangePassword.Depth = 0
        LabelChangePassword.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LabelChangePassword.Location = New System.Drawing.Point(5, 4)
        LabelChangePassword.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        LabelChangePassword.MouseState = MaterialSkin.MouseState.HOVER
        LabelChangePassword.Name = "LabelChangePassword"
        LabelChangePassword.Size = New System.Drawing.Size(128, 19)
        LabelChangePassword.TabIndex = 0
        LabelChangePassword.Text = "Change password"
        LabelChangePassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNewPassword
        '
        LabelNewPassword.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LabelNewPassword.AutoSize = True
        LabelNewPassword.Depth = 0
        LabelNewPassword.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LabelNewPassword.Location = New System.Drawing.Point(5, 63)
        LabelNewPassword.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        LabelNewPassword.MouseState = MaterialSkin.MouseState.HOVER
        LabelNewPassword.Name = "LabelNewPassword"
        LabelNewPassword.Size = New System.Drawing.Size(135, 24)
        LabelNewPassword.TabIndex = 1
        LabelNewPassword.Text = "New password:"
        LabelNewPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label20.AutoSize = True
        Label20.Depth = 0
        Label20.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Label20.Location = New System.Drawing.Point(5, 95)
        Label20.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Label20.MouseState = MaterialSkin.MouseState.HOVER
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(135, 24)
        Label20.TabIndex = 2
        Label20.Text = "Confirm password:"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxNewPassword
        '
        TextBoxNewPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBoxNewPassword.Location = New System.Drawing.Point(148, 62)
        TextBoxNewPassword.MaxLength = 6
        TextBoxNewPassword.Name = "TextBoxNewPassword"
        TextBoxNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        TextBoxNewPassword.Size = New System.Drawing.Size(165, 26)
        TextBoxNewPassword.TabIndex = 3
        '
        'TextBoxConfirmNewPassword
        '
        TextBoxConfirmNewPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBoxConfirmNewPassword.Location = New System.Drawing.Point(148, 94)
        TextBoxConfirmNewPassword.MaxLength = 6
        TextBoxConfirmNewPassword.Name = "TextBoxConfirmNewPassword"
        TextBoxConfirmNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        TextBoxConfirmNewPassword.Size = New System.Drawing.Size(165, 26)
        TextBoxConfirmNewPassword.TabIndex = 4
        '
        'ButtonChangePassword
        '
        ButtonChangePassword.AutoSize = False
        ButtonChangePassword.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        ButtonChangePassword.BackColor = System.Drawing.Color.White
        ButtonChangePassword.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        ButtonChangePassword.Depth = 0
        ButtonChangePassword.HighEmphasis = True
        ButtonChangePassword.Icon = Nothing
        ButtonChangePassword.Location = New System.Drawing.Point(150, 129)
        ButtonChangePassword.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        ButtonChangePassword.MouseState = MaterialSkin.MouseState.HOVER
        ButtonChangePassword.Name = "ButtonChangePassword"
        ButtonChangePassword.Size = New System.Drawing.Size(224, 36)
        ButtonChangePassword.TabIndex = 5
        ButtonChangePassword.Text = "Change Password"
        ButtonChangePassword.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        ButtonChangePassword.UseAccentColor = False
        ButtonChangePassword.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label9.AutoSize = True
        Label9.Depth = 0
        Label9.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Label9.Location = New System.Drawing.Point(3, 27)
        Label9.MouseState = MaterialSkin.MouseState.HOVER
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(139, 32)
        Label9.TabIndex = 6
        Label9.Text = "Old password:"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxOldPassword
        '
        TextBoxOldPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBoxOldPassword.Location = New System.Drawing.Point(148, 30)
        TextBoxOldPassword.MaxLength = 6
        TextBoxOldPassword.Name = "TextBoxOldPassword"
        TextBoxOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        TextBoxOldPassword.Size = New System.Drawing.Size(165, 26)
        TextBoxOldPassword.TabIndex = 7
        '
        'LabelResetPassword
        '
        LabelResetPassword.AutoSize = True
        TableLayoutPanel9.SetColumnSpan(LabelResetPassword, 2)
        LabelResetPassword.Depth = 0
        LabelResetPassword.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        LabelResetPassword.Location = New System.Drawing.Point(5, 205)
        LabelResetPassword.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        LabelResetPassword.MouseState = MaterialSkin.MouseState.HOVER
        LabelResetPassword.Name = "LabelResetPassword"
        LabelResetPassword.Size = New System.Drawing.Size(114, 19)
        LabelResetPassword.TabIndex = 8
        LabelResetPassword.Text = "Reset Password"
        LabelResetPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonCreateSnFile
        '
        ButtonCreateSnFile.AutoSize = False
        ButtonCreateSnFile.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        ButtonCreateSnFile.BackColor = System.Drawing.Color.White
        ButtonCreateSnFile.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        ButtonCreateSnFile.Depth = 0
        ButtonCreateSnFile.HighEmphasis = True
        ButtonCreateSnFile.Icon = Nothing
        ButtonCreateSnFile.Location = New System.Drawing.Point(150, 234)
        ButtonCreateSnFile.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        ButtonCreateSnFile.MouseState = MaterialSkin.MouseState.HOVER
        ButtonCreateSnFile.Name = "ButtonCreateSnFile"
        ButtonCreateSnFile.Size = New System.Drawing.Size(224, 36)
        ButtonCreateSnFile.TabIndex = 9
        ButtonCreateSnFile.Text = "Create Serial Number FIle"
        ButtonCreateSnFile.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        ButtonCreateSnFile.UseAccentColor = False
        ButtonCreateSnFile.UseVisualStyleBackColor = False
        '
        'ButtonSendResetKey
        '
        ButtonSendResetKey.AutoSize = False
        ButtonSendResetKey.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        ButtonSendResetKey.BackColor = System.Drawing.Color.White
        ButtonSendResetKey.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        ButtonSendResetKey.Depth = 0
        ButtonSendResetKey.HighEmphasis = True
        ButtonSendResetKey.Icon = Nothing
        ButtonSendResetKey.Location = New System.Drawing.Point(150, 282)
        ButtonSendResetKey.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        ButtonSendResetKey.MouseState = MaterialSkin.MouseState.HOVER
        ButtonSendResetKey.Name = "ButtonSendResetKey"
        ButtonSendResetKey.Size = New System.Drawing.Size(224, 36)
        ButtonSendResetKey.TabIndex = 10
        ButtonSendResetKey.Text = "Send Reset Key"
        ButtonSendResetKey.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        ButtonSendResetKey.UseAccentColor = False
        ButtonSendResetKey.UseVisualStyleBackColor = False
        '
        'tabFirmwareUpdate
        '
        tabFirmwareUpdate.BackColor = System.Drawing.Color.White
        tabFirmwareUpdate.Controls.Add(TableLayoutPanel2)
        tabFirmwareUpdate.Location = New System.Drawing.Point(4, 28)
        tabFirmwareUpdate.Name = "tabFirmwareUpdate"
        tabFirmwareUpdate.Size = New System.Drawing.Size(1038, WM_DEVICECHANGE)
        tabFirmwareUpdate.TabIndex = 7
        tabFirmwareUpdate.Text = "Firmware update"
        '
        'TableLayoutPanel2
        '
        TableLayoutPanel2.ColumnCount = 4
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        TableLayoutPanel2.Controls.Add(txtManual, 2, 2)
        TableLayoutPanel2.Controls.Add(txtHistory, 0, 2)
        TableLayoutPanel2.Controls.Add(Label21, 2, 1)
        TableLayoutPanel2.Controls.Add(Label18, 0, 1)
        TableLayoutPanel2.Controls.Add(lblCounter, 3, 3)
        TableLayoutPanel2.Controls.Add(ProgressBar1, 1, 3)
        TableLayoutPanel2.Controls.Add(comboFirmware, 1, 0)
        TableLayoutPanel2.Controls.Add(btnUpdate, 0, 3)
        TableLayoutPanel2.Controls.Add(Label2, 0, 0)
        TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 4
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        TableLayoutPanel2.Size = New System.Drawing.Size(1038, WM_DEVICECHANGE)
        TableLayoutPanel2.TabIndex = 0
        '
        'txtManual
        '
        TableLayoutPanel2.SetColumnSpan(txtManual, 2)
        txtManual.Dock = System.Windows.Forms.DockStyle.Fill
        txtManual.Location = New System.Drawing.Point(499, 56)
        txtManual.Name = "txtManual"
        txtManual.Size = New System.Drawing.Size(536, 434)
        txtManual.TabIndex = 14
        txtManual.Text = ""
        '
        'txtHistory
        '
        TableLayoutPanel2.SetColumnSpan(txtHistory, 2)
        txtHistory.Dock = System.Windows.Forms.DockStyle.Fill
        txtHistory.Location = New System.Drawing.Point(3, 56)
        txtHistory.Name = "txtHistory"
        txtHistory.Size = New System.Drawing.Size(490, 434)
        txtHistory.TabIndex = 13
        txtHistory.Text = ""
        '
        'Label21
        '
        Label21.Anchor = System.Windows.Forms.AnchorStyles.None
        Label21.AutoSize = True
        TableLayoutPanel2.SetColumnSpan(Label21, 2)
        Label21.Depth = 0
        Label21.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Label21.Location = New System.Drawing.Point(678, 33)
        Label21.MouseState = MaterialSkin.MouseState.HOVER
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(178, 19)
        Label21.TabIndex = 12
        Label21.Text = "Firmware upload manual"
        '
        'Label18
        '
        Label18.Anchor = System.Windows.Forms.AnchorStyles.None
        Label18.AutoSize = True
        TableLayoutPanel2.SetColumnSpan(Label18, 2)
        Label18.Depth = 0
        Label18.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Label18.Location = New System.Drawing.Point(191, 33)
        Label18.MouseState = MaterialSkin.MouseState.HOVER
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(113, 19)
        Label18.TabIndex = 11
        Label18.Text = "Revision history"
        '
        'lblCounter
        '
        lblCounter.Anchor = System.Windows.Forms.AnchorStyles.Left
        lblCounter.AutoSize = True
        lblCounter.Depth = 0
        lblCounter.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        lblCounter.Location = New System.Drawing.Point(936, 505)
        lblCounter.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        lblCounter.MouseState = MaterialSkin.MouseState.HOVER
        lblCounter.Name = "lblCounter"
        lblCounter.Size = New System.Drawing.Size(10, 19)
        lblCounter.TabIndex = 10
        lblCounter.Text = "0"
        '
        'ProgressBar1
        '
        ProgressBar1.Anchor = System.Windows.Forms.AnchorStyles.Left
        TableLayoutPanel2.SetColumnSpan(ProgressBar1, 2)
        ProgressBar1.Depth = 0
        ProgressBar1.Location = New System.Drawing.Point(211, 512)
        ProgressBar1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        ProgressBar1.MouseState = MaterialSkin.MouseState.HOVER
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Size = New System.Drawing.Size(700, 5)
        ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        ProgressBar1.TabIndex = 9
        '
        'comboFirmware
        '
        comboFirmware.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TableLayoutPanel2.SetColumnSpan(comboFirmware, 3)
        comboFirmware.DropDownHeight = 174
        comboFirmware.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        comboFirmware.DropDownWidth = 121
        comboFirmware.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        comboFirmware.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        comboFirmware.FormattingEnabled = True
        comboFirmware.IntegralHeight = False
        comboFirmware.ItemHeight = 17
        comboFirmware.Location = New System.Drawing.Point(211, 4)
        comboFirmware.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        comboFirmware.MaxDropDownItems = 4
        comboFirmware.Name = "comboFirmware"
        comboFirmware.Size = New System.Drawing.Size(123, 25)
        comboFirmware.TabIndex = 7
        '
        'btnUpdate
        '
        btnUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        btnUpdate.BackColor = System.Drawing.Color.White
        btnUpdate.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        btnUpdate.Depth = 0
        btnUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        btnUpdate.HighEmphasis = True
        btnUpdate.Icon = Nothing
        btnUpdate.Location = New System.Drawing.Point(5, 497)
        btnUpdate.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        btnUpdate.MouseState = MaterialSkin.MouseState.HOVER
        btnUpdate.Name = "btnUpdate"
        btnUpdate.Size = New System.Drawing.Size(196, 36)
        btnUpdate.TabIndex = 8
        btnUpdate.Text = "Update firmware"
        btnUpdate.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        btnUpdate.UseAccentColor = False
        btnUpdate.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Label2.AutoSize = True
        Label2.Depth = 0
        Label2.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Label2.Location = New System.Drawing.Point(5, 7)
        Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Label2.MouseState = MaterialSkin.MouseState.HOVER
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(196, 19)
        Label2.TabIndex = 6
        Label2.Text = "Available firmware versions"
        '
        'OpenFileDialog1
        '
        OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tmrFirmwareUpdate
        '
        tmrFirmwareUpdate.Interval = 5000
        '
        'comPort
        '
        comPort.DtrEnable = True
        comPort.ReadBufferSize = 2048
        comPort.ReadTimeout = 1000
        comPort.RtsEnable = True
        '
        'ToolTip1
        '
        ToolTip1.IsBalloon = True
        ToolTip1.ShowAlways = True
        ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frmMTPAD_GEN2
        '
        AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        BackColor = System.Drawing.Color.White
        ClientSize = New System.Drawing.Size(1058, 750)
        Controls.Add(tlpMain)
        Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ForeColor = System.Drawing.Color.Black
        Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Name = "frmMTPAD_GEN2"
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Text = "frmMTPAD_GEN2"
        tlpMain.ResumeLayout(False)
        tlpMain.PerformLayout()
        FlowLayoutPanel2.ResumeLayout(False)
        FlowLayoutPanel2.PerformLayout()
        TabDeviceConfiguration.ResumeLayout(False)
        TabpageBasic.ResumeLayout(False)
        TabpageBasic.PerformLayout()
        tlpConfiguration.ResumeLayout(False)
        tlpConfiguration.PerformLayout()
        flpConfigButtons.ResumeLayout(False)
        flpConfigButtons.PerformLayout()
        tlpWiegand.ResumeLayout(False)
        tlpWiegand.PerformLayout()
        tlpRS485.ResumeLayout(False)
        tlpRS485.PerformLayout()
        TableLayoutPanel8.ResumeLayout(False)
        TableLayoutPanel8.PerformLayout()
        FlowLayoutPanelCardOutput.ResumeLayout(False)
        FlowLayoutPanelCardOutput.PerformLayout()
        flpPINOutput.ResumeLayout(False)
        flpPINOutput.PerformLayout()
        tlpOSDP.ResumeLayout(False)
        tlpOSDP.PerformLayout()
        flp125KHz.ResumeLayout(False)
        flp125KHz.PerformLayout()
        flpMifare.ResumeLayout(False)
        flpMifare.PerformLayout()
        flpMifareEncryption.ResumeLayout(False)
        flpMifareEncryption.PerformLayout()
        flpMifareAntenna.ResumeLayout(False)
        flpMifareAntenna.PerformLayout()
        FlowLayoutPanel4.ResumeLayout(False)
        flpWS4.ResumeLayout(False)
        flpWS4.PerformLayout()
        tlpGreen.ResumeLayout(False)
        tlpGreen.PerformLayout()
        tlpRed.ResumeLayout(False)
        tlpBackcolor.ResumeLayout(False)
        tlpBackcolor.PerformLayout()
        TabDesico.ResumeLayout(False)
        TabDesico.PerformLayout()
        tlpDesicoConfiguration.ResumeLayout(False)
        tlpDesicoConfiguration.PerformLayout()
        FlowLayoutPanel1.ResumeLayout(False)
        FlowLayoutPanel1.PerformLayout()
        flpDesicoDataFormat.ResumeLayout(False)
        flpDesicoDataFormat.PerformLayout()
        TabPageTemplates.ResumeLayout(False)
        TableLayoutPanel7.ResumeLayout(False)
        TableLayoutPanel7.PerformLayout()
        FlowLayoutPanel3.ResumeLayout(False)
        FlowLayoutPanel3.PerformLayout()
        TabPageSerialNumber.ResumeLayout(False)
        TabPageSerialNumber.PerformLayout()
        TabPagePassword.ResumeLayout(False)
        TabPagePassword.PerformLayout()
        TableLayoutPanel9.ResumeLayout(False)
        TableLayoutPanel9.PerformLayout()
        tabFirmwareUpdate.ResumeLayout(False)
        TableLayoutPanel2.ResumeLayout(False)
        TableLayoutPanel2.PerformLayout()
        ResumeLayout(False)

    End Sub

End Class
