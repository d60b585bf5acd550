Partial Class frmMT_LCD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnClearText = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboPorts = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboDeviceID = New System.Windows.Forms.ComboBox()
        Me.btnLoadDesign = New System.Windows.Forms.Button()
        Me.btnSaveDesign = New System.Windows.Forms.Button()
        Me.flpDesignOutput = New System.Windows.Forms.FlowLayoutPanel()
        Me.panelLogo = New System.Windows.Forms.Panel()
        Me.lblFixedText3 = New NoPaddingLabel()
        Me.lblMessage3 = New NoPaddingLabel()
        Me.lblMessage2 = New NoPaddingLabel()
        Me.lblMessage1 = New NoPaddingLabel()
        Me.lblFixedText2 = New NoPaddingLabel()
        Me.lblDate = New NoPaddingLabel()
        Me.lblClock = New NoPaddingLabel()
        Me.lblFixedText1 = New NoPaddingLabel()
        Me.btnConfigure = New System.Windows.Forms.Button()
        Me.btnWriteCodes = New System.Windows.Forms.Button()
        Me.btnSetTime = New System.Windows.Forms.Button()
        Me.btnSendImage = New System.Windows.Forms.Button()
        Me.btnSendFixedTexts = New System.Windows.Forms.Button()
        Me.progressTACodes = New System.Windows.Forms.ProgressBar()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabDesign = New System.Windows.Forms.TabPage()
        Me.flpDesign = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.chkBuzzer = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnLoadImage = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnFixedTextBackcolor1 = New System.Windows.Forms.Button()
        Me.checkFixedTextTransparent1 = New System.Windows.Forms.CheckBox()
        Me.btnFixedTextColor1 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.comboFixedTextSize1 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comboFixedTextY1 = New System.Windows.Forms.ComboBox()
        Me.txtFixedText1 = New System.Windows.Forms.TextBox()
        Me.btnTestFixText1 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnFixedTextBackcolor2 = New System.Windows.Forms.Button()
        Me.checkFixedTextTransparent2 = New System.Windows.Forms.CheckBox()
        Me.btnFixedTextColor2 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.comboFixedTextSize2 = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.comboFixedTextY2 = New System.Windows.Forms.ComboBox()
        Me.txtFixedText2 = New System.Windows.Forms.TextBox()
        Me.btnTestFixText2 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnFixedTextBackcolor3 = New System.Windows.Forms.Button()
        Me.checkFixedTextTransparent3 = New System.Windows.Forms.CheckBox()
        Me.btnFixedTextColor3 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.comboFixedTextSize3 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.comboFixedTextY3 = New System.Windows.Forms.ComboBox()
        Me.txtFixedText3 = New System.Windows.Forms.TextBox()
        Me.btnTestFixText3 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnClockBackColor = New System.Windows.Forms.Button()
        Me.checkClockTransparent = New System.Windows.Forms.CheckBox()
        Me.btnClockForeColor = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.comboClockFontSize = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.comboClockY = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnDateBackcolor = New System.Windows.Forms.Button()
        Me.checkDateTransparent = New System.Windows.Forms.CheckBox()
        Me.btnDateForecolor = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.comboDateFontSize = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.comboDateY = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnMessageBackColor1 = New System.Windows.Forms.Button()
        Me.checkMessagesTransparent1 = New System.Windows.Forms.CheckBox()
        Me.btnMessageForeColor1 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.comboMessageTextSize1 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.comboMessageTextPositionY1 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnMessageBackColor2 = New System.Windows.Forms.Button()
        Me.checkMessagesTransparent2 = New System.Windows.Forms.CheckBox()
        Me.btnMessageForeColor2 = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.comboMessageTextSize2 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.comboMessageTextPositionY2 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.btnMessageBackColor3 = New System.Windows.Forms.Button()
        Me.checkMessagesTransparent3 = New System.Windows.Forms.CheckBox()
        Me.btnMessageForeColor3 = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.comboMessageTextSize3 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.comboMessageTextPositionY3 = New System.Windows.Forms.ComboBox()
        Me.txtCardID = New System.Windows.Forms.TextBox()
        Me.btnDisplayID = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCounterIn = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCounterAvailable = New System.Windows.Forms.TextBox()
        Me.btnCounter = New System.Windows.Forms.Button()
        Me.tabMessages = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.dgvMessages = New System.Windows.Forms.DataGridView()
        Me.colLanguage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEvent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMessageText1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMessageText2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDisplayTACode = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnLoadDefaultMessages = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.comboDisplayTime = New System.Windows.Forms.ComboBox()
        Me.tabFirmwareUpdate = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtManual = New System.Windows.Forms.RichTextBox()
        Me.txtHistory = New System.Windows.Forms.RichTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblX1 = New System.Windows.Forms.Label()
        Me.lblCurrentFirmware = New System.Windows.Forms.Label()
        Me.btnGetFirmware = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnUpgradeFirmware = New System.Windows.Forms.Button()
        Me.progressbarFirmware = New System.Windows.Forms.ProgressBar()
        Me.lblFirmwareMessage = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblFirmwareFile = New System.Windows.Forms.Label()
        Me.comboFirmware = New System.Windows.Forms.ComboBox()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.comPort = New System.IO.Ports.SerialPort(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.dialogSaveDesign = New System.Windows.Forms.SaveFileDialog()
        Me.dialogOpenImage = New System.Windows.Forms.OpenFileDialog()
        Me.dialogOpenDesign = New System.Windows.Forms.OpenFileDialog()
        Me.tmrFirmwareUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.flpDesignOutput.SuspendLayout()
        Me.panelLogo.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabDesign.SuspendLayout()
        Me.flpDesign.SuspendLayout()
        Me.tabMessages.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        CType(Me.dgvMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.tabFirmwareUpdate.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.btnClearText, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.flpDesignOutput, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtInfo, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(936, 521)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnClearText
        '
        Me.btnClearText.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClearText.ForeColor = System.Drawing.Color.Black
        Me.btnClearText.Location = New System.Drawing.Point(805, 394)
        Me.btnClearText.Name = "btnClearText"
        Me.btnClearText.Size = New System.Drawing.Size(128, 27)
        Me.btnClearText.TabIndex = 6
        Me.btnClearText.Text = "Clear text"
        Me.btnClearText.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel2.Controls.Add(Me.comboPorts)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.comboDeviceID)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnLoadDesign)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnSaveDesign)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(796, 32)
        Me.FlowLayoutPanel2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Port"
        '
        'comboPorts
        '
        Me.comboPorts.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboPorts.FormattingEnabled = True
        Me.comboPorts.Location = New System.Drawing.Point(43, 5)
        Me.comboPorts.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.comboPorts.Name = "comboPorts"
        Me.comboPorts.Size = New System.Drawing.Size(106, 24)
        Me.comboPorts.Sorted = True
        Me.comboPorts.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(157, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Device ID"
        '
        'comboDeviceID
        '
        Me.comboDeviceID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboDeviceID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDeviceID.FormattingEnabled = True
        Me.comboDeviceID.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.comboDeviceID.Location = New System.Drawing.Point(230, 5)
        Me.comboDeviceID.Name = "comboDeviceID"
        Me.comboDeviceID.Size = New System.Drawing.Size(46, 24)
        Me.comboDeviceID.TabIndex = 1
        '
        'btnLoadDesign
        '
        Me.btnLoadDesign.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnLoadDesign.AutoSize = True
        Me.btnLoadDesign.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnLoadDesign.Location = New System.Drawing.Point(282, 3)
        Me.btnLoadDesign.Name = "btnLoadDesign"
        Me.btnLoadDesign.Size = New System.Drawing.Size(93, 26)
        Me.btnLoadDesign.TabIndex = 7
        Me.btnLoadDesign.Text = "Load design"
        Me.btnLoadDesign.UseVisualStyleBackColor = False
        '
        'btnSaveDesign
        '
        Me.btnSaveDesign.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSaveDesign.AutoSize = True
        Me.btnSaveDesign.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSaveDesign.Location = New System.Drawing.Point(381, 3)
        Me.btnSaveDesign.Name = "btnSaveDesign"
        Me.btnSaveDesign.Size = New System.Drawing.Size(94, 26)
        Me.btnSaveDesign.TabIndex = 8
        Me.btnSaveDesign.Text = "Save design"
        Me.btnSaveDesign.UseVisualStyleBackColor = False
        '
        'flpDesignOutput
        '
        Me.flpDesignOutput.AutoSize = True
        Me.flpDesignOutput.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesignOutput.Controls.Add(Me.panelLogo)
        Me.flpDesignOutput.Controls.Add(Me.btnConfigure)
        Me.flpDesignOutput.Controls.Add(Me.btnWriteCodes)
        Me.flpDesignOutput.Controls.Add(Me.btnSetTime)
        Me.flpDesignOutput.Controls.Add(Me.btnSendImage)
        Me.flpDesignOutput.Controls.Add(Me.btnSendFixedTexts)
        Me.flpDesignOutput.Controls.Add(Me.progressTACodes)
        Me.flpDesignOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDesignOutput.Location = New System.Drawing.Point(802, 0)
        Me.flpDesignOutput.Margin = New System.Windows.Forms.Padding(0)
        Me.flpDesignOutput.Name = "flpDesignOutput"
        Me.TableLayoutPanel1.SetRowSpan(Me.flpDesignOutput, 2)
        Me.flpDesignOutput.Size = New System.Drawing.Size(134, 391)
        Me.flpDesignOutput.TabIndex = 4
        '
        'panelLogo
        '
        Me.panelLogo.BackColor = System.Drawing.Color.White
        Me.panelLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panelLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panelLogo.Controls.Add(Me.lblFixedText3)
        Me.panelLogo.Controls.Add(Me.lblMessage3)
        Me.panelLogo.Controls.Add(Me.lblMessage2)
        Me.panelLogo.Controls.Add(Me.lblMessage1)
        Me.panelLogo.Controls.Add(Me.lblFixedText2)
        Me.panelLogo.Controls.Add(Me.lblDate)
        Me.panelLogo.Controls.Add(Me.lblClock)
        Me.panelLogo.Controls.Add(Me.lblFixedText1)
        Me.panelLogo.Location = New System.Drawing.Point(3, 3)
        Me.panelLogo.Name = "panelLogo"
        Me.panelLogo.Size = New System.Drawing.Size(128, 160)
        Me.panelLogo.TabIndex = 0
        '
        'lblFixedText3
        '
        Me.lblFixedText3.AutoSize = True
        Me.lblFixedText3.BackColor = System.Drawing.Color.Transparent
        Me.lblFixedText3.Location = New System.Drawing.Point(15, 62)
        Me.lblFixedText3.Name = "lblFixedText3"
        Me.lblFixedText3.RightAlignment = False
        Me.lblFixedText3.Size = New System.Drawing.Size(88, 16)
        Me.lblFixedText3.TabIndex = 9
        Me.lblFixedText3.Text = "lblFixedText3"
        '
        'lblMessage3
        '
        Me.lblMessage3.AutoSize = True
        Me.lblMessage3.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage3.Location = New System.Drawing.Point(14, 142)
        Me.lblMessage3.Name = "lblMessage3"
        Me.lblMessage3.RightAlignment = False
        Me.lblMessage3.Size = New System.Drawing.Size(86, 16)
        Me.lblMessage3.TabIndex = 8
        Me.lblMessage3.Text = "lblMessage3"
        '
        'lblMessage2
        '
        Me.lblMessage2.AutoSize = True
        Me.lblMessage2.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage2.Location = New System.Drawing.Point(14, 126)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.RightAlignment = False
        Me.lblMessage2.Size = New System.Drawing.Size(86, 16)
        Me.lblMessage2.TabIndex = 7
        Me.lblMessage2.Text = "lblMessage2"
        '
        'lblMessage1
        '
        Me.lblMessage1.AutoSize = True
        Me.lblMessage1.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage1.Location = New System.Drawing.Point(15, 110)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.RightAlignment = False
        Me.lblMessage1.Size = New System.Drawing.Size(86, 16)
        Me.lblMessage1.TabIndex = 6
        Me.lblMessage1.Text = "lblMessage1"
        '
        'lblFixedText2
        '
        Me.lblFixedText2.AutoSize = True
        Me.lblFixedText2.BackColor = System.Drawing.Color.Transparent
        Me.lblFixedText2.Location = New System.Drawing.Point(15, 46)
        Me.lblFixedText2.Name = "lblFixedText2"
        Me.lblFixedText2.RightAlignment = False
        Me.lblFixedText2.Size = New System.Drawing.Size(88, 16)
        Me.lblFixedText2.TabIndex = 5
        Me.lblFixedText2.Text = "lblFixedText2"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Location = New System.Drawing.Point(32, 94)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightAlignment = False
        Me.lblDate.Size = New System.Drawing.Size(51, 16)
        Me.lblDate.TabIndex = 4
        Me.lblDate.Text = "lblDate"
        '
        'lblClock
        '
        Me.lblClock.AutoSize = True
        Me.lblClock.BackColor = System.Drawing.Color.Transparent
        Me.lblClock.Location = New System.Drawing.Point(30, 78)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.RightAlignment = False
        Me.lblClock.Size = New System.Drawing.Size(56, 16)
        Me.lblClock.TabIndex = 3
        Me.lblClock.Text = "lblClock"
        '
        'lblFixedText1
        '
        Me.lblFixedText1.BackColor = System.Drawing.Color.Transparent
        Me.lblFixedText1.Location = New System.Drawing.Point(15, 30)
        Me.lblFixedText1.Name = "lblFixedText1"
        Me.lblFixedText1.RightAlignment = False
        Me.lblFixedText1.Size = New System.Drawing.Size(91, 16)
        Me.lblFixedText1.TabIndex = 2
        Me.lblFixedText1.Text = "lblFixedText1"
        '
        'btnConfigure
        '
        Me.btnConfigure.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesignOutput.SetFlowBreak(Me.btnConfigure, True)
        Me.btnConfigure.ForeColor = System.Drawing.Color.Black
        Me.btnConfigure.Location = New System.Drawing.Point(3, 169)
        Me.btnConfigure.Name = "btnConfigure"
        Me.btnConfigure.Size = New System.Drawing.Size(128, 25)
        Me.btnConfigure.TabIndex = 58
        Me.btnConfigure.Text = "Configure device"
        Me.btnConfigure.UseVisualStyleBackColor = False
        '
        'btnWriteCodes
        '
        Me.btnWriteCodes.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesignOutput.SetFlowBreak(Me.btnWriteCodes, True)
        Me.btnWriteCodes.ForeColor = System.Drawing.Color.Black
        Me.btnWriteCodes.Location = New System.Drawing.Point(3, 200)
        Me.btnWriteCodes.Name = "btnWriteCodes"
        Me.btnWriteCodes.Size = New System.Drawing.Size(128, 25)
        Me.btnWriteCodes.TabIndex = 61
        Me.btnWriteCodes.Text = "Write T&A codes"
        Me.btnWriteCodes.UseVisualStyleBackColor = False
        '
        'btnSetTime
        '
        Me.btnSetTime.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesignOutput.SetFlowBreak(Me.btnSetTime, True)
        Me.btnSetTime.ForeColor = System.Drawing.Color.Black
        Me.btnSetTime.Location = New System.Drawing.Point(3, 231)
        Me.btnSetTime.Name = "btnSetTime"
        Me.btnSetTime.Size = New System.Drawing.Size(128, 25)
        Me.btnSetTime.TabIndex = 3
        Me.btnSetTime.Text = "Set Time"
        Me.btnSetTime.UseVisualStyleBackColor = False
        '
        'btnSendImage
        '
        Me.btnSendImage.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesignOutput.SetFlowBreak(Me.btnSendImage, True)
        Me.btnSendImage.ForeColor = System.Drawing.Color.Black
        Me.btnSendImage.Location = New System.Drawing.Point(3, 262)
        Me.btnSendImage.Name = "btnSendImage"
        Me.btnSendImage.Size = New System.Drawing.Size(128, 25)
        Me.btnSendImage.TabIndex = 59
        Me.btnSendImage.Text = "Send image"
        Me.btnSendImage.UseVisualStyleBackColor = False
        '
        'btnSendFixedTexts
        '
        Me.btnSendFixedTexts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesignOutput.SetFlowBreak(Me.btnSendFixedTexts, True)
        Me.btnSendFixedTexts.ForeColor = System.Drawing.Color.Black
        Me.btnSendFixedTexts.Location = New System.Drawing.Point(3, 293)
        Me.btnSendFixedTexts.Name = "btnSendFixedTexts"
        Me.btnSendFixedTexts.Size = New System.Drawing.Size(128, 25)
        Me.btnSendFixedTexts.TabIndex = 63
        Me.btnSendFixedTexts.Text = "Send fixed texts"
        Me.btnSendFixedTexts.UseVisualStyleBackColor = False
        '
        'progressTACodes
        '
        Me.progressTACodes.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.progressTACodes.Location = New System.Drawing.Point(3, 324)
        Me.progressTACodes.Name = "progressTACodes"
        Me.progressTACodes.Size = New System.Drawing.Size(128, 25)
        Me.progressTACodes.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progressTACodes.TabIndex = 62
        Me.progressTACodes.Value = 50
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabDesign)
        Me.TabControl1.Controls.Add(Me.tabMessages)
        Me.TabControl1.Controls.Add(Me.tabFirmwareUpdate)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 38)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(802, 353)
        Me.TabControl1.TabIndex = 5
        '
        'tabDesign
        '
        Me.tabDesign.Controls.Add(Me.flpDesign)
        Me.tabDesign.Location = New System.Drawing.Point(4, 25)
        Me.tabDesign.Margin = New System.Windows.Forms.Padding(0)
        Me.tabDesign.Name = "tabDesign"
        Me.tabDesign.Size = New System.Drawing.Size(794, 324)
        Me.tabDesign.TabIndex = 0
        Me.tabDesign.Text = "Design"
        Me.tabDesign.UseVisualStyleBackColor = True
        '
        'flpDesign
        '
        Me.flpDesign.AutoScroll = True
        Me.flpDesign.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesign.Controls.Add(Me.Label32)
        Me.flpDesign.Controls.Add(Me.chkBuzzer)
        Me.flpDesign.Controls.Add(Me.Label7)
        Me.flpDesign.Controls.Add(Me.btnLoadImage)
        Me.flpDesign.Controls.Add(Me.Label21)
        Me.flpDesign.Controls.Add(Me.btnFixedTextBackcolor1)
        Me.flpDesign.Controls.Add(Me.checkFixedTextTransparent1)
        Me.flpDesign.Controls.Add(Me.btnFixedTextColor1)
        Me.flpDesign.Controls.Add(Me.Label6)
        Me.flpDesign.Controls.Add(Me.comboFixedTextSize1)
        Me.flpDesign.Controls.Add(Me.Label8)
        Me.flpDesign.Controls.Add(Me.comboFixedTextY1)
        Me.flpDesign.Controls.Add(Me.txtFixedText1)
        Me.flpDesign.Controls.Add(Me.btnTestFixText1)
        Me.flpDesign.Controls.Add(Me.Label24)
        Me.flpDesign.Controls.Add(Me.btnFixedTextBackcolor2)
        Me.flpDesign.Controls.Add(Me.checkFixedTextTransparent2)
        Me.flpDesign.Controls.Add(Me.btnFixedTextColor2)
        Me.flpDesign.Controls.Add(Me.Label25)
        Me.flpDesign.Controls.Add(Me.comboFixedTextSize2)
        Me.flpDesign.Controls.Add(Me.Label27)
        Me.flpDesign.Controls.Add(Me.comboFixedTextY2)
        Me.flpDesign.Controls.Add(Me.txtFixedText2)
        Me.flpDesign.Controls.Add(Me.btnTestFixText2)
        Me.flpDesign.Controls.Add(Me.Label28)
        Me.flpDesign.Controls.Add(Me.btnFixedTextBackcolor3)
        Me.flpDesign.Controls.Add(Me.checkFixedTextTransparent3)
        Me.flpDesign.Controls.Add(Me.btnFixedTextColor3)
        Me.flpDesign.Controls.Add(Me.Label29)
        Me.flpDesign.Controls.Add(Me.comboFixedTextSize3)
        Me.flpDesign.Controls.Add(Me.Label31)
        Me.flpDesign.Controls.Add(Me.comboFixedTextY3)
        Me.flpDesign.Controls.Add(Me.txtFixedText3)
        Me.flpDesign.Controls.Add(Me.btnTestFixText3)
        Me.flpDesign.Controls.Add(Me.Label10)
        Me.flpDesign.Controls.Add(Me.btnClockBackColor)
        Me.flpDesign.Controls.Add(Me.checkClockTransparent)
        Me.flpDesign.Controls.Add(Me.btnClockForeColor)
        Me.flpDesign.Controls.Add(Me.Label11)
        Me.flpDesign.Controls.Add(Me.comboClockFontSize)
        Me.flpDesign.Controls.Add(Me.Label9)
        Me.flpDesign.Controls.Add(Me.comboClockY)
        Me.flpDesign.Controls.Add(Me.Label12)
        Me.flpDesign.Controls.Add(Me.btnDateBackcolor)
        Me.flpDesign.Controls.Add(Me.checkDateTransparent)
        Me.flpDesign.Controls.Add(Me.btnDateForecolor)
        Me.flpDesign.Controls.Add(Me.Label13)
        Me.flpDesign.Controls.Add(Me.comboDateFontSize)
        Me.flpDesign.Controls.Add(Me.Label15)
        Me.flpDesign.Controls.Add(Me.comboDateY)
        Me.flpDesign.Controls.Add(Me.Label16)
        Me.flpDesign.Controls.Add(Me.btnMessageBackColor1)
        Me.flpDesign.Controls.Add(Me.checkMessagesTransparent1)
        Me.flpDesign.Controls.Add(Me.btnMessageForeColor1)
        Me.flpDesign.Controls.Add(Me.Label17)
        Me.flpDesign.Controls.Add(Me.comboMessageTextSize1)
        Me.flpDesign.Controls.Add(Me.Label20)
        Me.flpDesign.Controls.Add(Me.comboMessageTextPositionY1)
        Me.flpDesign.Controls.Add(Me.Label35)
        Me.flpDesign.Controls.Add(Me.btnMessageBackColor2)
        Me.flpDesign.Controls.Add(Me.checkMessagesTransparent2)
        Me.flpDesign.Controls.Add(Me.btnMessageForeColor2)
        Me.flpDesign.Controls.Add(Me.Label36)
        Me.flpDesign.Controls.Add(Me.comboMessageTextSize2)
        Me.flpDesign.Controls.Add(Me.Label38)
        Me.flpDesign.Controls.Add(Me.comboMessageTextPositionY2)
        Me.flpDesign.Controls.Add(Me.Label39)
        Me.flpDesign.Controls.Add(Me.btnMessageBackColor3)
        Me.flpDesign.Controls.Add(Me.checkMessagesTransparent3)
        Me.flpDesign.Controls.Add(Me.btnMessageForeColor3)
        Me.flpDesign.Controls.Add(Me.Label40)
        Me.flpDesign.Controls.Add(Me.comboMessageTextSize3)
        Me.flpDesign.Controls.Add(Me.Label42)
        Me.flpDesign.Controls.Add(Me.comboMessageTextPositionY3)
        Me.flpDesign.Controls.Add(Me.txtCardID)
        Me.flpDesign.Controls.Add(Me.btnDisplayID)
        Me.flpDesign.Controls.Add(Me.Label4)
        Me.flpDesign.Controls.Add(Me.txtCounterIn)
        Me.flpDesign.Controls.Add(Me.Label5)
        Me.flpDesign.Controls.Add(Me.txtCounterAvailable)
        Me.flpDesign.Controls.Add(Me.btnCounter)
        Me.flpDesign.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDesign.Location = New System.Drawing.Point(0, 0)
        Me.flpDesign.Margin = New System.Windows.Forms.Padding(0)
        Me.flpDesign.Name = "flpDesign"
        Me.flpDesign.Size = New System.Drawing.Size(794, 324)
        Me.flpDesign.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label32.BackColor = System.Drawing.Color.Teal
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(0, 1)
        Me.Label32.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(82, 18)
        Me.Label32.TabIndex = 140
        Me.Label32.Text = "Device"
        '
        'chkBuzzer
        '
        Me.chkBuzzer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkBuzzer.AutoSize = True
        Me.flpDesign.SetFlowBreak(Me.chkBuzzer, True)
        Me.chkBuzzer.Location = New System.Drawing.Point(84, 0)
        Me.chkBuzzer.Margin = New System.Windows.Forms.Padding(0)
        Me.chkBuzzer.Name = "chkBuzzer"
        Me.chkBuzzer.Size = New System.Drawing.Size(112, 20)
        Me.chkBuzzer.TabIndex = 141
        Me.chkBuzzer.Text = "Enable buzzer"
        Me.chkBuzzer.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.BackColor = System.Drawing.Color.Teal
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(0, 24)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 18)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Image"
        '
        'btnLoadImage
        '
        Me.btnLoadImage.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnLoadImage.AutoSize = True
        Me.btnLoadImage.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesign.SetFlowBreak(Me.btnLoadImage, True)
        Me.btnLoadImage.Location = New System.Drawing.Point(84, 20)
        Me.btnLoadImage.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLoadImage.Name = "btnLoadImage"
        Me.btnLoadImage.Size = New System.Drawing.Size(49, 26)
        Me.btnLoadImage.TabIndex = 85
        Me.btnLoadImage.Tag = "Nothing"
        Me.btnLoadImage.Text = "Load"
        Me.btnLoadImage.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label21.BackColor = System.Drawing.Color.Teal
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(0, 50)
        Me.Label21.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 18)
        Me.Label21.TabIndex = 83
        Me.Label21.Text = "Fixed text 1"
        '
        'btnFixedTextBackcolor1
        '
        Me.btnFixedTextBackcolor1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFixedTextBackcolor1.AutoSize = True
        Me.btnFixedTextBackcolor1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFixedTextBackcolor1.BackColor = System.Drawing.Color.Chartreuse
        Me.btnFixedTextBackcolor1.ForeColor = System.Drawing.Color.Red
        Me.btnFixedTextBackcolor1.Location = New System.Drawing.Point(84, 46)
        Me.btnFixedTextBackcolor1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFixedTextBackcolor1.Name = "btnFixedTextBackcolor1"
        Me.btnFixedTextBackcolor1.Size = New System.Drawing.Size(91, 26)
        Me.btnFixedTextBackcolor1.TabIndex = 84
        Me.btnFixedTextBackcolor1.Tag = "Background"
        Me.btnFixedTextBackcolor1.Text = "Background" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnFixedTextBackcolor1.UseVisualStyleBackColor = False
        '
        'checkFixedTextTransparent1
        '
        Me.checkFixedTextTransparent1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.checkFixedTextTransparent1.AutoSize = True
        Me.checkFixedTextTransparent1.Checked = True
        Me.checkFixedTextTransparent1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkFixedTextTransparent1.Location = New System.Drawing.Point(175, 49)
        Me.checkFixedTextTransparent1.Margin = New System.Windows.Forms.Padding(0)
        Me.checkFixedTextTransparent1.Name = "checkFixedTextTransparent1"
        Me.checkFixedTextTransparent1.Size = New System.Drawing.Size(100, 20)
        Me.checkFixedTextTransparent1.TabIndex = 108
        Me.checkFixedTextTransparent1.Text = "Transparent"
        Me.checkFixedTextTransparent1.UseVisualStyleBackColor = True
        '
        'btnFixedTextColor1
        '
        Me.btnFixedTextColor1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFixedTextColor1.AutoSize = True
        Me.btnFixedTextColor1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFixedTextColor1.BackColor = System.Drawing.Color.Chartreuse
        Me.btnFixedTextColor1.ForeColor = System.Drawing.Color.Red
        Me.btnFixedTextColor1.Location = New System.Drawing.Point(275, 46)
        Me.btnFixedTextColor1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFixedTextColor1.Name = "btnFixedTextColor1"
        Me.btnFixedTextColor1.Size = New System.Drawing.Size(77, 26)
        Me.btnFixedTextColor1.TabIndex = 23
        Me.btnFixedTextColor1.Tag = "Foreground"
        Me.btnFixedTextColor1.Text = "Text color"
        Me.btnFixedTextColor1.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(352, 51)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 16)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Font"
        '
        'comboFixedTextSize1
        '
        Me.comboFixedTextSize1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboFixedTextSize1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFixedTextSize1.FormattingEnabled = True
        Me.comboFixedTextSize1.Items.AddRange(New Object() {"16", "24", "32"})
        Me.comboFixedTextSize1.Location = New System.Drawing.Point(386, 48)
        Me.comboFixedTextSize1.Margin = New System.Windows.Forms.Padding(0)
        Me.comboFixedTextSize1.Name = "comboFixedTextSize1"
        Me.comboFixedTextSize1.Size = New System.Drawing.Size(45, 24)
        Me.comboFixedTextSize1.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(431, 51)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 16)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Y:"
        '
        'comboFixedTextY1
        '
        Me.comboFixedTextY1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboFixedTextY1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFixedTextY1.FormattingEnabled = True
        Me.comboFixedTextY1.Location = New System.Drawing.Point(451, 48)
        Me.comboFixedTextY1.Margin = New System.Windows.Forms.Padding(0)
        Me.comboFixedTextY1.Name = "comboFixedTextY1"
        Me.comboFixedTextY1.Size = New System.Drawing.Size(58, 24)
        Me.comboFixedTextY1.TabIndex = 27
        '
        'txtFixedText1
        '
        Me.txtFixedText1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtFixedText1.Location = New System.Drawing.Point(509, 48)
        Me.txtFixedText1.Margin = New System.Windows.Forms.Padding(0)
        Me.txtFixedText1.MaxLength = 16
        Me.txtFixedText1.Name = "txtFixedText1"
        Me.txtFixedText1.Size = New System.Drawing.Size(220, 22)
        Me.txtFixedText1.TabIndex = 65
        Me.txtFixedText1.Text = "Fixed Text 1"
        '
        'btnTestFixText1
        '
        Me.btnTestFixText1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnTestFixText1.AutoSize = True
        Me.btnTestFixText1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesign.SetFlowBreak(Me.btnTestFixText1, True)
        Me.btnTestFixText1.Location = New System.Drawing.Point(729, 46)
        Me.btnTestFixText1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTestFixText1.Name = "btnTestFixText1"
        Me.btnTestFixText1.Size = New System.Drawing.Size(45, 26)
        Me.btnTestFixText1.TabIndex = 143
        Me.btnTestFixText1.Tag = "1"
        Me.btnTestFixText1.Text = "Test"
        Me.btnTestFixText1.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.BackColor = System.Drawing.Color.Teal
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(0, 76)
        Me.Label24.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 18)
        Me.Label24.TabIndex = 95
        Me.Label24.Text = "Fixed text 2"
        '
        'btnFixedTextBackcolor2
        '
        Me.btnFixedTextBackcolor2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFixedTextBackcolor2.AutoSize = True
        Me.btnFixedTextBackcolor2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFixedTextBackcolor2.BackColor = System.Drawing.Color.Chartreuse
        Me.btnFixedTextBackcolor2.ForeColor = System.Drawing.Color.Red
        Me.btnFixedTextBackcolor2.Location = New System.Drawing.Point(84, 72)
        Me.btnFixedTextBackcolor2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFixedTextBackcolor2.Name = "btnFixedTextBackcolor2"
        Me.btnFixedTextBackcolor2.Size = New System.Drawing.Size(91, 26)
        Me.btnFixedTextBackcolor2.TabIndex = 96
        Me.btnFixedTextBackcolor2.Tag = "Background"
        Me.btnFixedTextBackcolor2.Text = "Background" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnFixedTextBackcolor2.UseVisualStyleBackColor = False
        '
        'checkFixedTextTransparent2
        '
        Me.checkFixedTextTransparent2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.checkFixedTextTransparent2.AutoSize = True
        Me.checkFixedTextTransparent2.Checked = True
        Me.checkFixedTextTransparent2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkFixedTextTransparent2.Location = New System.Drawing.Point(175, 75)
        Me.checkFixedTextTransparent2.Margin = New System.Windows.Forms.Padding(0)
        Me.checkFixedTextTransparent2.Name = "checkFixedTextTransparent2"
        Me.checkFixedTextTransparent2.Size = New System.Drawing.Size(100, 20)
        Me.checkFixedTextTransparent2.TabIndex = 109
        Me.checkFixedTextTransparent2.Text = "Transparent"
        Me.checkFixedTextTransparent2.UseVisualStyleBackColor = True
        '
        'btnFixedTextColor2
        '
        Me.btnFixedTextColor2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFixedTextColor2.AutoSize = True
        Me.btnFixedTextColor2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFixedTextColor2.BackColor = System.Drawing.Color.Chartreuse
        Me.btnFixedTextColor2.ForeColor = System.Drawing.Color.Red
        Me.btnFixedTextColor2.Location = New System.Drawing.Point(275, 72)
        Me.btnFixedTextColor2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFixedTextColor2.Name = "btnFixedTextColor2"
        Me.btnFixedTextColor2.Size = New System.Drawing.Size(77, 26)
        Me.btnFixedTextColor2.TabIndex = 88
        Me.btnFixedTextColor2.Tag = "Foreground"
        Me.btnFixedTextColor2.Text = "Text color"
        Me.btnFixedTextColor2.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(352, 77)
        Me.Label25.Margin = New System.Windows.Forms.Padding(0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(34, 16)
        Me.Label25.TabIndex = 86
        Me.Label25.Text = "Font"
        '
        'comboFixedTextSize2
        '
        Me.comboFixedTextSize2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboFixedTextSize2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFixedTextSize2.FormattingEnabled = True
        Me.comboFixedTextSize2.Items.AddRange(New Object() {"16", "24", "32"})
        Me.comboFixedTextSize2.Location = New System.Drawing.Point(386, 74)
        Me.comboFixedTextSize2.Margin = New System.Windows.Forms.Padding(0)
        Me.comboFixedTextSize2.Name = "comboFixedTextSize2"
        Me.comboFixedTextSize2.Size = New System.Drawing.Size(45, 24)
        Me.comboFixedTextSize2.TabIndex = 87
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(431, 77)
        Me.Label27.Margin = New System.Windows.Forms.Padding(0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(20, 16)
        Me.Label27.TabIndex = 91
        Me.Label27.Text = "Y:"
        '
        'comboFixedTextY2
        '
        Me.comboFixedTextY2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboFixedTextY2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFixedTextY2.FormattingEnabled = True
        Me.comboFixedTextY2.Location = New System.Drawing.Point(451, 74)
        Me.comboFixedTextY2.Margin = New System.Windows.Forms.Padding(0)
        Me.comboFixedTextY2.Name = "comboFixedTextY2"
        Me.comboFixedTextY2.Size = New System.Drawing.Size(58, 24)
        Me.comboFixedTextY2.TabIndex = 92
        '
        'txtFixedText2
        '
        Me.txtFixedText2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtFixedText2.Location = New System.Drawing.Point(509, 74)
        Me.txtFixedText2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtFixedText2.MaxLength = 16
        Me.txtFixedText2.Name = "txtFixedText2"
        Me.txtFixedText2.Size = New System.Drawing.Size(220, 22)
        Me.txtFixedText2.TabIndex = 94
        Me.txtFixedText2.Text = "Fixed Text 2"
        '
        'btnTestFixText2
        '
        Me.btnTestFixText2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnTestFixText2.AutoSize = True
        Me.btnTestFixText2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesign.SetFlowBreak(Me.btnTestFixText2, True)
        Me.btnTestFixText2.Location = New System.Drawing.Point(729, 72)
        Me.btnTestFixText2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTestFixText2.Name = "btnTestFixText2"
        Me.btnTestFixText2.Size = New System.Drawing.Size(45, 26)
        Me.btnTestFixText2.TabIndex = 144
        Me.btnTestFixText2.Tag = "2"
        Me.btnTestFixText2.Text = "Test"
        Me.btnTestFixText2.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label28.BackColor = System.Drawing.Color.Teal
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(0, 102)
        Me.Label28.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(82, 18)
        Me.Label28.TabIndex = 106
        Me.Label28.Text = "Fixed text 3"
        '
        'btnFixedTextBackcolor3
        '
        Me.btnFixedTextBackcolor3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFixedTextBackcolor3.AutoSize = True
        Me.btnFixedTextBackcolor3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFixedTextBackcolor3.BackColor = System.Drawing.Color.Chartreuse
        Me.btnFixedTextBackcolor3.ForeColor = System.Drawing.Color.Red
        Me.btnFixedTextBackcolor3.Location = New System.Drawing.Point(84, 98)
        Me.btnFixedTextBackcolor3.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFixedTextBackcolor3.Name = "btnFixedTextBackcolor3"
        Me.btnFixedTextBackcolor3.Size = New System.Drawing.Size(91, 26)
        Me.btnFixedTextBackcolor3.TabIndex = 107
        Me.btnFixedTextBackcolor3.Tag = "Background"
        Me.btnFixedTextBackcolor3.Text = "Background" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnFixedTextBackcolor3.UseVisualStyleBackColor = False
        '
        'checkFixedTextTransparent3
        '
        Me.checkFixedTextTransparent3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.checkFixedTextTransparent3.AutoSize = True
        Me.checkFixedTextTransparent3.Checked = True
        Me.checkFixedTextTransparent3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkFixedTextTransparent3.Location = New System.Drawing.Point(175, 101)
        Me.checkFixedTextTransparent3.Margin = New System.Windows.Forms.Padding(0)
        Me.checkFixedTextTransparent3.Name = "checkFixedTextTransparent3"
        Me.checkFixedTextTransparent3.Size = New System.Drawing.Size(100, 20)
        Me.checkFixedTextTransparent3.TabIndex = 110
        Me.checkFixedTextTransparent3.Text = "Transparent"
        Me.checkFixedTextTransparent3.UseVisualStyleBackColor = True
        '
        'btnFixedTextColor3
        '
        Me.btnFixedTextColor3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFixedTextColor3.AutoSize = True
        Me.btnFixedTextColor3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFixedTextColor3.BackColor = System.Drawing.Color.Chartreuse
        Me.btnFixedTextColor3.ForeColor = System.Drawing.Color.Red
        Me.btnFixedTextColor3.Location = New System.Drawing.Point(275, 98)
        Me.btnFixedTextColor3.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFixedTextColor3.Name = "btnFixedTextColor3"
        Me.btnFixedTextColor3.Size = New System.Drawing.Size(77, 26)
        Me.btnFixedTextColor3.TabIndex = 99
        Me.btnFixedTextColor3.Tag = "Foreground"
        Me.btnFixedTextColor3.Text = "Text color"
        Me.btnFixedTextColor3.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(352, 103)
        Me.Label29.Margin = New System.Windows.Forms.Padding(0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 16)
        Me.Label29.TabIndex = 97
        Me.Label29.Text = "Font"
        '
        'comboFixedTextSize3
        '
        Me.comboFixedTextSize3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboFixedTextSize3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFixedTextSize3.FormattingEnabled = True
        Me.comboFixedTextSize3.Items.AddRange(New Object() {"16", "24", "32"})
        Me.comboFixedTextSize3.Location = New System.Drawing.Point(386, 100)
        Me.comboFixedTextSize3.Margin = New System.Windows.Forms.Padding(0)
        Me.comboFixedTextSize3.Name = "comboFixedTextSize3"
        Me.comboFixedTextSize3.Size = New System.Drawing.Size(45, 24)
        Me.comboFixedTextSize3.TabIndex = 98
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(431, 103)
        Me.Label31.Margin = New System.Windows.Forms.Padding(0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(20, 16)
        Me.Label31.TabIndex = 102
        Me.Label31.Text = "Y:"
        '
        'comboFixedTextY3
        '
        Me.comboFixedTextY3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboFixedTextY3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFixedTextY3.FormattingEnabled = True
        Me.comboFixedTextY3.Location = New System.Drawing.Point(451, 100)
        Me.comboFixedTextY3.Margin = New System.Windows.Forms.Padding(0)
        Me.comboFixedTextY3.Name = "comboFixedTextY3"
        Me.comboFixedTextY3.Size = New System.Drawing.Size(58, 24)
        Me.comboFixedTextY3.TabIndex = 103
        '
        'txtFixedText3
        '
        Me.txtFixedText3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtFixedText3.Location = New System.Drawing.Point(509, 100)
        Me.txtFixedText3.Margin = New System.Windows.Forms.Padding(0)
        Me.txtFixedText3.MaxLength = 16
        Me.txtFixedText3.Name = "txtFixedText3"
        Me.txtFixedText3.Size = New System.Drawing.Size(220, 22)
        Me.txtFixedText3.TabIndex = 142
        Me.txtFixedText3.Text = "Fixed Text 3"
        '
        'btnTestFixText3
        '
        Me.btnTestFixText3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnTestFixText3.AutoSize = True
        Me.btnTestFixText3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesign.SetFlowBreak(Me.btnTestFixText3, True)
        Me.btnTestFixText3.Location = New System.Drawing.Point(729, 98)
        Me.btnTestFixText3.Margin = New System.Windows.Forms.Padding(0)
        Me.btnTestFixText3.Name = "btnTestFixText3"
        Me.btnTestFixText3.Size = New System.Drawing.Size(45, 26)
        Me.btnTestFixText3.TabIndex = 145
        Me.btnTestFixText3.Tag = "3"
        Me.btnTestFixText3.Text = "Test"
        Me.btnTestFixText3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.BackColor = System.Drawing.Color.Teal
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(0, 128)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 18)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Clock"
        '
        'btnClockBackColor
        '
        Me.btnClockBackColor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnClockBackColor.AutoSize = True
        Me.btnClockBackColor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClockBackColor.BackColor = System.Drawing.Color.Chartreuse
        Me.btnClockBackColor.ForeColor = System.Drawing.Color.Red
        Me.btnClockBackColor.Location = New System.Drawing.Point(84, 124)
        Me.btnClockBackColor.Margin = New System.Windows.Forms.Padding(0)
        Me.btnClockBackColor.Name = "btnClockBackColor"
        Me.btnClockBackColor.Size = New System.Drawing.Size(91, 26)
        Me.btnClockBackColor.TabIndex = 32
        Me.btnClockBackColor.Tag = "Background"
        Me.btnClockBackColor.Text = "Background" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClockBackColor.UseVisualStyleBackColor = False
        '
        'checkClockTransparent
        '
        Me.checkClockTransparent.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.checkClockTransparent.AutoSize = True
        Me.checkClockTransparent.Checked = True
        Me.checkClockTransparent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkClockTransparent.Location = New System.Drawing.Point(175, 127)
        Me.checkClockTransparent.Margin = New System.Windows.Forms.Padding(0)
        Me.checkClockTransparent.Name = "checkClockTransparent"
        Me.checkClockTransparent.Size = New System.Drawing.Size(100, 20)
        Me.checkClockTransparent.TabIndex = 111
        Me.checkClockTransparent.Text = "Transparent"
        Me.checkClockTransparent.UseVisualStyleBackColor = True
        '
        'btnClockForeColor
        '
        Me.btnClockForeColor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnClockForeColor.AutoSize = True
        Me.btnClockForeColor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClockForeColor.BackColor = System.Drawing.Color.Chartreuse
        Me.btnClockForeColor.ForeColor = System.Drawing.Color.Red
        Me.btnClockForeColor.Location = New System.Drawing.Point(275, 124)
        Me.btnClockForeColor.Margin = New System.Windows.Forms.Padding(0)
        Me.btnClockForeColor.Name = "btnClockForeColor"
        Me.btnClockForeColor.Size = New System.Drawing.Size(77, 26)
        Me.btnClockForeColor.TabIndex = 37
        Me.btnClockForeColor.Tag = "Foreground"
        Me.btnClockForeColor.Text = "Text color"
        Me.btnClockForeColor.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(352, 129)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 16)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "Font"
        '
        'comboClockFontSize
        '
        Me.comboClockFontSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboClockFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboClockFontSize.FormattingEnabled = True
        Me.comboClockFontSize.Items.AddRange(New Object() {"16", "24", "32"})
        Me.comboClockFontSize.Location = New System.Drawing.Point(386, 126)
        Me.comboClockFontSize.Margin = New System.Windows.Forms.Padding(0)
        Me.comboClockFontSize.Name = "comboClockFontSize"
        Me.comboClockFontSize.Size = New System.Drawing.Size(45, 24)
        Me.comboClockFontSize.TabIndex = 71
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(431, 129)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 16)
        Me.Label9.TabIndex = 68
        Me.Label9.Text = "Y:"
        '
        'comboClockY
        '
        Me.comboClockY.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboClockY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flpDesign.SetFlowBreak(Me.comboClockY, True)
        Me.comboClockY.FormattingEnabled = True
        Me.comboClockY.Location = New System.Drawing.Point(451, 126)
        Me.comboClockY.Margin = New System.Windows.Forms.Padding(0)
        Me.comboClockY.Name = "comboClockY"
        Me.comboClockY.Size = New System.Drawing.Size(58, 24)
        Me.comboClockY.TabIndex = 69
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.BackColor = System.Drawing.Color.Teal
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(0, 154)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 18)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "Date"
        '
        'btnDateBackcolor
        '
        Me.btnDateBackcolor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnDateBackcolor.AutoSize = True
        Me.btnDateBackcolor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDateBackcolor.BackColor = System.Drawing.Color.Chartreuse
        Me.btnDateBackcolor.ForeColor = System.Drawing.Color.Red
        Me.btnDateBackcolor.Location = New System.Drawing.Point(84, 150)
        Me.btnDateBackcolor.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDateBackcolor.Name = "btnDateBackcolor"
        Me.btnDateBackcolor.Size = New System.Drawing.Size(91, 26)
        Me.btnDateBackcolor.TabIndex = 74
        Me.btnDateBackcolor.Tag = "Background"
        Me.btnDateBackcolor.Text = "Background"
        Me.btnDateBackcolor.UseVisualStyleBackColor = False
        '
        'checkDateTransparent
        '
        Me.checkDateTransparent.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.checkDateTransparent.AutoSize = True
        Me.checkDateTransparent.Checked = True
        Me.checkDateTransparent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkDateTransparent.Location = New System.Drawing.Point(175, 153)
        Me.checkDateTransparent.Margin = New System.Windows.Forms.Padding(0)
        Me.checkDateTransparent.Name = "checkDateTransparent"
        Me.checkDateTransparent.Size = New System.Drawing.Size(100, 20)
        Me.checkDateTransparent.TabIndex = 113
        Me.checkDateTransparent.Text = "Transparent"
        Me.checkDateTransparent.UseVisualStyleBackColor = True
        '
        'btnDateForecolor
        '
        Me.btnDateForecolor.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnDateForecolor.AutoSize = True
        Me.btnDateForecolor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDateForecolor.BackColor = System.Drawing.Color.Chartreuse
        Me.btnDateForecolor.ForeColor = System.Drawing.Color.Red
        Me.btnDateForecolor.Location = New System.Drawing.Point(275, 150)
        Me.btnDateForecolor.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDateForecolor.Name = "btnDateForecolor"
        Me.btnDateForecolor.Size = New System.Drawing.Size(77, 26)
        Me.btnDateForecolor.TabIndex = 75
        Me.btnDateForecolor.Tag = "Foreground"
        Me.btnDateForecolor.Text = "Text color"
        Me.btnDateForecolor.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(352, 155)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 16)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Font"
        '
        'comboDateFontSize
        '
        Me.comboDateFontSize.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboDateFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDateFontSize.FormattingEnabled = True
        Me.comboDateFontSize.Items.AddRange(New Object() {"16", "24"})
        Me.comboDateFontSize.Location = New System.Drawing.Point(386, 152)
        Me.comboDateFontSize.Margin = New System.Windows.Forms.Padding(0)
        Me.comboDateFontSize.Name = "comboDateFontSize"
        Me.comboDateFontSize.Size = New System.Drawing.Size(45, 24)
        Me.comboDateFontSize.TabIndex = 81
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(431, 155)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 16)
        Me.Label15.TabIndex = 78
        Me.Label15.Text = "Y:"
        '
        'comboDateY
        '
        Me.comboDateY.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboDateY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flpDesign.SetFlowBreak(Me.comboDateY, True)
        Me.comboDateY.FormattingEnabled = True
        Me.comboDateY.Location = New System.Drawing.Point(451, 152)
        Me.comboDateY.Margin = New System.Windows.Forms.Padding(0)
        Me.comboDateY.Name = "comboDateY"
        Me.comboDateY.Size = New System.Drawing.Size(58, 24)
        Me.comboDateY.TabIndex = 79
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.BackColor = System.Drawing.Color.Teal
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(0, 180)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 18)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "Message 1"
        '
        'btnMessageBackColor1
        '
        Me.btnMessageBackColor1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnMessageBackColor1.AutoSize = True
        Me.btnMessageBackColor1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnMessageBackColor1.BackColor = System.Drawing.Color.Chartreuse
        Me.btnMessageBackColor1.ForeColor = System.Drawing.Color.Red
        Me.btnMessageBackColor1.Location = New System.Drawing.Point(84, 176)
        Me.btnMessageBackColor1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMessageBackColor1.Name = "btnMessageBackColor1"
        Me.btnMessageBackColor1.Size = New System.Drawing.Size(91, 26)
        Me.btnMessageBackColor1.TabIndex = 46
        Me.btnMessageBackColor1.Tag = "Background"
        Me.btnMessageBackColor1.Text = "Background"
        Me.btnMessageBackColor1.UseVisualStyleBackColor = False
        '
        'checkMessagesTransparent1
        '
        Me.checkMessagesTransparent1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.checkMessagesTransparent1.AutoSize = True
        Me.checkMessagesTransparent1.Checked = True
        Me.checkMessagesTransparent1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkMessagesTransparent1.Location = New System.Drawing.Point(175, 179)
        Me.checkMessagesTransparent1.Margin = New System.Windows.Forms.Padding(0)
        Me.checkMessagesTransparent1.Name = "checkMessagesTransparent1"
        Me.checkMessagesTransparent1.Size = New System.Drawing.Size(100, 20)
        Me.checkMessagesTransparent1.TabIndex = 112
        Me.checkMessagesTransparent1.Text = "Transparent"
        Me.checkMessagesTransparent1.UseVisualStyleBackColor = True
        '
        'btnMessageForeColor1
        '
        Me.btnMessageForeColor1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnMessageForeColor1.AutoSize = True
        Me.btnMessageForeColor1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnMessageForeColor1.BackColor = System.Drawing.Color.Chartreuse
        Me.btnMessageForeColor1.ForeColor = System.Drawing.Color.Red
        Me.btnMessageForeColor1.Location = New System.Drawing.Point(275, 176)
        Me.btnMessageForeColor1.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMessageForeColor1.Name = "btnMessageForeColor1"
        Me.btnMessageForeColor1.Size = New System.Drawing.Size(77, 26)
        Me.btnMessageForeColor1.TabIndex = 51
        Me.btnMessageForeColor1.Tag = "Foreground"
        Me.btnMessageForeColor1.Text = "Text color"
        Me.btnMessageForeColor1.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(352, 181)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 16)
        Me.Label17.TabIndex = 47
        Me.Label17.Text = "Font"
        '
        'comboMessageTextSize1
        '
        Me.comboMessageTextSize1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboMessageTextSize1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMessageTextSize1.FormattingEnabled = True
        Me.comboMessageTextSize1.Items.AddRange(New Object() {"16", "24"})
        Me.comboMessageTextSize1.Location = New System.Drawing.Point(386, 178)
        Me.comboMessageTextSize1.Margin = New System.Windows.Forms.Padding(0)
        Me.comboMessageTextSize1.Name = "comboMessageTextSize1"
        Me.comboMessageTextSize1.Size = New System.Drawing.Size(45, 24)
        Me.comboMessageTextSize1.TabIndex = 48
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(431, 181)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(20, 16)
        Me.Label20.TabIndex = 54
        Me.Label20.Text = "Y:"
        '
        'comboMessageTextPositionY1
        '
        Me.comboMessageTextPositionY1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboMessageTextPositionY1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flpDesign.SetFlowBreak(Me.comboMessageTextPositionY1, True)
        Me.comboMessageTextPositionY1.FormattingEnabled = True
        Me.comboMessageTextPositionY1.Location = New System.Drawing.Point(451, 178)
        Me.comboMessageTextPositionY1.Margin = New System.Windows.Forms.Padding(0)
        Me.comboMessageTextPositionY1.Name = "comboMessageTextPositionY1"
        Me.comboMessageTextPositionY1.Size = New System.Drawing.Size(58, 24)
        Me.comboMessageTextPositionY1.TabIndex = 55
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label35.BackColor = System.Drawing.Color.Teal
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(0, 206)
        Me.Label35.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(82, 18)
        Me.Label35.TabIndex = 118
        Me.Label35.Text = "Message 2"
        '
        'btnMessageBackColor2
        '
        Me.btnMessageBackColor2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnMessageBackColor2.AutoSize = True
        Me.btnMessageBackColor2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnMessageBackColor2.BackColor = System.Drawing.Color.Chartreuse
        Me.btnMessageBackColor2.ForeColor = System.Drawing.Color.Red
        Me.btnMessageBackColor2.Location = New System.Drawing.Point(84, 202)
        Me.btnMessageBackColor2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMessageBackColor2.Name = "btnMessageBackColor2"
        Me.btnMessageBackColor2.Size = New System.Drawing.Size(91, 26)
        Me.btnMessageBackColor2.TabIndex = 120
        Me.btnMessageBackColor2.Tag = "Background"
        Me.btnMessageBackColor2.Text = "Background"
        Me.btnMessageBackColor2.UseVisualStyleBackColor = False
        '
        'checkMessagesTransparent2
        '
        Me.checkMessagesTransparent2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.checkMessagesTransparent2.AutoSize = True
        Me.checkMessagesTransparent2.Checked = True
        Me.checkMessagesTransparent2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkMessagesTransparent2.Location = New System.Drawing.Point(175, 205)
        Me.checkMessagesTransparent2.Margin = New System.Windows.Forms.Padding(0)
        Me.checkMessagesTransparent2.Name = "checkMessagesTransparent2"
        Me.checkMessagesTransparent2.Size = New System.Drawing.Size(100, 20)
        Me.checkMessagesTransparent2.TabIndex = 128
        Me.checkMessagesTransparent2.Text = "Transparent"
        Me.checkMessagesTransparent2.UseVisualStyleBackColor = True
        '
        'btnMessageForeColor2
        '
        Me.btnMessageForeColor2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnMessageForeColor2.AutoSize = True
        Me.btnMessageForeColor2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnMessageForeColor2.BackColor = System.Drawing.Color.Chartreuse
        Me.btnMessageForeColor2.ForeColor = System.Drawing.Color.Red
        Me.btnMessageForeColor2.Location = New System.Drawing.Point(275, 202)
        Me.btnMessageForeColor2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMessageForeColor2.Name = "btnMessageForeColor2"
        Me.btnMessageForeColor2.Size = New System.Drawing.Size(77, 26)
        Me.btnMessageForeColor2.TabIndex = 123
        Me.btnMessageForeColor2.Tag = "Foreground"
        Me.btnMessageForeColor2.Text = "Text color"
        Me.btnMessageForeColor2.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(352, 207)
        Me.Label36.Margin = New System.Windows.Forms.Padding(0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(34, 16)
        Me.Label36.TabIndex = 121
        Me.Label36.Text = "Font"
        '
        'comboMessageTextSize2
        '
        Me.comboMessageTextSize2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboMessageTextSize2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMessageTextSize2.FormattingEnabled = True
        Me.comboMessageTextSize2.Items.AddRange(New Object() {"16", "24"})
        Me.comboMessageTextSize2.Location = New System.Drawing.Point(386, 204)
        Me.comboMessageTextSize2.Margin = New System.Windows.Forms.Padding(0)
        Me.comboMessageTextSize2.Name = "comboMessageTextSize2"
        Me.comboMessageTextSize2.Size = New System.Drawing.Size(45, 24)
        Me.comboMessageTextSize2.TabIndex = 122
        '
        'Label38
        '
        Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(431, 207)
        Me.Label38.Margin = New System.Windows.Forms.Padding(0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(20, 16)
        Me.Label38.TabIndex = 126
        Me.Label38.Text = "Y:"
        '
        'comboMessageTextPositionY2
        '
        Me.comboMessageTextPositionY2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboMessageTextPositionY2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flpDesign.SetFlowBreak(Me.comboMessageTextPositionY2, True)
        Me.comboMessageTextPositionY2.FormattingEnabled = True
        Me.comboMessageTextPositionY2.Items.AddRange(New Object() {"0", "16", "32", "48", "64", "80", "96", "112", "128", "144"})
        Me.comboMessageTextPositionY2.Location = New System.Drawing.Point(451, 204)
        Me.comboMessageTextPositionY2.Margin = New System.Windows.Forms.Padding(0)
        Me.comboMessageTextPositionY2.Name = "comboMessageTextPositionY2"
        Me.comboMessageTextPositionY2.Size = New System.Drawing.Size(58, 24)
        Me.comboMessageTextPositionY2.TabIndex = 127
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label39.BackColor = System.Drawing.Color.Teal
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(0, 232)
        Me.Label39.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(82, 18)
        Me.Label39.TabIndex = 129
        Me.Label39.Text = "Message 3"
        '
        'btnMessageBackColor3
        '
        Me.btnMessageBackColor3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnMessageBackColor3.AutoSize = True
        Me.btnMessageBackColor3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnMessageBackColor3.BackColor = System.Drawing.Color.Chartreuse
        Me.btnMessageBackColor3.ForeColor = System.Drawing.Color.Red
        Me.btnMessageBackColor3.Location = New System.Drawing.Point(84, 228)
        Me.btnMessageBackColor3.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMessageBackColor3.Name = "btnMessageBackColor3"
        Me.btnMessageBackColor3.Size = New System.Drawing.Size(91, 26)
        Me.btnMessageBackColor3.TabIndex = 131
        Me.btnMessageBackColor3.Tag = "Background"
        Me.btnMessageBackColor3.Text = "Background"
        Me.btnMessageBackColor3.UseVisualStyleBackColor = False
        '
        'checkMessagesTransparent3
        '
        Me.checkMessagesTransparent3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.checkMessagesTransparent3.AutoSize = True
        Me.checkMessagesTransparent3.Checked = True
        Me.checkMessagesTransparent3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkMessagesTransparent3.Location = New System.Drawing.Point(175, 231)
        Me.checkMessagesTransparent3.Margin = New System.Windows.Forms.Padding(0)
        Me.checkMessagesTransparent3.Name = "checkMessagesTransparent3"
        Me.checkMessagesTransparent3.Size = New System.Drawing.Size(100, 20)
        Me.checkMessagesTransparent3.TabIndex = 139
        Me.checkMessagesTransparent3.Text = "Transparent"
        Me.checkMessagesTransparent3.UseVisualStyleBackColor = True
        '
        'btnMessageForeColor3
        '
        Me.btnMessageForeColor3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnMessageForeColor3.AutoSize = True
        Me.btnMessageForeColor3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnMessageForeColor3.BackColor = System.Drawing.Color.Chartreuse
        Me.btnMessageForeColor3.ForeColor = System.Drawing.Color.Red
        Me.btnMessageForeColor3.Location = New System.Drawing.Point(275, 228)
        Me.btnMessageForeColor3.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMessageForeColor3.Name = "btnMessageForeColor3"
        Me.btnMessageForeColor3.Size = New System.Drawing.Size(77, 26)
        Me.btnMessageForeColor3.TabIndex = 134
        Me.btnMessageForeColor3.Tag = "Foreground"
        Me.btnMessageForeColor3.Text = "Text color"
        Me.btnMessageForeColor3.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(352, 233)
        Me.Label40.Margin = New System.Windows.Forms.Padding(0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(34, 16)
        Me.Label40.TabIndex = 132
        Me.Label40.Text = "Font"
        '
        'comboMessageTextSize3
        '
        Me.comboMessageTextSize3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboMessageTextSize3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboMessageTextSize3.FormattingEnabled = True
        Me.comboMessageTextSize3.Items.AddRange(New Object() {"16", "24"})
        Me.comboMessageTextSize3.Location = New System.Drawing.Point(386, 230)
        Me.comboMessageTextSize3.Margin = New System.Windows.Forms.Padding(0)
        Me.comboMessageTextSize3.Name = "comboMessageTextSize3"
        Me.comboMessageTextSize3.Size = New System.Drawing.Size(45, 24)
        Me.comboMessageTextSize3.TabIndex = 133
        '
        'Label42
        '
        Me.Label42.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(431, 233)
        Me.Label42.Margin = New System.Windows.Forms.Padding(0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(20, 16)
        Me.Label42.TabIndex = 137
        Me.Label42.Text = "Y:"
        '
        'comboMessageTextPositionY3
        '
        Me.comboMessageTextPositionY3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboMessageTextPositionY3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.flpDesign.SetFlowBreak(Me.comboMessageTextPositionY3, True)
        Me.comboMessageTextPositionY3.FormattingEnabled = True
        Me.comboMessageTextPositionY3.Items.AddRange(New Object() {"0", "16", "32", "48", "64", "80", "96", "112", "128", "144"})
        Me.comboMessageTextPositionY3.Location = New System.Drawing.Point(451, 230)
        Me.comboMessageTextPositionY3.Margin = New System.Windows.Forms.Padding(0)
        Me.comboMessageTextPositionY3.Name = "comboMessageTextPositionY3"
        Me.comboMessageTextPositionY3.Size = New System.Drawing.Size(58, 24)
        Me.comboMessageTextPositionY3.TabIndex = 138
        '
        'txtCardID
        '
        Me.txtCardID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCardID.Location = New System.Drawing.Point(0, 256)
        Me.txtCardID.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCardID.MaxLength = 10
        Me.txtCardID.Name = "txtCardID"
        Me.txtCardID.Size = New System.Drawing.Size(115, 22)
        Me.txtCardID.TabIndex = 16
        Me.txtCardID.Text = "1234567890"
        '
        'btnDisplayID
        '
        Me.btnDisplayID.AutoSize = True
        Me.btnDisplayID.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesign.SetFlowBreak(Me.btnDisplayID, True)
        Me.btnDisplayID.Location = New System.Drawing.Point(115, 254)
        Me.btnDisplayID.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDisplayID.Name = "btnDisplayID"
        Me.btnDisplayID.Size = New System.Drawing.Size(80, 26)
        Me.btnDisplayID.TabIndex = 17
        Me.btnDisplayID.Tag = "Nothing"
        Me.btnDisplayID.Text = "Display ID"
        Me.btnDisplayID.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(0, 285)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 16)
        Me.Label4.TabIndex = 147
        Me.Label4.Text = "In"
        '
        'txtCounterIn
        '
        Me.txtCounterIn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCounterIn.Location = New System.Drawing.Point(20, 282)
        Me.txtCounterIn.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCounterIn.MaxLength = 5
        Me.txtCounterIn.Name = "txtCounterIn"
        Me.txtCounterIn.Size = New System.Drawing.Size(115, 22)
        Me.txtCounterIn.TabIndex = 146
        Me.txtCounterIn.Text = "123"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(135, 285)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 16)
        Me.Label5.TabIndex = 148
        Me.Label5.Text = "Max"
        '
        'txtCounterAvailable
        '
        Me.txtCounterAvailable.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCounterAvailable.Location = New System.Drawing.Point(170, 282)
        Me.txtCounterAvailable.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCounterAvailable.MaxLength = 5
        Me.txtCounterAvailable.Name = "txtCounterAvailable"
        Me.txtCounterAvailable.Size = New System.Drawing.Size(115, 22)
        Me.txtCounterAvailable.TabIndex = 149
        Me.txtCounterAvailable.Text = "12345"
        '
        'btnCounter
        '
        Me.btnCounter.AutoSize = True
        Me.btnCounter.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpDesign.SetFlowBreak(Me.btnCounter, True)
        Me.btnCounter.Location = New System.Drawing.Point(285, 280)
        Me.btnCounter.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCounter.Name = "btnCounter"
        Me.btnCounter.Size = New System.Drawing.Size(88, 26)
        Me.btnCounter.TabIndex = 150
        Me.btnCounter.Tag = "Nothing"
        Me.btnCounter.Text = "Counter test"
        Me.btnCounter.UseVisualStyleBackColor = True
        '
        'tabMessages
        '
        Me.tabMessages.Controls.Add(Me.TableLayoutPanel3)
        Me.tabMessages.Location = New System.Drawing.Point(4, 25)
        Me.tabMessages.Margin = New System.Windows.Forms.Padding(0)
        Me.tabMessages.Name = "tabMessages"
        Me.tabMessages.Size = New System.Drawing.Size(794, 324)
        Me.tabMessages.TabIndex = 1
        Me.tabMessages.Text = "Messages"
        Me.tabMessages.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.dgvMessages, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(794, 324)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'dgvMessages
        '
        Me.dgvMessages.AllowUserToAddRows = False
        Me.dgvMessages.AllowUserToDeleteRows = False
        Me.dgvMessages.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMessages.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMessages.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLanguage, Me.colEvent, Me.colMessageText1, Me.colMessageText2, Me.colDisplayTACode})
        Me.dgvMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMessages.Location = New System.Drawing.Point(3, 3)
        Me.dgvMessages.Name = "dgvMessages"
        Me.dgvMessages.RowHeadersVisible = False
        Me.dgvMessages.Size = New System.Drawing.Size(788, 280)
        Me.dgvMessages.TabIndex = 0
        '
        'colLanguage
        '
        Me.colLanguage.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colLanguage.HeaderText = "Language"
        Me.colLanguage.Name = "colLanguage"
        Me.colLanguage.ReadOnly = True
        Me.colLanguage.Width = 94
        '
        'colEvent
        '
        Me.colEvent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colEvent.HeaderText = "Event ID"
        Me.colEvent.MaxInputLength = 2
        Me.colEvent.Name = "colEvent"
        Me.colEvent.ReadOnly = True
        Me.colEvent.Width = 60
        '
        'colMessageText1
        '
        Me.colMessageText1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colMessageText1.HeaderText = "Message text 1"
        Me.colMessageText1.MaxInputLength = 16
        Me.colMessageText1.Name = "colMessageText1"
        '
        'colMessageText2
        '
        Me.colMessageText2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colMessageText2.HeaderText = "Message text 2"
        Me.colMessageText2.MaxInputLength = 16
        Me.colMessageText2.Name = "colMessageText2"
        '
        'colDisplayTACode
        '
        Me.colDisplayTACode.HeaderText = ""
        Me.colDisplayTACode.Name = "colDisplayTACode"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.btnLoadDefaultMessages)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.comboDisplayTime)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 289)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(788, 32)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'btnLoadDefaultMessages
        '
        Me.btnLoadDefaultMessages.AutoSize = True
        Me.btnLoadDefaultMessages.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnLoadDefaultMessages.Location = New System.Drawing.Point(3, 3)
        Me.btnLoadDefaultMessages.Name = "btnLoadDefaultMessages"
        Me.btnLoadDefaultMessages.Size = New System.Drawing.Size(159, 26)
        Me.btnLoadDefaultMessages.TabIndex = 1
        Me.btnLoadDefaultMessages.Text = "Load default messages"
        Me.btnLoadDefaultMessages.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(168, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Display time"
        '
        'comboDisplayTime
        '
        Me.comboDisplayTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.comboDisplayTime.FormattingEnabled = True
        Me.comboDisplayTime.Location = New System.Drawing.Point(258, 5)
        Me.comboDisplayTime.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.comboDisplayTime.Name = "comboDisplayTime"
        Me.comboDisplayTime.Size = New System.Drawing.Size(66, 24)
        Me.comboDisplayTime.Sorted = True
        Me.comboDisplayTime.TabIndex = 2
        Me.comboDisplayTime.Text = "0"
        '
        'tabFirmwareUpdate
        '
        Me.tabFirmwareUpdate.Controls.Add(Me.TableLayoutPanel2)
        Me.tabFirmwareUpdate.Location = New System.Drawing.Point(4, 25)
        Me.tabFirmwareUpdate.Name = "tabFirmwareUpdate"
        Me.tabFirmwareUpdate.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFirmwareUpdate.Size = New System.Drawing.Size(794, 324)
        Me.tabFirmwareUpdate.TabIndex = 2
        Me.tabFirmwareUpdate.Text = "Firmware update"
        Me.tabFirmwareUpdate.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtManual, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtHistory, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label18, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel4, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel5, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(788, 318)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'txtManual
        '
        Me.txtManual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtManual.Location = New System.Drawing.Point(397, 67)
        Me.txtManual.Name = "txtManual"
        Me.txtManual.Size = New System.Drawing.Size(388, 210)
        Me.txtManual.TabIndex = 30
        Me.txtManual.Text = ""
        '
        'txtHistory
        '
        Me.txtHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHistory.Location = New System.Drawing.Point(3, 67)
        Me.txtHistory.Name = "txtHistory"
        Me.txtHistory.Size = New System.Drawing.Size(388, 210)
        Me.txtHistory.TabIndex = 29
        Me.txtHistory.Text = ""
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(513, 43)
        Me.Label18.Margin = New System.Windows.Forms.Padding(5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(155, 16)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "Firmware upload manual"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(145, 43)
        Me.Label14.Margin = New System.Windows.Forms.Padding(5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 16)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Revision history"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.Controls.Add(Me.lblX1)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblCurrentFirmware)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnGetFirmware)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(388, 32)
        Me.FlowLayoutPanel3.TabIndex = 24
        '
        'lblX1
        '
        Me.lblX1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblX1.AutoSize = True
        Me.lblX1.Location = New System.Drawing.Point(3, 8)
        Me.lblX1.Margin = New System.Windows.Forms.Padding(3)
        Me.lblX1.Name = "lblX1"
        Me.lblX1.Size = New System.Drawing.Size(108, 16)
        Me.lblX1.TabIndex = 0
        Me.lblX1.Text = "Current Firmware"
        Me.lblX1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrentFirmware
        '
        Me.lblCurrentFirmware.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCurrentFirmware.AutoSize = True
        Me.lblCurrentFirmware.Location = New System.Drawing.Point(117, 8)
        Me.lblCurrentFirmware.Name = "lblCurrentFirmware"
        Me.lblCurrentFirmware.Size = New System.Drawing.Size(25, 16)
        Me.lblCurrentFirmware.TabIndex = 19
        Me.lblCurrentFirmware.Text = "0.0"
        '
        'btnGetFirmware
        '
        Me.btnGetFirmware.AutoSize = True
        Me.btnGetFirmware.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnGetFirmware.BackColor = System.Drawing.Color.White
        Me.btnGetFirmware.ForeColor = System.Drawing.Color.Black
        Me.btnGetFirmware.Location = New System.Drawing.Point(148, 3)
        Me.btnGetFirmware.Margin = New System.Windows.Forms.Padding(3, 3, 30, 3)
        Me.btnGetFirmware.Name = "btnGetFirmware"
        Me.btnGetFirmware.Size = New System.Drawing.Size(139, 26)
        Me.btnGetFirmware.TabIndex = 18
        Me.btnGetFirmware.Text = "Get firmware version"
        Me.btnGetFirmware.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.FlowLayoutPanel4, 2)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnUpgradeFirmware)
        Me.FlowLayoutPanel4.Controls.Add(Me.progressbarFirmware)
        Me.FlowLayoutPanel4.Controls.Add(Me.lblFirmwareMessage)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 283)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(782, 32)
        Me.FlowLayoutPanel4.TabIndex = 25
        '
        'btnUpgradeFirmware
        '
        Me.btnUpgradeFirmware.AutoSize = True
        Me.btnUpgradeFirmware.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUpgradeFirmware.BackColor = System.Drawing.Color.White
        Me.btnUpgradeFirmware.ForeColor = System.Drawing.Color.Black
        Me.btnUpgradeFirmware.Location = New System.Drawing.Point(3, 3)
        Me.btnUpgradeFirmware.Name = "btnUpgradeFirmware"
        Me.btnUpgradeFirmware.Size = New System.Drawing.Size(116, 26)
        Me.btnUpgradeFirmware.TabIndex = 20
        Me.btnUpgradeFirmware.Text = "Update firmware"
        Me.btnUpgradeFirmware.UseVisualStyleBackColor = False
        '
        'progressbarFirmware
        '
        Me.progressbarFirmware.Location = New System.Drawing.Point(125, 3)
        Me.progressbarFirmware.Name = "progressbarFirmware"
        Me.progressbarFirmware.Size = New System.Drawing.Size(307, 25)
        Me.progressbarFirmware.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.progressbarFirmware.TabIndex = 22
        Me.progressbarFirmware.Value = 50
        '
        'lblFirmwareMessage
        '
        Me.lblFirmwareMessage.Location = New System.Drawing.Point(438, 3)
        Me.lblFirmwareMessage.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFirmwareMessage.Name = "lblFirmwareMessage"
        Me.lblFirmwareMessage.Size = New System.Drawing.Size(78, 26)
        Me.lblFirmwareMessage.TabIndex = 21
        Me.lblFirmwareMessage.Text = "0"
        Me.lblFirmwareMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.FlowLayoutPanel5.AutoSize = True
        Me.FlowLayoutPanel5.Controls.Add(Me.lblFirmwareFile)
        Me.FlowLayoutPanel5.Controls.Add(Me.comboFirmware)
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(463, 3)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(322, 32)
        Me.FlowLayoutPanel5.TabIndex = 28
        '
        'lblFirmwareFile
        '
        Me.lblFirmwareFile.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblFirmwareFile.AutoSize = True
        Me.lblFirmwareFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmwareFile.Location = New System.Drawing.Point(3, 8)
        Me.lblFirmwareFile.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFirmwareFile.Name = "lblFirmwareFile"
        Me.lblFirmwareFile.Size = New System.Drawing.Size(172, 16)
        Me.lblFirmwareFile.TabIndex = 1
        Me.lblFirmwareFile.Text = "Available firmware versions"
        '
        'comboFirmware
        '
        Me.comboFirmware.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFirmware.FormattingEnabled = True
        Me.comboFirmware.Location = New System.Drawing.Point(182, 4)
        Me.comboFirmware.Margin = New System.Windows.Forms.Padding(4)
        Me.comboFirmware.Name = "comboFirmware"
        Me.comboFirmware.Size = New System.Drawing.Size(136, 24)
        Me.comboFirmware.TabIndex = 23
        '
        'txtInfo
        '
        Me.txtInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInfo.Location = New System.Drawing.Point(3, 394)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInfo.Size = New System.Drawing.Size(796, 124)
        Me.txtInfo.TabIndex = 1
        '
        'comPort
        '
        Me.comPort.ReadBufferSize = 2048
        Me.comPort.ReadTimeout = 2000
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.FullOpen = True
        '
        'dialogSaveDesign
        '
        Me.dialogSaveDesign.DefaultExt = "xprlcd"
        Me.dialogSaveDesign.Filter = "(Display design Files)|*.xprlcd"
        Me.dialogSaveDesign.Title = "Save design"
        '
        'dialogOpenImage
        '
        Me.dialogOpenImage.Filter = "(Image Files)|*.jpg;*.png;*.bmp;*.gif;*.ico"
        Me.dialogOpenImage.ReadOnlyChecked = True
        Me.dialogOpenImage.RestoreDirectory = True
        Me.dialogOpenImage.Title = "Open image"
        '
        'dialogOpenDesign
        '
        Me.dialogOpenDesign.Filter = "(Display design Files)|*.xprlcd"
        Me.dialogOpenDesign.Title = "Open design"
        '
        'tmrFirmwareUpdate
        '
        Me.tmrFirmwareUpdate.Interval = 2000
        '
        'frmMT_LCD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 521)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "frmMT_LCD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form1"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.flpDesignOutput.ResumeLayout(False)
        Me.panelLogo.ResumeLayout(False)
        Me.panelLogo.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabDesign.ResumeLayout(False)
        Me.flpDesign.ResumeLayout(False)
        Me.flpDesign.PerformLayout()
        Me.tabMessages.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.dgvMessages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.tabFirmwareUpdate.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnClearText As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnLoadDesign As System.Windows.Forms.Button
    Friend WithEvents btnSaveDesign As System.Windows.Forms.Button
    Friend WithEvents flpDesignOutput As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblFixedText3 As NoPaddingLabel
    Friend WithEvents lblMessage1 As NoPaddingLabel
    Friend WithEvents lblFixedText2 As NoPaddingLabel
    Friend WithEvents lblDate As NoPaddingLabel
    Friend WithEvents lblClock As NoPaddingLabel
    Friend WithEvents lblFixedText1 As NoPaddingLabel
    Friend WithEvents btnConfigure As System.Windows.Forms.Button
    Friend WithEvents btnWriteCodes As System.Windows.Forms.Button
    Friend WithEvents btnSetTime As System.Windows.Forms.Button
    Friend WithEvents btnSendImage As System.Windows.Forms.Button
    Friend WithEvents btnSendFixedTexts As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabDesign As System.Windows.Forms.TabPage
    Friend WithEvents flpDesign As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chkBuzzer As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnLoadImage As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnFixedTextBackcolor1 As System.Windows.Forms.Button
    Friend WithEvents checkFixedTextTransparent1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnFixedTextColor1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents comboFixedTextSize1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents comboFixedTextY1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnTestFixText1 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnFixedTextBackcolor2 As System.Windows.Forms.Button
    Friend WithEvents checkFixedTextTransparent2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnFixedTextColor2 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents comboFixedTextSize2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents comboFixedTextY2 As System.Windows.Forms.ComboBox
    Friend WithEvents btnTestFixText2 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnFixedTextBackcolor3 As System.Windows.Forms.Button
    Friend WithEvents checkFixedTextTransparent3 As System.Windows.Forms.CheckBox
    Friend WithEvents btnFixedTextColor3 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents comboFixedTextSize3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents comboFixedTextY3 As System.Windows.Forms.ComboBox
    Friend WithEvents btnTestFixText3 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnClockBackColor As System.Windows.Forms.Button
    Friend WithEvents checkClockTransparent As System.Windows.Forms.CheckBox
    Friend WithEvents btnClockForeColor As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents comboClockFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents comboClockY As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnDateBackcolor As System.Windows.Forms.Button
    Friend WithEvents checkDateTransparent As System.Windows.Forms.CheckBox
    Friend WithEvents btnDateForecolor As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents comboDateFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents comboDateY As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnMessageBackColor1 As System.Windows.Forms.Button
    Friend WithEvents checkMessagesTransparent1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnMessageForeColor1 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents comboMessageTextSize1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents comboMessageTextPositionY1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtCardID As System.Windows.Forms.TextBox
    Friend WithEvents btnDisplayID As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnCounter As System.Windows.Forms.Button
    Friend WithEvents tabMessages As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dgvMessages As System.Windows.Forms.DataGridView
    Friend WithEvents colLanguage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEvent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMessageText1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMessageText2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDisplayTACode As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnLoadDefaultMessages As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents comboDisplayTime As System.Windows.Forms.ComboBox
    Friend WithEvents tabFirmwareUpdate As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtManual As System.Windows.Forms.RichTextBox
    Friend WithEvents txtHistory As System.Windows.Forms.RichTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblX1 As System.Windows.Forms.Label
    Friend WithEvents btnGetFirmware As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnUpgradeFirmware As System.Windows.Forms.Button
    Friend WithEvents lblFirmwareMessage As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblFirmwareFile As System.Windows.Forms.Label
    Friend WithEvents dialogSaveDesign As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dialogOpenImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dialogOpenDesign As System.Windows.Forms.OpenFileDialog
End Class
