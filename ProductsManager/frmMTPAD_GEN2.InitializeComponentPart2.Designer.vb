Partial Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMTPAD_GEN2))
        LabelCardHeader.TabIndex = 23
        LabelCardHeader.Text = "Card Header byte"
        ComboHeaderByte.Anchor = AnchorStyles.Left
        ComboHeaderByte.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboHeaderByte.DropDownHeight = 174
        ComboHeaderByte.DropDownStyle = ComboBoxStyle.DropDownList
        ComboHeaderByte.DropDownWidth = 121
        ComboHeaderByte.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboHeaderByte.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboHeaderByte.FormattingEnabled = True
        ComboHeaderByte.IntegralHeight = False
        ComboHeaderByte.ItemHeight = 16
        ComboHeaderByte.Location = New Point(636, 33)
        ComboHeaderByte.MaxDropDownItems = 4
        ComboHeaderByte.Name = "ComboHeaderByte"
        ComboHeaderByte.Size = New Size(138, 24)
        ComboHeaderByte.TabIndex = 27
        Label19.AutoSize = True
        Label19.Depth = 0
        Label19.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label19.Location = New Point(508, 69)
        Label19.Margin = New Padding(3, 9, 3, 0)
        Label19.MouseState = MaterialSkin.MouseState.HOVER
        Label19.Name = "Label19"
        Label19.Size = New Size(121, 19)
        Label19.TabIndex = 21
        Label19.Text = "Termination byte"
        ComboTerminator.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboTerminator.DropDownHeight = 174
        ComboTerminator.DropDownStyle = ComboBoxStyle.DropDownList
        ComboTerminator.DropDownWidth = 121
        ComboTerminator.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboTerminator.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboTerminator.FormattingEnabled = True
        ComboTerminator.IntegralHeight = False
        ComboTerminator.ItemHeight = 16
        ComboTerminator.Location = New Point(636, 63)
        ComboTerminator.MaxDropDownItems = 4
        ComboTerminator.Name = "ComboTerminator"
        ComboTerminator.Size = New Size(87, 24)
        ComboTerminator.TabIndex = 29
        MaterialButton1.AutoSize = False
        MaterialButton1.AutoSizeMode = AutoSizeMode.GrowAndShrink
        tlpRS485.SetColumnSpan(MaterialButton1, 4)
        MaterialButton1.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        MaterialButton1.Depth = 0
        MaterialButton1.Dock = DockStyle.Fill
        MaterialButton1.HighEmphasis = True
        MaterialButton1.Icon = Nothing
        MaterialButton1.Location = New Point(4, 6)
        MaterialButton1.Margin = New Padding(4, 6, 4, 6)
        MaterialButton1.MouseState = MaterialSkin.MouseState.HOVER
        MaterialButton1.Name = "MaterialButton1"
        MaterialButton1.Size = New Size(1012, 18)
        MaterialButton1.TabIndex = 30
        MaterialButton1.Text = "Custom RS485"
        MaterialButton1.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        MaterialButton1.UseAccentColor = False
        MaterialButton1.UseVisualStyleBackColor = True
        TableLayoutPanel8.AutoSize = True
        TableLayoutPanel8.AutoSizeMode = AutoSizeMode.GrowAndShrink
        TableLayoutPanel8.ColumnCount = 2
        TableLayoutPanel8.ColumnStyles.Add(New ColumnStyle())
        TableLayoutPanel8.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        TableLayoutPanel8.Controls.Add(CheckMifare7to4, 0, 0)
        TableLayoutPanel8.Controls.Add(lblMifare7to4Help, 1, 0)
        TableLayoutPanel8.Dock = DockStyle.Fill
        TableLayoutPanel8.Location = New Point(220, 69)
        TableLayoutPanel8.Name = "TableLayoutPanel8"
        TableLayoutPanel8.RowCount = 1
        TableLayoutPanel8.RowStyles.Add(New RowStyle(SizeType.Percent, 50.0!))
        TableLayoutPanel8.Size = New Size(803, 44)
        TableLayoutPanel8.TabIndex = 32
        CheckMifare7to4.Anchor = AnchorStyles.Left
        CheckMifare7to4.AutoSize = True
        CheckMifare7to4.Depth = 0
        CheckMifare7to4.Location = New Point(0, 3)
        CheckMifare7to4.Margin = New Padding(0)
        CheckMifare7to4.MouseLocation = New Point(-1, -1)
        CheckMifare7to4.MouseState = MaterialSkin.MouseState.HOVER
        CheckMifare7to4.Name = "CheckMifare7to4"
        CheckMifare7to4.Ripple = True
        CheckMifare7to4.Size = New Size(35, 37)
        CheckMifare7to4.TabIndex = 0
        CheckMifare7to4.UseVisualStyleBackColor = True
        lblMifare7to4Help.AutoSize = True
        lblMifare7to4Help.Dock = DockStyle.Fill
        lblMifare7to4Help.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        lblMifare7to4Help.Location = New Point(38, 0)
        lblMifare7to4Help.MaximumSize = New Size(0, 400)
        lblMifare7to4Help.Name = "lblMifare7to4Help"
        lblMifare7to4Help.Size = New Size(762, 44)
        lblMifare7to4Help.TabIndex = 1
        lblMifare7to4Help.Text = "Convert 7 byte ID (Mifare Desfire) to 4 byte NUID following the NXP procedure to a" &
    "woid duplicate ID's." & vbCrLf & "This option is used for systems with ID's with 4 bytes l" &
    "ength." & vbCrLf
        lblMifare7to4Help.TextAlign = ContentAlignment.MiddleCenter
        ComboBoxPINLength.Anchor = AnchorStyles.Left
        ComboBoxPINLength.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboBoxPINLength.DropDownHeight = 174
        ComboBoxPINLength.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxPINLength.DropDownWidth = 249
        ComboBoxPINLength.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboBoxPINLength.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboBoxPINLength.FormattingEnabled = True
        ComboBoxPINLength.IntegralHeight = False
        ComboBoxPINLength.ItemHeight = 16
        ComboBoxPINLength.Items.AddRange(New Object() {"Variable, ended with key 'A'", "1", "2", "3", "4", "5", "6", "7", "8"})
        ComboBoxPINLength.Location = New Point(220, 155)
        ComboBoxPINLength.MaxDropDownItems = 4
        ComboBoxPINLength.Name = "ComboBoxPINLength"
        ComboBoxPINLength.Size = New Size(284, 24)
        ComboBoxPINLength.TabIndex = 14
        FlowLayoutPanelCardOutput.AutoSize = True
        FlowLayoutPanelCardOutput.AutoSizeMode = AutoSizeMode.GrowAndShrink
        FlowLayoutPanelCardOutput.Controls.Add(ComboBoxCardWiegand)
        FlowLayoutPanelCardOutput.Controls.Add(LabelParity2)
        FlowLayoutPanelCardOutput.Controls.Add(LabelCardData)
        FlowLayoutPanelCardOutput.Controls.Add(LabelParity1)
        FlowLayoutPanelCardOutput.Location = New Point(220, 33)
        FlowLayoutPanelCardOutput.Name = "FlowLayoutPanelCardOutput"
        FlowLayoutPanelCardOutput.Size = New Size(360, 30)
        FlowLayoutPanelCardOutput.TabIndex = 17
        ComboBoxCardWiegand.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboBoxCardWiegand.DisplayMember = "Key"
        ComboBoxCardWiegand.DropDownHeight = 174
        ComboBoxCardWiegand.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxCardWiegand.DropDownWidth = 121
        ComboBoxCardWiegand.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboBoxCardWiegand.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboBoxCardWiegand.FormattingEnabled = True
        ComboBoxCardWiegand.IntegralHeight = False
        ComboBoxCardWiegand.ItemHeight = 16
        ComboBoxCardWiegand.Location = New Point(3, 3)
        ComboBoxCardWiegand.MaxDropDownItems = 4
        ComboBoxCardWiegand.Name = "ComboBoxCardWiegand"
        ComboBoxCardWiegand.Size = New Size(138, 24)
        ComboBoxCardWiegand.TabIndex = 9
        ComboBoxCardWiegand.ValueMember = "Value"
        LabelParity2.Anchor = AnchorStyles.Left
        LabelParity2.AutoSize = True
        LabelParity2.BackColor = Color.Yellow
        LabelParity2.BorderStyle = BorderStyle.FixedSingle
        LabelParity2.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        LabelParity2.Location = New Point(144, 3)
        LabelParity2.Margin = New Padding(0)
        LabelParity2.MinimumSize = New Size(2, 24)
        LabelParity2.Name = "LabelParity2"
        LabelParity2.Padding = New Padding(5, 0, 5, 0)
        LabelParity2.Size = New Size(68, 24)
        LabelParity2.TabIndex = 3
        LabelParity2.Text = "Parity 2"
        LabelParity2.TextAlign = ContentAlignment.MiddleCenter
        LabelCardData.Anchor = AnchorStyles.Left
        LabelCardData.AutoSize = True
        LabelCardData.BackColor = Color.LightGreen
        LabelCardData.BorderStyle = BorderStyle.FixedSingle
        LabelCardData.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        LabelCardData.Location = New Point(212, 3)
        LabelCardData.Margin = New Padding(0)
        LabelCardData.MinimumSize = New Size(2, 24)
        LabelCardData.Name = "LabelCardData"
        LabelCardData.Padding = New Padding(5, 0, 5, 0)
        LabelCardData.Size = New Size(80, 24)
        LabelCardData.TabIndex = 2
        LabelCardData.Text = "CardData"
        LabelCardData.TextAlign = ContentAlignment.MiddleCenter
        LabelParity1.Anchor = AnchorStyles.Left
        LabelParity1.AutoSize = True
        LabelParity1.BackColor = Color.Yellow
        LabelParity1.BorderStyle = BorderStyle.FixedSingle
        LabelParity1.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        LabelParity1.Location = New Point(292, 3)
        LabelParity1.Margin = New Padding(0)
        LabelParity1.MinimumSize = New Size(2, 24)
        LabelParity1.Name = "LabelParity1"
        LabelParity1.Padding = New Padding(5, 0, 5, 0)
        LabelParity1.Size = New Size(68, 24)
        LabelParity1.TabIndex = 0
        LabelParity1.Text = "Parity 1"
        LabelParity1.TextAlign = ContentAlignment.MiddleCenter
        flpPINOutput.AutoSize = True
        flpPINOutput.AutoSizeMode = AutoSizeMode.GrowAndShrink
        flpPINOutput.Controls.Add(ComboBoxPINWiegand)
        flpPINOutput.Controls.Add(LabelParity4)
        flpPINOutput.Controls.Add(LabelPINData)
        flpPINOutput.Controls.Add(LabelParity3)
        flpPINOutput.Location = New Point(220, 119)
        flpPINOutput.Name = "flpPINOutput"
        flpPINOutput.Size = New Size(356, 30)
        flpPINOutput.TabIndex = 20
        ComboBoxPINWiegand.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboBoxPINWiegand.DropDownHeight = 174
        ComboBoxPINWiegand.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxPINWiegand.DropDownWidth = 121
        ComboBoxPINWiegand.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboBoxPINWiegand.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboBoxPINWiegand.FormattingEnabled = True
        ComboBoxPINWiegand.IntegralHeight = False
        ComboBoxPINWiegand.ItemHeight = 16
        ComboBoxPINWiegand.Items.AddRange(New Object() {"4", "6", "8", "24", "26", "30", "32", "34", "37", "40", "42", "48", "50", "56", "58", "64", "66"})
        ComboBoxPINWiegand.Location = New Point(3, 3)
        ComboBoxPINWiegand.MaxDropDownItems = 4
        ComboBoxPINWiegand.Name = "ComboBoxPINWiegand"
        ComboBoxPINWiegand.Size = New Size(138, 24)
        ComboBoxPINWiegand.TabIndex = 10
        LabelParity4.Anchor = AnchorStyles.Left
        LabelParity4.AutoSize = True
        LabelParity4.BackColor = Color.Yellow
        LabelParity4.BorderStyle = BorderStyle.FixedSingle
        LabelParity4.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        LabelParity4.Location = New Point(144, 3)
        LabelParity4.Margin = New Padding(0)
        LabelParity4.MinimumSize = New Size(2, 24)
        LabelParity4.Name = "LabelParity4"
        LabelParity4.Padding = New Padding(5, 0, 5, 0)
        LabelParity4.Size = New Size(68, 24)
        LabelParity4.TabIndex = 4
        LabelParity4.Text = "Parity 4"
        LabelParity4.TextAlign = ContentAlignment.MiddleCenter
        LabelPINData.Anchor = AnchorStyles.Left
        LabelPINData.AutoSize = True
        LabelPINData.BackColor = Color.Thistle
        LabelPINData.BorderStyle = BorderStyle.FixedSingle
        LabelPINData.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        LabelPINData.Location = New Point(212, 3)
        LabelPINData.Margin = New Padding(0)
        LabelPINData.MinimumSize = New Size(2, 24)
        LabelPINData.Name = "LabelPINData"
        LabelPINData.Padding = New Padding(5, 0, 5, 0)
        LabelPINData.Size = New Size(76, 24)
        LabelPINData.TabIndex = 6
        LabelPINData.Text = "PIN Data"
        LabelPINData.TextAlign = ContentAlignment.MiddleCenter
        LabelParity3.Anchor = AnchorStyles.Left
        LabelParity3.AutoSize = True
        LabelParity3.BackColor = Color.Yellow
        LabelParity3.BorderStyle = BorderStyle.FixedSingle
        LabelParity3.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        LabelParity3.Location = New Point(288, 3)
        LabelParity3.Margin = New Padding(0)
        LabelParity3.MinimumSize = New Size(2, 24)
        LabelParity3.Name = "LabelParity3"
        LabelParity3.Padding = New Padding(5, 0, 5, 0)
        LabelParity3.Size = New Size(68, 24)
        LabelParity3.TabIndex = 7
        LabelParity3.Text = "Parity 3"
        LabelParity3.TextAlign = ContentAlignment.MiddleCenter
        Label16.Anchor = AnchorStyles.Left
        Label16.AutoSize = True
        Label16.Depth = 0
        Label16.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label16.Location = New Point(3, 254)
        Label16.MouseState = MaterialSkin.MouseState.HOVER
        Label16.Name = "Label16"
        Label16.Size = New Size(152, 19)
        Label16.TabIndex = 6
        Label16.Text = "LED input active level"
        Label14.Anchor = AnchorStyles.Left
        Label14.AutoSize = True
        Label14.Depth = 0
        Label14.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label14.Location = New Point(3, 224)
        Label14.MouseState = MaterialSkin.MouseState.HOVER
        Label14.Name = "Label14"
        Label14.Size = New Size(171, 19)
        Label14.TabIndex = 4
        Label14.Text = "Buzzer input active level"
        ComboLEDInput.Anchor = AnchorStyles.Left
        ComboLEDInput.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboLEDInput.DropDownHeight = 174
        ComboLEDInput.DropDownStyle = ComboBoxStyle.DropDownList
        ComboLEDInput.DropDownWidth = 121
        ComboLEDInput.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboLEDInput.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboLEDInput.FormattingEnabled = True
        ComboLEDInput.IntegralHeight = False
        ComboLEDInput.ItemHeight = 16
        ComboLEDInput.Items.AddRange(New Object() {"Low", "High"})
        ComboLEDInput.Location = New Point(220, 252)
        ComboLEDInput.MaxDropDownItems = 4
        ComboLEDInput.Name = "ComboLEDInput"
        ComboLEDInput.Size = New Size(138, 24)
        ComboLEDInput.TabIndex = 13
        ComboBuzzerInput.Anchor = AnchorStyles.Left
        ComboBuzzerInput.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboBuzzerInput.DropDownHeight = 174
        ComboBuzzerInput.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBuzzerInput.DropDownWidth = 121
        ComboBuzzerInput.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboBuzzerInput.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboBuzzerInput.FormattingEnabled = True
        ComboBuzzerInput.IntegralHeight = False
        ComboBuzzerInput.ItemHeight = 16
        ComboBuzzerInput.Items.AddRange(New Object() {"Low", "High"})
        ComboBuzzerInput.Location = New Point(220, 222)
        ComboBuzzerInput.MaxDropDownItems = 4
        ComboBuzzerInput.Name = "ComboBuzzerInput"
        ComboBuzzerInput.Size = New Size(138, 24)
        ComboBuzzerInput.TabIndex = 14
        tlpOSDP.AutoSize = True
        tlpOSDP.AutoSizeMode = AutoSizeMode.GrowAndShrink
        tlpOSDP.BackColor = Color.White
        tlpOSDP.ColumnCount = 3
        tlpConfiguration.SetColumnSpan(tlpOSDP, 3)
        tlpOSDP.ColumnStyles.Add(New ColumnStyle())
        tlpOSDP.ColumnStyles.Add(New ColumnStyle())
        tlpOSDP.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        tlpOSDP.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 21.0!))
        tlpOSDP.Controls.Add(checkSCBK_D_AlwaysValid, 1, 8)
        tlpOSDP.Controls.Add(ComboOSDPReadDirection, 1, 5)
        tlpOSDP.Controls.Add(lblSCBKDesc, 2, 8)
        tlpOSDP.Controls.Add(ComboOSDPCardDataReport, 1, 4)
        tlpOSDP.Controls.Add(comboOSDPCodeFormat, 1, 3)
        tlpOSDP.Controls.Add(txtVendorID, 1, 2)
        tlpOSDP.Controls.Add(Label30, 0, 3)
        tlpOSDP.Controls.Add(Label29, 0, 4)
        tlpOSDP.Controls.Add(lblVendorID, 0, 2)
        tlpOSDP.Controls.Add(Label3, 0, 5)
        tlpOSDP.Controls.Add(ComboBoxOSDPAddress, 1, 1)
        tlpOSDP.Controls.Add(Label8, 0, 1)
        tlpOSDP.Controls.Add(ComboBoxOSDPSpeed, 1, 0)
        tlpOSDP.Controls.Add(Label7, 0, 0)
        tlpOSDP.Controls.Add(lblSCBKValid, 0, 8)
        tlpOSDP.Controls.Add(Label10, 2, 0)
        tlpOSDP.Dock = DockStyle.Fill
        tlpOSDP.Location = New Point(3, 509)
        tlpOSDP.Name = "tlpOSDP"
        tlpOSDP.RowCount = 9
        tlpOSDP.RowStyles.Add(New RowStyle())
        tlpOSDP.RowStyles.Add(New RowStyle())
        tlpOSDP.RowStyles.Add(New RowStyle())
        tlpOSDP.RowStyles.Add(New RowStyle())
        tlpOSDP.RowStyles.Add(New RowStyle())
        tlpOSDP.RowStyles.Add(New RowStyle())
        tlpOSDP.RowStyles.Add(New RowStyle())
        tlpOSDP.RowStyles.Add(New RowStyle())
        tlpOSDP.RowStyles.Add(New RowStyle())
        tlpOSDP.Size = New Size(1026, 269)
        tlpOSDP.TabIndex = 0
        checkSCBK_D_AlwaysValid.Anchor = AnchorStyles.Left
        checkSCBK_D_AlwaysValid.AutoSize = True
        checkSCBK_D_AlwaysValid.Depth = 0
        checkSCBK_D_AlwaysValid.Location = New Point(169, 205)
        checkSCBK_D_AlwaysValid.Margin = New Padding(0)
        checkSCBK_D_AlwaysValid.MouseLocation = New Point(-1, -1)
        checkSCBK_D_AlwaysValid.MouseState = MaterialSkin.MouseState.HOVER
        checkSCBK_D_AlwaysValid.Name = "checkSCBK_D_AlwaysValid"
        checkSCBK_D_AlwaysValid.Ripple = True
        checkSCBK_D_AlwaysValid.Size = New Size(35, 37)
        checkSCBK_D_AlwaysValid.TabIndex = 31
        checkSCBK_D_AlwaysValid.UseVisualStyleBackColor = True
        ComboOSDPReadDirection.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboOSDPReadDirection.DropDownHeight = 174
        ComboOSDPReadDirection.DropDownStyle = ComboBoxStyle.DropDownList
        ComboOSDPReadDirection.DropDownWidth = 121
        ComboOSDPReadDirection.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboOSDPReadDirection.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboOSDPReadDirection.FormattingEnabled = True
        ComboOSDPReadDirection.IntegralHeight = False
        ComboOSDPReadDirection.ItemHeight = 16
        ComboOSDPReadDirection.Items.AddRange(New Object() {"Forward", "Backward"})
        ComboOSDPReadDirection.Location = New Point(172, 151)
        ComboOSDPReadDirection.MaxDropDownItems = 4
        ComboOSDPReadDirection.Name = "ComboOSDPReadDirection"
        ComboOSDPReadDirection.Size = New Size(138, 24)
        ComboOSDPReadDirection.TabIndex = 29
        ComboOSDPReadDirection.Visible = False
        lblSCBKDesc.Anchor = AnchorStyles.Left
        lblSCBKDesc.AutoSize = True
        lblSCBKDesc.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        lblSCBKDesc.Location = New Point(462, 181)
        lblSCBKDesc.Margin = New Padding(3)
        lblSCBKDesc.Name = "lblSCBKDesc"
        lblSCBKDesc.Size = New Size(546, 85)
        lblSCBKDesc.TabIndex = 32
        lblSCBKDesc.Text = resources.GetString("lblSCBKDesc.Text")
        lblSCBKDesc.TextAlign = ContentAlignment.MiddleCenter
        ComboOSDPCardDataReport.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboOSDPCardDataReport.DropDownHeight = 174
        ComboOSDPCardDataReport.DropDownStyle = ComboBoxStyle.DropDownList
        ComboOSDPCardDataReport.DropDownWidth = 150
        ComboOSDPCardDataReport.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboOSDPCardDataReport.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboOSDPCardDataReport.FormattingEnabled = True
        ComboOSDPCardDataReport.IntegralHeight = False
        ComboOSDPCardDataReport.ItemHeight = 16
        ComboOSDPCardDataReport.Items.AddRange(New Object() {"Byte array", "Character array"})
        ComboOSDPCardDataReport.Location = New Point(172, 121)
        ComboOSDPCardDataReport.MaxDropDownItems = 4
        ComboOSDPCardDataReport.Name = "ComboOSDPCardDataReport"
        ComboOSDPCardDataReport.Size = New Size(171, 24)
        ComboOSDPCardDataReport.TabIndex = 28
        ComboOSDPCardDataReport.Visible = False
        comboOSDPCodeFormat.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        comboOSDPCodeFormat.DropDownHeight = 174
        comboOSDPCodeFormat.DropDownStyle = ComboBoxStyle.DropDownList
        comboOSDPCodeFormat.DropDownWidth = 249
        comboOSDPCodeFormat.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        comboOSDPCodeFormat.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        comboOSDPCodeFormat.FormattingEnabled = True
        comboOSDPCodeFormat.IntegralHeight = False
        comboOSDPCodeFormat.ItemHeight = 16
        comboOSDPCodeFormat.Items.AddRange(New Object() {"Raw bit array", "Parity/Data/Parity (Wiegand)"})
        comboOSDPCodeFormat.Location = New Point(172, 91)
        comboOSDPCodeFormat.MaxDropDownItems = 4
        comboOSDPCodeFormat.Name = "comboOSDPCodeFormat"
        comboOSDPCodeFormat.Size = New Size(284, 24)
        comboOSDPCodeFormat.TabIndex = 27
        comboOSDPCodeFormat.Visible = False
        txtVendorID.CharacterCasing = CharacterCasing.Upper
        txtVendorID.Location = New Point(172, 63)
        txtVendorID.MaxLength = 8
        txtVendorID.Name = "txtVendorID"
        txtVendorID.Size = New Size(155, 22)
        txtVendorID.TabIndex = 26
        Label30.Anchor = AnchorStyles.Left
        Label30.AutoSize = True
        Label30.Depth = 0
        Label30.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label30.Location = New Point(3, 93)
        Label30.MouseState = MaterialSkin.MouseState.HOVER
        Label30.Name = "Label30"
        Label30.Size = New Size(90, 19)
        Label30.TabIndex = 24
        Label30.Text = "Format code"
        Label30.Visible = False
        Label29.Anchor = AnchorStyles.Left
        Label29.AutoSize = True
        Label29.Depth = 0
        Label29.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label29.Location = New Point(3, 123)
        Label29.MouseState = MaterialSkin.MouseState.HOVER
        Label29.Name = "Label29"
        Label29.Size = New Size(115, 19)
        Label29.TabIndex = 23
        Label29.Text = "Card data report"
        Label29.Visible = False
        lblVendorID.Anchor = AnchorStyles.Left
        lblVendorID.AutoSize = True
        lblVendorID.Depth = 0
        lblVendorID.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        lblVendorID.Location = New Point(3, 64)
        lblVendorID.MouseState = MaterialSkin.MouseState.HOVER
        lblVendorID.Name = "lblVendorID"
        lblVendorID.Size = New Size(153, 19)
        lblVendorID.TabIndex = 22
        lblVendorID.Text = "Vendor ID (XX-XX-XX)"
        Label3.Anchor = AnchorStyles.Left
        Label3.AutoSize = True
        Label3.Depth = 0
        Label3.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label3.Location = New Point(3, 153)
        Label3.MouseState = MaterialSkin.MouseState.HOVER
        Label3.Name = "Label3"
        Label3.Size = New Size(102, 19)
        Label3.TabIndex = 21
        Label3.Text = "Read direction"
        Label3.Visible = False
        ComboBoxOSDPAddress.AutoCompleteSource = AutoCompleteSource.ListItems
        ComboBoxOSDPAddress.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboBoxOSDPAddress.DropDownHeight = 174
        ComboBoxOSDPAddress.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxOSDPAddress.DropDownWidth = 121
        ComboBoxOSDPAddress.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboBoxOSDPAddress.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboBoxOSDPAddress.FormattingEnabled = True
        ComboBoxOSDPAddress.IntegralHeight = False
        ComboBoxOSDPAddress.ItemHeight = 16
        ComboBoxOSDPAddress.Location = New Point(172, 33)
        ComboBoxOSDPAddress.MaxDropDownItems = 4
        ComboBoxOSDPAddress.Name = "ComboBoxOSDPAddress"
        ComboBoxOSDPAddress.Size = New Size(138, 24)
        ComboBoxOSDPAddress.TabIndex = 10
        Label8.Anchor = AnchorStyles.Left
        Label8.AutoSize = True
        Label8.Depth = 0
        Label8.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label8.Location = New Point(3, 35)
        Label8.MouseState = MaterialSkin.MouseState.HOVER
        Label8.Name = "Label8"
        Label8.Size = New Size(108, 19)
        Label8.TabIndex = 6
        Label8.Text = "Device address"
        ComboBoxOSDPSpeed.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboBoxOSDPSpeed.DropDownHeight = 174
        ComboBoxOSDPSpeed.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxOSDPSpeed.DropDownWidth = 121
        ComboBoxOSDPSpeed.Font = New Font("Microsoft Sans Serif", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ComboBoxOSDPSpeed.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboBoxOSDPSpeed.FormattingEnabled = True
        ComboBoxOSDPSpeed.IntegralHeight = False
        ComboBoxOSDPSpeed.ItemHeight = 16
        ComboBoxOSDPSpeed.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        ComboBoxOSDPSpeed.Location = New Point(172, 3)
        ComboBoxOSDPSpeed.MaxDropDownItems = 4
        ComboBoxOSDPSpeed.Name = "ComboBoxOSDPSpeed"
        ComboBoxOSDPSpeed.Size = New Size(138, 24)
        ComboBoxOSDPSpeed.TabIndex = 5
        Label7.Anchor = AnchorStyles.Left
        Label7.AutoSize = True
        Label7.Depth = 0
        Label7.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label7.Location = New Point(3, 5)
        Label7.MouseState = MaterialSkin.MouseState.HOVER
        Label7.Name = "Label7"
        Label7.Size = New Size(69, 19)
        Label7.TabIndex = 0
        Label7.Text = "Baud rate"
        lblSCBKValid.Anchor = AnchorStyles.Left
        lblSCBKValid.AutoSize = True
        lblSCBKValid.Font = New Font("Microsoft Sans Serif", 12.0!)
        lblSCBKValid.Location = New Point(3, 203)
        lblSCBKValid.Margin = New Padding(3)
        lblSCBKValid.Name = "lblSCBKValid"
        lblSCBKValid.Size = New Size(163, 40)
        lblSCBKValid.TabIndex = 30
        lblSCBKValid.Text = "Default key (SCBK-D)" & vbCrLf & "is always valid"
        Label10.AutoSize = True
        Label10.Dock = DockStyle.Fill
        Label10.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label10.Location = New Point(462, 0)
        Label10.Name = "Label10"
        tlpOSDP.SetRowSpan(Label10, 3)
        Label10.Size = New Size(561, 88)
        Label10.TabIndex = 33
        Label10.Text = "If you configure the reader that is already functional in your system, make sure t" &
    "his parameters are matching the existing configuration set by the reader Control" &
    " panel."
        Label10.TextAlign = ContentAlignment.MiddleCenter
        lblBuzzer.AutoSize = True
        lblBuzzer.Depth = 0
        lblBuzzer.Dock = DockStyle.Fill
        lblBuzzer.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        lblBuzzer.Location = New Point(94, 391)
        lblBuzzer.Margin = New Padding(3)
        lblBuzzer.MouseState = MaterialSkin.MouseState.HOVER
        lblBuzzer.Name = "lblBuzzer"
        lblBuzzer.Size = New Size(74, 40)
        lblBuzzer.TabIndex = 29
        lblBuzzer.Text = "100 %"
        lblBuzzer.TextAlign = ContentAlignment.MiddleCenter
        lbl125KHz.AutoSize = True
        lbl125KHz.BorderStyle = BorderStyle.FixedSingle
        lbl125KHz.Depth = 0
        lbl125KHz.Dock = DockStyle.Fill
        lbl125KHz.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        lbl125KHz.Location = New Point(91, 226)
        lbl125KHz.Margin = New Padding(0)
        lbl125KHz.MouseState = MaterialSkin.MouseState.HOVER
        lbl125KHz.Name = "lbl125KHz"
        lbl125KHz.Size = New Size(80, 33)
        lbl125KHz.TabIndex = 26
        lbl125KHz.Text = "125 KHz"
        lbl125KHz.TextAlign = ContentAlignment.MiddleCenter
        lbl13MHz.Anchor = AnchorStyles.Left
        lbl13MHz.BorderStyle = BorderStyle.FixedSingle
        lbl13MHz.Depth = 0
        lbl13MHz.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        lbl13MHz.Location = New Point(91, 130)
        lbl13MHz.Margin = New Padding(0)
        lbl13MHz.MouseState = MaterialSkin.MouseState.HOVER
        lbl13MHz.Name = "lbl13MHz"
        lbl13MHz.Size = New Size(80, 19)
        lbl13MHz.TabIndex = 25
        lbl13MHz.Text = "13.5 MHz"
        lbl13MHz.TextAlign = ContentAlignment.MiddleCenter
        Label28.Anchor = AnchorStyles.Left
        Label28.AutoSize = True
        Label28.Depth = 0
        Label28.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label28.Location = New Point(3, 401)
        Label28.MouseState = MaterialSkin.MouseState.HOVER
        Label28.Name = "Label28"
        Label28.Size = New Size(85, 19)
        Label28.TabIndex = 20
        Label28.Text = "Buzzer level"
        Label25.Anchor = AnchorStyles.Left
        Label25.AutoSize = True
        Label25.Depth = 0
        Label25.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label25.Location = New Point(3, 355)
        Label25.MouseState = MaterialSkin.MouseState.HOVER
        Label25.Name = "Label25"
        Label25.Size = New Size(64, 19)
        Label25.TabIndex = 11
        Label25.Text = "Red level"
        Label24.Anchor = AnchorStyles.Left
        Label24.AutoSize = True
        Label24.Depth = 0
        Label24.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label24.Location = New Point(3, 309)
        Label24.MouseState = MaterialSkin.MouseState.HOVER
        Label24.Name = "Label24"
        Label24.Size = New Size(78, 19)
        Label24.TabIndex = 10
        Label24.Text = "Green level"
        Label23.Anchor = AnchorStyles.Left
        Label23.AutoSize = True
        Label23.Depth = 0
        Label23.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label23.Location = New Point(3, 268)
        Label23.MouseState = MaterialSkin.MouseState.HOVER
        Label23.Name = "Label23"
        Label23.Size = New Size(67, 19)
        Label23.TabIndex = 9
        Label23.Text = "Backlight"
        Label5.AutoSize = True
        Label5.BorderStyle = BorderStyle.FixedSingle
        Label5.Depth = 0
        Label5.Dock = DockStyle.Fill
        Label5.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label5.Location = New Point(0, 54)
        Label5.Margin = New Padding(0)
        Label5.MouseState = MaterialSkin.MouseState.HOVER
        Label5.Name = "Label5"
        tlpConfiguration.SetRowSpan(Label5, 2)
        Label5.Size = New Size(91, 205)
        Label5.TabIndex = 5
        Label5.Text = "Card types"
        Label5.TextAlign = ContentAlignment.MiddleCenter
        Label4.Anchor = AnchorStyles.Left
        Label4.AutoSize = True
        Label4.Depth = 0
        Label4.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label4.Location = New Point(3, 17)
        Label4.MouseState = MaterialSkin.MouseState.HOVER
        Label4.Name = "Label4"
        Label4.Size = New Size(63, 19)
        Label4.TabIndex = 3
        Label4.Text = "Interface"
        flp125KHz.AutoSize = True
        flp125KHz.BorderStyle = BorderStyle.FixedSingle
        flp125KHz.Controls.Add(ComboBox125KHz)
        flp125KHz.Controls.Add(lblBaseFrequency)
        flp125KHz.Controls.Add(ComboBoxEM400)
        flp125KHz.Controls.Add(Label37)
        flp125KHz.Dock = DockStyle.Fill
        flp125KHz.Location = New Point(171, 226)
        flp125KHz.Margin = New Padding(0)
        flp125KHz.Name = "flp125KHz"
        flp125KHz.Size = New Size(861, 33)
        flp125KHz.TabIndex = 27
        ComboBox125KHz.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboBox125KHz.DropDownHeight = 174
        ComboBox125KHz.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox125KHz.DropDownWidth = 121
        ComboBox125KHz.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold, GraphicsUnit.Pixel)
        ComboBox125KHz.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboBox125KHz.FormattingEnabled = True
        ComboBox125KHz.IntegralHeight = False
        ComboBox125KHz.ItemHeight = 17
        ComboBox125KHz.Items.AddRange(New Object() {"Disabled", "EM4100", "HID PROX compatible"})
        ComboBox125KHz.Location = New Point(3, 3)
        ComboBox125KHz.MaxDropDownItems = 4
        ComboBox125KHz.Name = "ComboBox125KHz"
        ComboBox125KHz.Size = New Size(191, 25)
        ComboBox125KHz.TabIndex = 29
        lblBaseFrequency.Anchor = AnchorStyles.Left
        lblBaseFrequency.AutoSize = True
        lblBaseFrequency.Depth = 0
        lblBaseFrequency.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        lblBaseFrequency.Location = New Point(200, 6)
        lblBaseFrequency.MouseState = MaterialSkin.MouseState.HOVER
        lblBaseFrequency.Name = "lblBaseFrequency"
        lblBaseFrequency.Size = New Size(110, 19)
        lblBaseFrequency.TabIndex = 27
        lblBaseFrequency.Text = "Base frequency"
        ComboBoxEM400.AutoCompleteSource = AutoCompleteSource.ListItems
        ComboBoxEM400.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboBoxEM400.DropDownHeight = 174
        ComboBoxEM400.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxEM400.DropDownWidth = 121
        ComboBoxEM400.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold, GraphicsUnit.Pixel)
        ComboBoxEM400.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboBoxEM400.FormattingEnabled = True
        ComboBoxEM400.ImeMode = ImeMode.[On]
        ComboBoxEM400.IntegralHeight = False
        ComboBoxEM400.ItemHeight = 17
        ComboBoxEM400.Items.AddRange(New Object() {"125.00", "125.98", "126.98", "128.00", "129.00 (HID Default)", "130.00", "131.10", "132.23 (EM4100 default)", "133.33", "134.45", "135.60", "136.75", "137.90", "139.10", "140.40"})
        ComboBoxEM400.Location = New Point(316, 3)
        ComboBoxEM400.MaxDropDownItems = 4
        ComboBoxEM400.Name = "ComboBoxEM400"
        ComboBoxEM400.Size = New Size(230, 25)
        ComboBoxEM400.TabIndex = 2
        Label37.Anchor = AnchorStyles.Left
        Label37.AutoSize = True
        Label37.Depth = 0
        Label37.Font = New Font("Roboto", 14.0!, FontStyle.Regular, GraphicsUnit.Pixel)
        Label37.Location = New Point(552, 6)
        Label37.MouseState = MaterialSkin.MouseState.HOVER
        Label37.Name = "Label37"
        Label37.Size = New Size(30, 19)
        Label37.TabIndex = 28
        Label37.Text = "KHz"
        flpMifare.AutoSize = True
        flpMifare.BorderStyle = BorderStyle.FixedSingle
        flpMifare.Controls.Add(ComboBoxMifare)
        flpMifare.Controls.Add(flpMifareEncryption)
        flpMifare.Dock = DockStyle.Fill
        flpMifare.Location = New Point(171, 54)
        flpMifare.Margin = New Padding(0)
        flpMifare.Name = "flpMifare"
        flpMifare.Size = New Size(861, 172)
        flpMifare.TabIndex = 32
        ComboBoxMifare.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboBoxMifare.DropDownHeight = 174
        ComboBoxMifare.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBoxMifare.DropDownWidth = 121
        flpMifare.SetFlowBreak(ComboBoxMifare, True)
        ComboBoxMifare.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold, GraphicsUnit.Pixel)
        ComboBoxMifare.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboBoxMifare.FormattingEnabled = True
        ComboBoxMifare.IntegralHeight = False
        ComboBoxMifare.ItemHeight = 17
        ComboBoxMifare.Items.AddRange(New Object() {"Disabled", "ISO14443-A (Mifare, NTAG)", "ISO15693", "HID iClass"})
        ComboBoxMifare.Location = New Point(3, 3)
        ComboBoxMifare.MaxDropDownItems = 4
        ComboBoxMifare.Name = "ComboBoxMifare"
        ComboBoxMifare.Size = New Size(307, 25)
        ComboBoxMifare.TabIndex = 24
        flpMifareEncryption.AutoSize = True
        flpMifareEncryption.Controls.Add(CheckMifareEncryptionEnable)
        flpMifareEncryption.Controls.Add(ComboEncryptions)
        flpMifareEncryption.Controls.Add(btnSaveNewEncryptionParameters)
        flpMifareEncryption.Controls.Add(btnDeleteSavedEncryption)
        flpMifareEncryption.Controls.Add(btnExportEncryption)
        flpMifareEncryption.Controls.Add(btnImportEncryption)
        flpMifareEncryption.Location = New Point(3, 34)
        flpMifareEncryption.Name = "flpMifareEncryption"
        flpMifareEncryption.Size = New Size(645, 133)
        flpMifareEncryption.TabIndex = 34
        flpMifareEncryption.Visible = False
        CheckMifareEncryptionEnable.Anchor = AnchorStyles.Left
        CheckMifareEncryptionEnable.AutoSize = True
        CheckMifareEncryptionEnable.Depth = 0
        CheckMifareEncryptionEnable.Location = New Point(0, 0)
        CheckMifareEncryptionEnable.Margin = New Padding(0)
        CheckMifareEncryptionEnable.MouseLocation = New Point(-1, -1)
        CheckMifareEncryptionEnable.MouseState = MaterialSkin.MouseState.HOVER
        CheckMifareEncryptionEnable.Name = "CheckMifareEncryptionEnable"
        CheckMifareEncryptionEnable.Ripple = True
        CheckMifareEncryptionEnable.Size = New Size(161, 37)
        CheckMifareEncryptionEnable.TabIndex = 1
        CheckMifareEncryptionEnable.Text = "Enable encryption"
        CheckMifareEncryptionEnable.UseVisualStyleBackColor = True
        ComboEncryptions.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ComboEncryptions.DropDownHeight = 174
        ComboEncryptions.DropDownStyle = ComboBoxStyle.DropDownList
        ComboEncryptions.DropDownWidth = 121
        ComboEncryptions.Enabled = False
        flpMifareEncryption.SetFlowBreak(ComboEncryptions, True)
        ComboEncryptions.Font = New Font("Microsoft Sans Serif", 14.0!, FontStyle.Bold, GraphicsUnit.Pixel)
        ComboEncryptions.ForeColor = Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        ComboEncryptions.FormattingEnabled = True
        ComboEncryptions.IntegralHeight = False
        ComboEncryptions.ItemHeight = 17
        ComboEncryptions.Location = New Point(164, 3)
        ComboEncryptions.MaxDropDownItems = 4
        ComboEncryptions.Name = "ComboEncryptions"
        ComboEncryptions.Size = New Size(345, 25)
        ComboEncryptions.TabIndex = 31
        btnSaveNewEncryptionParameters.AutoSize = False
        btnSaveNewEncryptionParameters.AutoSizeMode = AutoSizeMode.GrowAndShrink
        btnSaveNewEncryptionParameters.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.[Default]
        btnSaveNewEncryptionParameters.Depth = 0
        btnSaveNewEncryptionParameters.HighEmphasis = True
        btnSaveNewEncryptionParameters.Icon = Nothing
        btnSaveNewEncryptionParameters.Location = New Point(5, 43)
        btnSaveNewEncryptionParameters.Margin = New Padding(5, 6, 5, 6)
        btnSaveNewEncryptionParameters.MouseState = MaterialSkin.MouseState.HOVER
        btnSaveNewEncryptionParameters.Name = "btnSaveNewEncryptionParameters"
        btnSaveNewEncryptionParameters.Size = New Size(205, 36)
        btnSaveNewEncryptionParameters.TabIndex = 3
        btnSaveNewEncryptionParameters.Text = "Create new encryption"
        btnSaveNewEncryptionParameters.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        btnSaveNewEncryptionParameters.UseAccentColor = False
        btnSaveNewEncryptionParameters.UseVisualStyleBackColor = False
        btnDeleteSavedEncryption.AutoSize = False
    End Sub

End Class
