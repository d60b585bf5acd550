Partial Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()

        Me.btnDeleteSavedEncryption.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDeleteSavedEncryption.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.btnDeleteSavedEncryption.Depth = 0
        Me.btnDeleteSavedEncryption.HighEmphasis = True
        Me.btnDeleteSavedEncryption.Icon = Nothing
        Me.btnDeleteSavedEncryption.Location = New System.Drawing.Point(220, 43)
        Me.btnDeleteSavedEncryption.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnDeleteSavedEncryption.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnDeleteSavedEncryption.Name = "btnDeleteSavedEncryption"
        Me.btnDeleteSavedEncryption.Size = New System.Drawing.Size(205, 36)
        Me.btnDeleteSavedEncryption.TabIndex = 2
        Me.btnDeleteSavedEncryption.Text = "Delete encryption"
        Me.btnDeleteSavedEncryption.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnDeleteSavedEncryption.UseAccentColor = False
        Me.btnDeleteSavedEncryption.UseVisualStyleBackColor = False
        '
        'btnExportEncryption
        '
        Me.btnExportEncryption.AutoSize = False
        Me.btnExportEncryption.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnExportEncryption.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.btnExportEncryption.Depth = 0
        Me.btnExportEncryption.HighEmphasis = True
        Me.btnExportEncryption.Icon = Nothing
        Me.btnExportEncryption.Location = New System.Drawing.Point(435, 43)
        Me.btnExportEncryption.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnExportEncryption.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnExportEncryption.Name = "btnExportEncryption"
        Me.btnExportEncryption.Size = New System.Drawing.Size(205, 36)
        Me.btnExportEncryption.TabIndex = 32
        Me.btnExportEncryption.Text = "Export to file"
        Me.btnExportEncryption.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnExportEncryption.UseAccentColor = False
        Me.btnExportEncryption.UseVisualStyleBackColor = False
        '
        'btnImportEncryption
        '
        Me.btnImportEncryption.AutoSize = False
        Me.btnImportEncryption.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnImportEncryption.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.btnImportEncryption.Depth = 0
        Me.btnImportEncryption.HighEmphasis = True
        Me.btnImportEncryption.Icon = Nothing
        Me.btnImportEncryption.Location = New System.Drawing.Point(5, 91)
        Me.btnImportEncryption.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnImportEncryption.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnImportEncryption.Name = "btnImportEncryption"
        Me.btnImportEncryption.Size = New System.Drawing.Size(205, 36)
        Me.btnImportEncryption.TabIndex = 33
        Me.btnImportEncryption.Text = "Import from file"
        Me.btnImportEncryption.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnImportEncryption.UseAccentColor = False
        Me.btnImportEncryption.UseVisualStyleBackColor = False
        '
        'flpMifareAntenna
        '
        Me.flpMifareAntenna.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpMifareAntenna.BackColor = System.Drawing.Color.White
        Me.tlpConfiguration.SetColumnSpan(Me.flpMifareAntenna, 3)
        Me.flpMifareAntenna.Controls.Add(Me.Label34)
        Me.flpMifareAntenna.Controls.Add(Me.ComboMifarePower)
        Me.flpMifareAntenna.Controls.Add(Me.Label39)
        Me.flpMifareAntenna.Controls.Add(Me.Label43)
        Me.flpMifareAntenna.Controls.Add(Me.ComboMifareResidualCarrier)
        Me.flpMifareAntenna.Controls.Add(Me.Label44)
        Me.flpMifareAntenna.Controls.Add(Me.Label35)
        Me.flpMifareAntenna.Controls.Add(Me.ComboMifareGain)
        Me.flpMifareAntenna.Controls.Add(Me.Label41)
        Me.flpMifareAntenna.Controls.Add(Me.Label36)
        Me.flpMifareAntenna.Controls.Add(Me.ComboMifareFreq)
        Me.flpMifareAntenna.Controls.Add(Me.Label42)
        Me.flpMifareAntenna.Controls.Add(Me.Label38)
        Me.flpMifareAntenna.Controls.Add(Me.ComboMifareTreshold)
        Me.flpMifareAntenna.Controls.Add(Me.Label40)
        Me.flpMifareAntenna.Controls.Add(Me.ComboMifarePhaseTreshold)
        Me.flpMifareAntenna.Location = New System.Drawing.Point(3, 437)
        Me.flpMifareAntenna.Name = "flpMifareAntenna"
        Me.flpMifareAntenna.Size = New System.Drawing.Size(863, 66)
        Me.flpMifareAntenna.TabIndex = 36
        Me.flpMifareAntenna.Visible = False
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label34.AutoSize = True
        Me.Label34.Depth = 0
        Me.Label34.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label34.Location = New System.Drawing.Point(3, 6)
        Me.Label34.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(158, 19)
        Me.Label34.TabIndex = 35
        Me.Label34.Text = "Transmitter amplitude"
        '
        'ComboMifarePower
        '
        Me.ComboMifarePower.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboMifarePower.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboMifarePower.DisplayMember = "Key"
        Me.ComboMifarePower.DropDownHeight = 174
        Me.ComboMifarePower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMifarePower.DropDownWidth = 121
        Me.ComboMifarePower.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.ComboMifarePower.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboMifarePower.FormattingEnabled = True
        Me.ComboMifarePower.IntegralHeight = False
        Me.ComboMifarePower.ItemHeight = 17
        Me.ComboMifarePower.Location = New System.Drawing.Point(167, 3)
        Me.ComboMifarePower.MaxDropDownItems = 4
        Me.ComboMifarePower.Name = "ComboMifarePower"
        Me.ComboMifarePower.Size = New System.Drawing.Size(63, 25)
        Me.ComboMifarePower.TabIndex = 36
        Me.ComboMifarePower.ValueMember = "Value"
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label39.AutoSize = True
        Me.Label39.Depth = 0
        Me.Label39.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label39.Location = New System.Drawing.Point(236, 6)
        Me.Label39.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(11, 19)
        Me.Label39.TabIndex = 43
        Me.Label39.Text = "V"
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label43.AutoSize = True
        Me.Label43.Depth = 0
        Me.Label43.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label43.Location = New System.Drawing.Point(280, 6)
        Me.Label43.Margin = New System.Windows.Forms.Padding(30, 0, 3, 0)
        Me.Label43.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(110, 19)
        Me.Label43.TabIndex = 48
        Me.Label43.Text = "Residual carrier"
        '
        'ComboMifareResidualCarrier
        '
        Me.ComboMifareResidualCarrier.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboMifareResidualCarrier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboMifareResidualCarrier.DisplayMember = "Key"
        Me.ComboMifareResidualCarrier.DropDownHeight = 174
        Me.ComboMifareResidualCarrier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMifareResidualCarrier.DropDownWidth = 121
        Me.ComboMifareResidualCarrier.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.ComboMifareResidualCarrier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboMifareResidualCarrier.FormattingEnabled = True
        Me.ComboMifareResidualCarrier.IntegralHeight = False
        Me.ComboMifareResidualCarrier.ItemHeight = 17
        Me.ComboMifareResidualCarrier.Location = New System.Drawing.Point(396, 3)
        Me.ComboMifareResidualCarrier.MaxDropDownItems = 4
        Me.ComboMifareResidualCarrier.Name = "ComboMifareResidualCarrier"
        Me.ComboMifareResidualCarrier.Size = New System.Drawing.Size(63, 25)
        Me.ComboMifareResidualCarrier.TabIndex = 49
        Me.ComboMifareResidualCarrier.ValueMember = "Value"
        '
        'Label44
        '
        Me.Label44.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label44.AutoSize = True
        Me.Label44.Depth = 0
        Me.Label44.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label44.Location = New System.Drawing.Point(465, 6)
        Me.Label44.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(13, 19)
        Me.Label44.TabIndex = 50
        Me.Label44.Text = "%"
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label35.AutoSize = True
        Me.Label35.Depth = 0
        Me.Label35.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label35.Location = New System.Drawing.Point(484, 6)
        Me.Label35.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 19)
        Me.Label35.TabIndex = 37
        Me.Label35.Text = "Gain"
        '
        'ComboMifareGain
        '
        Me.ComboMifareGain.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboMifareGain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboMifareGain.DisplayMember = "key"
        Me.ComboMifareGain.DropDownHeight = 174
        Me.ComboMifareGain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMifareGain.DropDownWidth = 121
        Me.ComboMifareGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.ComboMifareGain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboMifareGain.FormattingEnabled = True
        Me.ComboMifareGain.IntegralHeight = False
        Me.ComboMifareGain.ItemHeight = 17
        Me.ComboMifareGain.Location = New System.Drawing.Point(524, 3)
        Me.ComboMifareGain.MaxDropDownItems = 4
        Me.ComboMifareGain.Name = "ComboMifareGain"
        Me.ComboMifareGain.Size = New System.Drawing.Size(63, 25)
        Me.ComboMifareGain.TabIndex = 38
        Me.ComboMifareGain.ValueMember = "value"
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label41.AutoSize = True
        Me.Label41.Depth = 0
        Me.Label41.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label41.Location = New System.Drawing.Point(593, 6)
        Me.Label41.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, 19)
        Me.Label41.TabIndex = 46
        Me.Label41.Text = "dB20"
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label36.AutoSize = True
        Me.Label36.Depth = 0
        Me.Label36.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label36.Location = New System.Drawing.Point(664, 6)
        Me.Label36.Margin = New System.Windows.Forms.Padding(30, 0, 3, 0)
        Me.Label36.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(124, 19)
        Me.Label36.TabIndex = 39
        Me.Label36.Text = "Cut-off frequency"
        '
        'ComboMifareFreq
        '
        Me.ComboMifareFreq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboMifareFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboMifareFreq.DisplayMember = "key"
        Me.ComboMifareFreq.DropDownHeight = 174
        Me.ComboMifareFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMifareFreq.DropDownWidth = 121
        Me.ComboMifareFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.ComboMifareFreq.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboMifareFreq.FormattingEnabled = True
        Me.ComboMifareFreq.IntegralHeight = False
        Me.ComboMifareFreq.ItemHeight = 17
        Me.ComboMifareFreq.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.ComboMifareFreq.Location = New System.Drawing.Point(794, 3)
        Me.ComboMifareFreq.MaxDropDownItems = 4
        Me.ComboMifareFreq.Name = "ComboMifareFreq"
        Me.ComboMifareFreq.Size = New System.Drawing.Size(63, 25)
        Me.ComboMifareFreq.TabIndex = 40
        Me.ComboMifareFreq.ValueMember = "value"
        '
        'Label42
        '
        Me.Label42.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label42.AutoSize = True
        Me.Label42.Depth = 0
        Me.Label42.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label42.Location = New System.Drawing.Point(3, 37)
        Me.Label42.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(30, 19)
        Me.Label42.TabIndex = 47
        Me.Label42.Text = "KHz"
        '
        'Label38
        '
        Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label38.AutoSize = True
        Me.Label38.Depth = 0
        Me.Label38.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label38.Location = New System.Drawing.Point(39, 37)
        Me.Label38.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(149, 19)
        Me.Label38.TabIndex = 41
        Me.Label38.Text = "Data receive treshold"
        '
        'ComboMifareTreshold
        '
        Me.ComboMifareTreshold.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboMifareTreshold.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboMifareTreshold.DropDownHeight = 174
        Me.ComboMifareTreshold.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMifareTreshold.DropDownWidth = 121
        Me.ComboMifareTreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.ComboMifareTreshold.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboMifareTreshold.FormattingEnabled = True
        Me.ComboMifareTreshold.IntegralHeight = False
        Me.ComboMifareTreshold.ItemHeight = 17
        Me.ComboMifareTreshold.Location = New System.Drawing.Point(194, 34)
        Me.ComboMifareTreshold.MaxDropDownItems = 4
        Me.ComboMifareTreshold.Name = "ComboMifareTreshold"
        Me.ComboMifareTreshold.Size = New System.Drawing.Size(63, 25)
        Me.ComboMifareTreshold.TabIndex = 42
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label40.AutoSize = True
        Me.Label40.Depth = 0
        Me.Label40.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label40.Location = New System.Drawing.Point(263, 37)
        Me.Label40.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(153, 19)
        Me.Label40.TabIndex = 44
        Me.Label40.Text = "Phase detect treshold"
        '
        'ComboMifarePhaseTreshold
        '
        Me.ComboMifarePhaseTreshold.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboMifarePhaseTreshold.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboMifarePhaseTreshold.DropDownHeight = 174
        Me.ComboMifarePhaseTreshold.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMifarePhaseTreshold.DropDownWidth = 121
        Me.flpMifareAntenna.SetFlowBreak(Me.ComboMifarePhaseTreshold, True)
        Me.ComboMifarePhaseTreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.ComboMifarePhaseTreshold.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboMifarePhaseTreshold.FormattingEnabled = True
        Me.ComboMifarePhaseTreshold.IntegralHeight = False
        Me.ComboMifarePhaseTreshold.ItemHeight = 17
        Me.ComboMifarePhaseTreshold.Location = New System.Drawing.Point(422, 34)
        Me.ComboMifarePhaseTreshold.MaxDropDownItems = 4
        Me.ComboMifarePhaseTreshold.Name = "ComboMifarePhaseTreshold"
        Me.ComboMifarePhaseTreshold.Size = New System.Drawing.Size(63, 25)
        Me.ComboMifarePhaseTreshold.TabIndex = 45
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FlowLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpConfiguration.SetColumnSpan(Me.FlowLayoutPanel4, 2)
        Me.FlowLayoutPanel4.Controls.Add(Me.ComboBoxMode)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnDefaultOSDP)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnSetWiegandDefaults)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnSetWS4Defaults)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(94, 3)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(900, 48)
        Me.FlowLayoutPanel4.TabIndex = 37
        '
        'ComboBoxMode
        '
        Me.ComboBoxMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxMode.DisplayMember = "Key"
        Me.ComboBoxMode.DropDownHeight = 174
        Me.ComboBoxMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMode.DropDownWidth = 121
        Me.ComboBoxMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.ComboBoxMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboBoxMode.FormattingEnabled = True
        Me.ComboBoxMode.IntegralHeight = False
        Me.ComboBoxMode.ItemHeight = 17
        Me.ComboBoxMode.Location = New System.Drawing.Point(3, 11)
        Me.ComboBoxMode.MaxDropDownItems = 4
        Me.ComboBoxMode.Name = "ComboBoxMode"
        Me.ComboBoxMode.Size = New System.Drawing.Size(180, 25)
        Me.ComboBoxMode.TabIndex = 4
        Me.ComboBoxMode.ValueMember = "Value"
        '
        'btnDefaultOSDP
        '
        Me.btnDefaultOSDP.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnDefaultOSDP.AutoSize = False
        Me.btnDefaultOSDP.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDefaultOSDP.BackColor = System.Drawing.Color.White
        Me.btnDefaultOSDP.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.btnDefaultOSDP.Depth = 0
        Me.btnDefaultOSDP.HighEmphasis = True
        Me.btnDefaultOSDP.Icon = Nothing
        Me.btnDefaultOSDP.Location = New System.Drawing.Point(191, 6)
        Me.btnDefaultOSDP.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnDefaultOSDP.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnDefaultOSDP.Name = "btnDefaultOSDP"
        Me.btnDefaultOSDP.Size = New System.Drawing.Size(192, 36)
        Me.btnDefaultOSDP.TabIndex = 15
        Me.btnDefaultOSDP.Text = "Set OSDP Defaults"
        Me.btnDefaultOSDP.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnDefaultOSDP.UseAccentColor = False
        Me.btnDefaultOSDP.UseVisualStyleBackColor = False
        '
        'btnSetWiegandDefaults
        '
        Me.btnSetWiegandDefaults.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSetWiegandDefaults.AutoSize = False
        Me.btnSetWiegandDefaults.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSetWiegandDefaults.BackColor = System.Drawing.Color.White
        Me.btnSetWiegandDefaults.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.btnSetWiegandDefaults.Depth = 0
        Me.btnSetWiegandDefaults.HighEmphasis = True
        Me.btnSetWiegandDefaults.Icon = Nothing
        Me.btnSetWiegandDefaults.Location = New System.Drawing.Point(393, 6)
        Me.btnSetWiegandDefaults.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnSetWiegandDefaults.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnSetWiegandDefaults.Name = "btnSetWiegandDefaults"
        Me.btnSetWiegandDefaults.Size = New System.Drawing.Size(192, 36)
        Me.btnSetWiegandDefaults.TabIndex = 16
        Me.btnSetWiegandDefaults.Text = "Set Wiegand Defaults"
        Me.btnSetWiegandDefaults.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnSetWiegandDefaults.UseAccentColor = False
        Me.btnSetWiegandDefaults.UseVisualStyleBackColor = False
        '
        'btnSetWS4Defaults
        '
        Me.btnSetWS4Defaults.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSetWS4Defaults.AutoSize = False
        Me.btnSetWS4Defaults.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSetWS4Defaults.BackColor = System.Drawing.Color.White
        Me.btnSetWS4Defaults.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.btnSetWS4Defaults.Depth = 0
        Me.btnSetWS4Defaults.HighEmphasis = True
        Me.btnSetWS4Defaults.Icon = Nothing
        Me.btnSetWS4Defaults.Location = New System.Drawing.Point(595, 6)
        Me.btnSetWS4Defaults.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnSetWS4Defaults.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnSetWS4Defaults.Name = "btnSetWS4Defaults"
        Me.btnSetWS4Defaults.Size = New System.Drawing.Size(192, 36)
        Me.btnSetWS4Defaults.TabIndex = 17
        Me.btnSetWS4Defaults.Text = "Set WS4 Defaults"
        Me.btnSetWS4Defaults.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnSetWS4Defaults.UseAccentColor = False
        Me.btnSetWS4Defaults.UseVisualStyleBackColor = False
        '
        'flpWS4
        '
        Me.flpWS4.AutoSize = True
        Me.tlpConfiguration.SetColumnSpan(Me.flpWS4, 3)
        Me.flpWS4.Controls.Add(Me.Label33)
        Me.flpWS4.Controls.Add(Me.TxtWS4tName)
        Me.flpWS4.Location = New System.Drawing.Point(3, 1165)
        Me.flpWS4.Name = "flpWS4"
        Me.flpWS4.Size = New System.Drawing.Size(458, 28)
        Me.flpWS4.TabIndex = 38
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label33.AutoSize = True
        Me.Label33.Depth = 0
        Me.Label33.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label33.Location = New System.Drawing.Point(3, 4)
        Me.Label33.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(98, 19)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Display name"
        '
        'TxtWS4tName
        '
        Me.TxtWS4tName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWS4tName.Location = New System.Drawing.Point(107, 3)
        Me.TxtWS4tName.MaxLength = 16
        Me.TxtWS4tName.Name = "TxtWS4tName"
        Me.TxtWS4tName.Size = New System.Drawing.Size(348, 22)
        Me.TxtWS4tName.TabIndex = 27
        '
        'SliderBuzzer
        '
        Me.SliderBuzzer.Depth = 0
        Me.SliderBuzzer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SliderBuzzer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SliderBuzzer.Location = New System.Drawing.Point(174, 391)
        Me.SliderBuzzer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.SliderBuzzer.MouseState = MaterialSkin.MouseState.HOVER
        Me.SliderBuzzer.Name = "SliderBuzzer"
        Me.SliderBuzzer.RangeMax = 10
        Me.SliderBuzzer.ShowText = False
        Me.SliderBuzzer.ShowValue = False
        Me.SliderBuzzer.Size = New System.Drawing.Size(843, 40)
        Me.SliderBuzzer.TabIndex = 40
        Me.SliderBuzzer.Text = ""
        Me.SliderBuzzer.Value = 10
        Me.SliderBuzzer.ValueMax = 10
        Me.SliderBuzzer.ValueSuffix = "0%"
        '
        'TrackBarGreen
        '
        Me.TrackBarGreen.Depth = 0
        Me.TrackBarGreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBarGreen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TrackBarGreen.Location = New System.Drawing.Point(174, 299)
        Me.TrackBarGreen.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.TrackBarGreen.MouseState = MaterialSkin.MouseState.HOVER
        Me.TrackBarGreen.Name = "TrackBarGreen"
        Me.TrackBarGreen.RangeMax = 50
        Me.TrackBarGreen.ShowText = False
        Me.TrackBarGreen.ShowValue = False
        Me.TrackBarGreen.Size = New System.Drawing.Size(843, 40)
        Me.TrackBarGreen.TabIndex = 41
        Me.TrackBarGreen.Text = ""
        Me.TrackBarGreen.Value = 37
        '
        'TrackBarRed
        '
        Me.TrackBarRed.Depth = 0
        Me.TrackBarRed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBarRed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TrackBarRed.Location = New System.Drawing.Point(174, 345)
        Me.TrackBarRed.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.TrackBarRed.MouseState = MaterialSkin.MouseState.HOVER
        Me.TrackBarRed.Name = "TrackBarRed"
        Me.TrackBarRed.RangeMax = 50
        Me.TrackBarRed.ShowText = False
        Me.TrackBarRed.ShowValue = False
        Me.TrackBarRed.Size = New System.Drawing.Size(843, 40)
        Me.TrackBarRed.TabIndex = 42
        Me.TrackBarRed.Text = ""
        Me.TrackBarRed.Value = 45
        '
        'tlpGreen
        '
        Me.tlpGreen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpGreen.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetDouble
        Me.tlpGreen.ColumnCount = 1
        Me.tlpGreen.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGreen.Controls.Add(Me.lblGreen, 0, 0)
        Me.tlpGreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpGreen.Location = New System.Drawing.Point(91, 296)
        Me.tlpGreen.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpGreen.Name = "tlpGreen"
        Me.tlpGreen.RowCount = 1
        Me.tlpGreen.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpGreen.Size = New System.Drawing.Size(80, 46)
        Me.tlpGreen.TabIndex = 45
        '
        'lblGreen
        '
        Me.lblGreen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGreen.AutoSize = True
        Me.lblGreen.BackColor = System.Drawing.Color.Black
        Me.lblGreen.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblGreen.ForeColor = System.Drawing.Color.White
        Me.lblGreen.Location = New System.Drawing.Point(13, 13)
        Me.lblGreen.Margin = New System.Windows.Forms.Padding(10)
        Me.lblGreen.Name = "lblGreen"
        Me.lblGreen.Size = New System.Drawing.Size(54, 20)
        Me.lblGreen.TabIndex = 30
        Me.lblGreen.Text = "74 %"
        Me.lblGreen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpRed
        '
        Me.tlpRed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpRed.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetDouble
        Me.tlpRed.ColumnCount = 1
        Me.tlpRed.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRed.Controls.Add(Me.lblRed, 0, 0)
        Me.tlpRed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRed.Location = New System.Drawing.Point(91, 342)
        Me.tlpRed.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpRed.Name = "tlpRed"
        Me.tlpRed.RowCount = 1
        Me.tlpRed.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRed.Size = New System.Drawing.Size(80, 46)
        Me.tlpRed.TabIndex = 46
        '
        'lblRed
        '
        Me.lblRed.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRed.BackColor = System.Drawing.Color.Black
        Me.lblRed.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblRed.ForeColor = System.Drawing.Color.White
        Me.lblRed.Location = New System.Drawing.Point(13, 13)
        Me.lblRed.Margin = New System.Windows.Forms.Padding(10)
        Me.lblRed.Name = "lblRed"
        Me.lblRed.Size = New System.Drawing.Size(54, 20)
        Me.lblRed.TabIndex = 28
        Me.lblRed.Text = "90 %"
        Me.lblRed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpBackcolor
        '
        Me.tlpBackcolor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tlpBackcolor.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpBackcolor.ColumnCount = 1
        Me.tlpBackcolor.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBackcolor.Controls.Add(Me.Label6, 0, 0)
        Me.tlpBackcolor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBackcolor.Location = New System.Drawing.Point(91, 259)
        Me.tlpBackcolor.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpBackcolor.Name = "tlpBackcolor"
        Me.tlpBackcolor.RowCount = 1
        Me.tlpBackcolor.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBackcolor.Size = New System.Drawing.Size(80, 37)
        Me.tlpBackcolor.TabIndex = 47
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(11, 11)
        Me.Label6.Margin = New System.Windows.Forms.Padding(10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 15)
        Me.Label6.TabIndex = 0
        '
        'TabDesico
        '
        Me.TabDesico.Controls.Add(Me.tlpDesicoConfiguration)
        Me.TabDesico.Location = New System.Drawing.Point(4, 28)
        Me.TabDesico.Name = "TabDesico"
        Me.TabDesico.Padding = New System.Windows.Forms.Padding(10, 20, 0, 0)
        Me.TabDesico.Size = New System.Drawing.Size(1038, 537)
        Me.TabDesico.TabIndex = 8
        Me.TabDesico.Text = "Configuration"
        Me.TabDesico.UseVisualStyleBackColor = True
        '
        'tlpDesicoConfiguration
        '
        Me.tlpDesicoConfiguration.AutoSize = True
        Me.tlpDesicoConfiguration.ColumnCount = 2
        Me.tlpDesicoConfiguration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDesicoConfiguration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDesicoConfiguration.Controls.Add(Me.FlowLayoutPanel1, 1, 3)
        Me.tlpDesicoConfiguration.Controls.Add(Me.Label1, 0, 3)
        Me.tlpDesicoConfiguration.Controls.Add(Me.lblDesicoDeviceInfo, 1, 4)
        Me.tlpDesicoConfiguration.Controls.Add(Me.btnDesicoConfigure, 0, 4)
        Me.tlpDesicoConfiguration.Controls.Add(Me.cboDesicoDataLength, 1, 2)
        Me.tlpDesicoConfiguration.Controls.Add(Me.lblDesicoDataFormat, 0, 0)
        Me.tlpDesicoConfiguration.Controls.Add(Me.lblDesicoDataLength, 0, 2)
        Me.tlpDesicoConfiguration.Controls.Add(Me.lblDesicoDataOffset, 0, 1)
        Me.tlpDesicoConfiguration.Controls.Add(Me.flpDesicoDataFormat, 1, 0)
        Me.tlpDesicoConfiguration.Controls.Add(Me.cboDesicoDataOffset, 1, 1)
        Me.tlpDesicoConfiguration.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpDesicoConfiguration.Location = New System.Drawing.Point(10, 20)
        Me.tlpDesicoConfiguration.Name = "tlpDesicoConfiguration"
        Me.tlpDesicoConfiguration.RowCount = 5
        Me.tlpDesicoConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDesicoConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDesicoConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpDesicoConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDesicoConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpDesicoConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDesicoConfiguration.Size = New System.Drawing.Size(1028, 168)
        Me.tlpDesicoConfiguration.TabIndex = 3
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.rbDesicoMSB)
        Me.FlowLayoutPanel1.Controls.Add(Me.rbDesicoLSB)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(168, 95)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(857, 26)
        Me.FlowLayoutPanel1.TabIndex = 18
        '
        'rbDesicoMSB
        '
        Me.rbDesicoMSB.AutoSize = True
        Me.rbDesicoMSB.Checked = True
        Me.rbDesicoMSB.Location = New System.Drawing.Point(3, 3)
        Me.rbDesicoMSB.Name = "rbDesicoMSB"
        Me.rbDesicoMSB.Size = New System.Drawing.Size(82, 20)
        Me.rbDesicoMSB.TabIndex = 0
        Me.rbDesicoMSB.TabStop = True
        Me.rbDesicoMSB.Text = "MSB First"
        Me.rbDesicoMSB.UseVisualStyleBackColor = True
        '
        'rbDesicoLSB
        '
        Me.rbDesicoLSB.AutoSize = True
        Me.rbDesicoLSB.Location = New System.Drawing.Point(91, 3)
        Me.rbDesicoLSB.Name = "rbDesicoLSB"
        Me.rbDesicoLSB.Size = New System.Drawing.Size(78, 20)
        Me.rbDesicoLSB.TabIndex = 1
        Me.rbDesicoLSB.Text = "LSB First"
        Me.rbDesicoLSB.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "MSB/LSB"
        '
        'lblDesicoDeviceInfo
        '
        Me.lblDesicoDeviceInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDesicoDeviceInfo.BackColor = System.Drawing.Color.White
        Me.lblDesicoDeviceInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblDesicoDeviceInfo.ForeColor = System.Drawing.Color.Black
        Me.lblDesicoDeviceInfo.Location = New System.Drawing.Point(170, 124)
        Me.lblDesicoDeviceInfo.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblDesicoDeviceInfo.Name = "lblDesicoDeviceInfo"
        Me.lblDesicoDeviceInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.lblDesicoDeviceInfo.Size = New System.Drawing.Size(853, 44)
        Me.lblDesicoDeviceInfo.TabIndex = 16
        Me.lblDesicoDeviceInfo.Text = "0"
        Me.lblDesicoDeviceInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDesicoConfigure
        '
        Me.btnDesicoConfigure.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDesicoConfigure.BackColor = System.Drawing.Color.White
        Me.btnDesicoConfigure.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.btnDesicoConfigure.Depth = 0
        Me.btnDesicoConfigure.HighEmphasis = True
        Me.btnDesicoConfigure.Icon = Nothing
        Me.btnDesicoConfigure.Location = New System.Drawing.Point(5, 128)
        Me.btnDesicoConfigure.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnDesicoConfigure.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnDesicoConfigure.Name = "btnDesicoConfigure"
        Me.btnDesicoConfigure.Size = New System.Drawing.Size(155, 36)
        Me.btnDesicoConfigure.TabIndex = 15
        Me.btnDesicoConfigure.Text = "Configure device"
        Me.btnDesicoConfigure.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnDesicoConfigure.UseAccentColor = False
        Me.btnDesicoConfigure.UseVisualStyleBackColor = False
        '
        'cboDesicoDataLength
        '
        Me.cboDesicoDataLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDesicoDataLength.FormattingEnabled = True
        Me.cboDesicoDataLength.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cboDesicoDataLength.Location = New System.Drawing.Point(168, 65)
        Me.cboDesicoDataLength.Name = "cboDesicoDataLength"
        Me.cboDesicoDataLength.Size = New System.Drawing.Size(82, 24)
        Me.cboDesicoDataLength.TabIndex = 5
        '
        'lblDesicoDataFormat
        '
        Me.lblDesicoDataFormat.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDesicoDataFormat.AutoSize = True
        Me.lblDesicoDataFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesicoDataFormat.Location = New System.Drawing.Point(3, 8)
        Me.lblDesicoDataFormat.Name = "lblDesicoDataFormat"
        Me.lblDesicoDataFormat.Size = New System.Drawing.Size(76, 16)
        Me.lblDesicoDataFormat.TabIndex = 0
        Me.lblDesicoDataFormat.Text = "Data format"
        '
        'lblDesicoDataLength
        '
        Me.lblDesicoDataLength.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDesicoDataLength.AutoSize = True
        Me.lblDesicoDataLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesicoDataLength.Location = New System.Drawing.Point(3, 69)
        Me.lblDesicoDataLength.Name = "lblDesicoDataLength"
        Me.lblDesicoDataLength.Size = New System.Drawing.Size(75, 16)
        Me.lblDesicoDataLength.TabIndex = 1
        Me.lblDesicoDataLength.Text = "Data length"
        '
        'lblDesicoDataOffset
        '
        Me.lblDesicoDataOffset.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDesicoDataOffset.AutoSize = True
        Me.lblDesicoDataOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesicoDataOffset.Location = New System.Drawing.Point(3, 39)
        Me.lblDesicoDataOffset.Name = "lblDesicoDataOffset"
        Me.lblDesicoDataOffset.Size = New System.Drawing.Size(71, 16)
        Me.lblDesicoDataOffset.TabIndex = 2
        Me.lblDesicoDataOffset.Text = "Data offset"
        '
        'flpDesicoDataFormat
        '
        Me.flpDesicoDataFormat.AutoSize = True
        Me.flpDesicoDataFormat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesicoDataFormat.Controls.Add(Me.rbDesicoDataFormatHex)
        Me.flpDesicoDataFormat.Controls.Add(Me.rbDesicoDataFormatBCD)
        Me.flpDesicoDataFormat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDesicoDataFormat.Location = New System.Drawing.Point(168, 3)
        Me.flpDesicoDataFormat.Name = "flpDesicoDataFormat"
        Me.flpDesicoDataFormat.Size = New System.Drawing.Size(857, 26)
        Me.flpDesicoDataFormat.TabIndex = 3
        '
        'rbDesicoDataFormatHex
        '
        Me.rbDesicoDataFormatHex.AutoSize = True
        Me.rbDesicoDataFormatHex.Checked = True
        Me.rbDesicoDataFormatHex.Location = New System.Drawing.Point(3, 3)
        Me.rbDesicoDataFormatHex.Name = "rbDesicoDataFormatHex"
        Me.rbDesicoDataFormatHex.Size = New System.Drawing.Size(98, 20)
        Me.rbDesicoDataFormatHex.TabIndex = 0
        Me.rbDesicoDataFormatHex.TabStop = True
        Me.rbDesicoDataFormatHex.Text = "Hex (Binary)"
        Me.rbDesicoDataFormatHex.UseVisualStyleBackColor = True
        '
        'rbDesicoDataFormatBCD
        '
        Me.rbDesicoDataFormatBCD.AutoSize = True
        Me.rbDesicoDataFormatBCD.Location = New System.Drawing.Point(107, 3)
        Me.rbDesicoDataFormatBCD.Name = "rbDesicoDataFormatBCD"
        Me.rbDesicoDataFormatBCD.Size = New System.Drawing.Size(53, 20)
        Me.rbDesicoDataFormatBCD.TabIndex = 1
        Me.rbDesicoDataFormatBCD.Text = "BCD"
        Me.rbDesicoDataFormatBCD.UseVisualStyleBackColor = True
        '
        'cboDesicoDataOffset
        '
        Me.cboDesicoDataOffset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDesicoDataOffset.FormattingEnabled = True
        Me.cboDesicoDataOffset.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cboDesicoDataOffset.Location = New System.Drawing.Point(168, 35)
        Me.cboDesicoDataOffset.Name = "cboDesicoDataOffset"
        Me.cboDesicoDataOffset.Size = New System.Drawing.Size(82, 24)
        Me.cboDesicoDataOffset.TabIndex = 4
        '
        'TabPageTemplates
        '
        Me.TabPageTemplates.BackColor = System.Drawing.Color.White
        Me.TabPageTemplates.Controls.Add(Me.TableLayoutPanel7)
        Me.TabPageTemplates.Location = New System.Drawing.Point(4, 28)
        Me.TabPageTemplates.Name = "TabPageTemplates"
        Me.TabPageTemplates.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTemplates.Size = New System.Drawing.Size(1038, 537)
        Me.TabPageTemplates.TabIndex = 4
        Me.TabPageTemplates.Text = "Templates"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label17, 0, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.ComboBoxTemplates, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.FlowLayoutPanel3, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.txtTemplateDesc, 0, 2)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 4
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(1032, 531)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Yellow
        Me.Label17.Depth = 0
        Me.Label17.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label17.Location = New System.Drawing.Point(3, 388)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(1026, 140)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Mifare encryption settings will not be saved in the template." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can save encryption setting " &
    "in the separate file from Mifare encryption tab."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxTemplates
        '
        Me.ComboBoxTemplates.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxTemplates.DropDownHeight = 174
        Me.ComboBoxTemplates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTemplates.DropDownWidth = 121
        Me.ComboBoxTemplates.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.ComboBoxTemplates.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboBoxTemplates.FormattingEnabled = True
        Me.ComboBoxTemplates.IntegralHeight = False
        Me.ComboBoxTemplates.ItemHeight = 17
        Me.ComboBoxTemplates.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxTemplates.MaxDropDownItems = 4
        Me.ComboBoxTemplates.Name = "ComboBoxTemplates"
        Me.ComboBoxTemplates.Size = New System.Drawing.Size(1026, 25)
        Me.ComboBoxTemplates.TabIndex = 5
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel3.Controls.Add(Me.btnLoadTemplate)
        Me.FlowLayoutPanel3.Controls.Add(Me.ButtonTemplateNew)
        Me.FlowLayoutPanel3.Controls.Add(Me.ButtonDeleteTemplate)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnSaveTemplate)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 34)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(508, 48)
        Me.FlowLayoutPanel3.TabIndex = 12
        '
        'btnLoadTemplate
        '
        Me.btnLoadTemplate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnLoadTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnLoadTemplate.BackColor = System.Drawing.Color.White
        Me.btnLoadTemplate.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.btnLoadTemplate.Depth = 0
        Me.btnLoadTemplate.HighEmphasis = True
        Me.btnLoadTemplate.Icon = Nothing
        Me.btnLoadTemplate.Location = New System.Drawing.Point(5, 6)
        Me.btnLoadTemplate.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnLoadTemplate.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnLoadTemplate.Name = "btnLoadTemplate"
        Me.btnLoadTemplate.Size = New System.Drawing.Size(137, 36)
        Me.btnLoadTemplate.TabIndex = 6
        Me.btnLoadTemplate.Text = "Load template"
        Me.btnLoadTemplate.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnLoadTemplate.UseAccentColor = False
        Me.btnLoadTemplate.UseVisualStyleBackColor = False
        '
        'ButtonTemplateNew
        '
        Me.ButtonTemplateNew.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonTemplateNew.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonTemplateNew.BackColor = System.Drawing.Color.White
        Me.ButtonTemplateNew.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.ButtonTemplateNew.Depth = 0
        Me.ButtonTemplateNew.HighEmphasis = True
        Me.ButtonTemplateNew.Icon = Nothing
        Me.ButtonTemplateNew.Location = New System.Drawing.Point(152, 6)
        Me.ButtonTemplateNew.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.ButtonTemplateNew.MouseState = MaterialSkin.MouseState.HOVER
        Me.ButtonTemplateNew.Name = "ButtonTemplateNew"
        Me.ButtonTemplateNew.Size = New System.Drawing.Size(115, 36)
        Me.ButtonTemplateNew.TabIndex = 9
        Me.ButtonTemplateNew.Text = "Save as new"
        Me.ButtonTemplateNew.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.ButtonTemplateNew.UseAccentColor = False
        Me.ButtonTemplateNew.UseVisualStyleBackColor = False
        '
        'ButtonDeleteTemplate
        '
        Me.ButtonDeleteTemplate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonDeleteTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonDeleteTemplate.BackColor = System.Drawing.Color.White
        Me.ButtonDeleteTemplate.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.ButtonDeleteTemplate.Depth = 0
        Me.ButtonDeleteTemplate.HighEmphasis = True
        Me.ButtonDeleteTemplate.Icon = Nothing
        Me.ButtonDeleteTemplate.Location = New System.Drawing.Point(277, 6)
        Me.ButtonDeleteTemplate.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.ButtonDeleteTemplate.MouseState = MaterialSkin.MouseState.HOVER
        Me.ButtonDeleteTemplate.Name = "ButtonDeleteTemplate"
        Me.ButtonDeleteTemplate.Size = New System.Drawing.Size(152, 36)
        Me.ButtonDeleteTemplate.TabIndex = 8
        Me.ButtonDeleteTemplate.Text = "Delete template"
        Me.ButtonDeleteTemplate.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.ButtonDeleteTemplate.UseAccentColor = False
        Me.ButtonDeleteTemplate.UseVisualStyleBackColor = False
        '
        'btnSaveTemplate
        '
        Me.btnSaveTemplate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSaveTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSaveTemplate.BackColor = System.Drawing.Color.White
        Me.btnSaveTemplate.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        Me.btnSaveTemplate.Depth = 0
        Me.btnSaveTemplate.HighEmphasis = True
        Me.btnSaveTemplate.Icon = Nothing
        Me.btnSaveTemplate.Location = New System.Drawing.Point(439, 6)
        Me.btnSaveTemplate.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnSaveTemplate.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnSaveTemplate.Name = "btnSaveTemplate"
        Me.btnSaveTemplate.Size = New System.Drawing.Size(64, 36)
        Me.btnSaveTemplate.TabIndex = 10
    End Sub

End Class
