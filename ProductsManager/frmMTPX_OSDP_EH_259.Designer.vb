<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMTPX_OSDP_EH_259
    Inherits MaterialSkin.Controls.MaterialForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMTPX_OSDP_EH_259))
        Me.comPort = New System.IO.Ports.SerialPort(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.comboPorts = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New MaterialSkin.Controls.MaterialTabControl()
        Me.TabFirmware = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCounter = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New MaterialSkin.Controls.MaterialProgressBar()
        Me.btnUpdate = New MaterialSkin.Controls.MaterialButton()
        Me.txtManual = New System.Windows.Forms.RichTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtHistory = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.comboFirmware = New System.Windows.Forms.ComboBox()
        Me.TabConfiguration = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxOSDPAddress = New System.Windows.Forms.ComboBox()
        Me.ComboBoxOSDPSpeed = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.lblConfig = New System.Windows.Forms.Label()
        Me.pbConfig = New MaterialSkin.Controls.MaterialProgressBar()
        Me.btnSendConfig = New MaterialSkin.Controls.MaterialButton()
        Me.lbl125KHz = New System.Windows.Forms.Label()
        Me.lbl13MHz = New System.Windows.Forms.Label()
        Me.CheckBacklight = New MaterialSkin.Controls.MaterialCheckbox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxMifare = New System.Windows.Forms.ComboBox()
        Me.flp125KHz = New System.Windows.Forms.FlowLayoutPanel()
        Me.ComboBox125KHz = New System.Windows.Forms.ComboBox()
        Me.lblBaseFrequency = New System.Windows.Forms.Label()
        Me.ComboBoxEM400 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblVendorID = New System.Windows.Forms.Label()
        Me.txtVendorID = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.checkSCBK_D_AlwaysValid = New MaterialSkin.Controls.MaterialCheckbox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MaterialTabSelector1 = New MaterialSkin.Controls.MaterialTabSelector()
        Me.tmrFirmwareUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabFirmware.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabConfiguration.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.flp125KHz.SuspendLayout()
        Me.SuspendLayout()
        '
        'comPort
        '
        Me.comPort.BaudRate = 38400
        Me.comPort.DtrEnable = True
        Me.comPort.ReadBufferSize = 2048
        Me.comPort.ReadTimeout = 1000
        Me.comPort.RtsEnable = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 63)
        Me.Label18.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 16)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Serial port"
        '
        'comboPorts
        '
        Me.comboPorts.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPorts.FormattingEnabled = True
        Me.comboPorts.Location = New System.Drawing.Point(84, 59)
        Me.comboPorts.Margin = New System.Windows.Forms.Padding(5)
        Me.comboPorts.Name = "comboPorts"
        Me.comboPorts.Size = New System.Drawing.Size(144, 24)
        Me.comboPorts.Sorted = True
        Me.comboPorts.TabIndex = 5
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.comboPorts, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MaterialTabSelector1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 64)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(675, 632)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'TabControl1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.TabControl1, 2)
        Me.TabControl1.Controls.Add(Me.TabFirmware)
        Me.TabControl1.Controls.Add(Me.TabConfiguration)
        Me.TabControl1.Depth = 0
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 91)
        Me.TabControl1.MouseState = MaterialSkin.MouseState.HOVER
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(669, 538)
        Me.TabControl1.TabIndex = 22
        '
        'TabFirmware
        '
        Me.TabFirmware.Controls.Add(Me.TableLayoutPanel2)
        Me.TabFirmware.Location = New System.Drawing.Point(4, 25)
        Me.TabFirmware.Name = "TabFirmware"
        Me.TabFirmware.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFirmware.Size = New System.Drawing.Size(661, 509)
        Me.TabFirmware.TabIndex = 0
        Me.TabFirmware.Text = "Firmware update"
        Me.TabFirmware.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.lblCounter, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ProgressBar1, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btnUpdate, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtManual, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtHistory, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.comboFirmware, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(655, 503)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'lblCounter
        '
        Me.lblCounter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCounter.AutoSize = True
        Me.lblCounter.Location = New System.Drawing.Point(636, 473)
        Me.lblCounter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCounter.Name = "lblCounter"
        Me.lblCounter.Size = New System.Drawing.Size(15, 16)
        Me.lblCounter.TabIndex = 20
        Me.lblCounter.Text = "0"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Location = New System.Drawing.Point(147, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Revision history"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel2.SetColumnSpan(Me.ProgressBar1, 2)
        Me.ProgressBar1.Depth = 0
        Me.ProgressBar1.Location = New System.Drawing.Point(168, 478)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.MouseState = MaterialSkin.MouseState.HOVER
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(460, 5)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 19
        '
        'btnUpdate
        '
        Me.btnUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUpdate.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.DEFAULT
        Me.btnUpdate.Depth = 0
        Me.btnUpdate.HighEmphasis = True
        Me.btnUpdate.Icon = Nothing
        Me.btnUpdate.Location = New System.Drawing.Point(4, 463)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdate.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(156, 36)
        Me.btnUpdate.TabIndex = 17
        Me.btnUpdate.Text = "Update firmware"
        Me.btnUpdate.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.CONTAINED
        Me.btnUpdate.UseAccentColor = False
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'txtManual
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtManual, 2)
        Me.txtManual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtManual.Location = New System.Drawing.Point(401, 69)
        Me.txtManual.Name = "txtManual"
        Me.txtManual.Size = New System.Drawing.Size(251, 387)
        Me.txtManual.TabIndex = 18
        Me.txtManual.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(437, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Firmware upload manual"
        '
        'txtHistory
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtHistory, 2)
        Me.txtHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHistory.Location = New System.Drawing.Point(3, 69)
        Me.txtHistory.Name = "txtHistory"
        Me.txtHistory.Size = New System.Drawing.Size(392, 387)
        Me.txtHistory.TabIndex = 16
        Me.txtHistory.Text = ""
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(96, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Firmware"
        '
        'comboFirmware
        '
        Me.comboFirmware.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFirmware.FormattingEnabled = True
        Me.comboFirmware.Location = New System.Drawing.Point(169, 5)
        Me.comboFirmware.Margin = New System.Windows.Forms.Padding(5)
        Me.comboFirmware.Name = "comboFirmware"
        Me.comboFirmware.Size = New System.Drawing.Size(108, 24)
        Me.comboFirmware.TabIndex = 13
        '
        'TabConfiguration
        '
        Me.TabConfiguration.Controls.Add(Me.TableLayoutPanel4)
        Me.TabConfiguration.Location = New System.Drawing.Point(4, 25)
        Me.TabConfiguration.Name = "TabConfiguration"
        Me.TabConfiguration.Padding = New System.Windows.Forms.Padding(3)
        Me.TabConfiguration.Size = New System.Drawing.Size(661, 509)
        Me.TabConfiguration.TabIndex = 1
        Me.TabConfiguration.Text = "Reader configuration"
        Me.TabConfiguration.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBoxOSDPAddress, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBoxOSDPSpeed, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label7, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label8, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.RichTextBox1, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.lblConfig, 1, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.pbConfig, 2, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.btnSendConfig, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lbl125KHz, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lbl13MHz, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.CheckBacklight, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label23, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBoxMifare, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.flp125KHz, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblVendorID, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.txtVendorID, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Label6, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.checkSCBK_D_AlwaysValid, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.Label12, 2, 6)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 9
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(655, 503)
        Me.TableLayoutPanel4.TabIndex = 22
        '
        'ComboBoxOSDPAddress
        '
        Me.ComboBoxOSDPAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOSDPAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TableLayoutPanel4.SetColumnSpan(Me.ComboBoxOSDPAddress, 2)
        Me.ComboBoxOSDPAddress.FormattingEnabled = True
        Me.ComboBoxOSDPAddress.Location = New System.Drawing.Point(171, 166)
        Me.ComboBoxOSDPAddress.Name = "ComboBoxOSDPAddress"
        Me.ComboBoxOSDPAddress.Size = New System.Drawing.Size(113, 24)
        Me.ComboBoxOSDPAddress.TabIndex = 44
        '
        'ComboBoxOSDPSpeed
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.ComboBoxOSDPSpeed, 2)
        Me.ComboBoxOSDPSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOSDPSpeed.FormattingEnabled = True
        Me.ComboBoxOSDPSpeed.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.ComboBoxOSDPSpeed.Location = New System.Drawing.Point(171, 136)
        Me.ComboBoxOSDPSpeed.Name = "ComboBoxOSDPSpeed"
        Me.ComboBoxOSDPSpeed.Size = New System.Drawing.Size(113, 24)
        Me.ComboBoxOSDPSpeed.TabIndex = 43
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Baud rate"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Device address"
        '
        'RichTextBox1
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.RichTextBox1, 3)
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 278)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(649, 178)
        Me.RichTextBox1.TabIndex = 40
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'lblConfig
        '
        Me.lblConfig.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblConfig.AutoSize = True
        Me.lblConfig.Location = New System.Drawing.Point(194, 473)
        Me.lblConfig.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblConfig.Name = "lblConfig"
        Me.lblConfig.Size = New System.Drawing.Size(15, 16)
        Me.lblConfig.TabIndex = 39
        Me.lblConfig.Text = "0"
        '
        'pbConfig
        '
        Me.pbConfig.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.pbConfig.Depth = 0
        Me.pbConfig.Location = New System.Drawing.Point(240, 478)
        Me.pbConfig.Margin = New System.Windows.Forms.Padding(4)
        Me.pbConfig.MouseState = MaterialSkin.MouseState.HOVER
        Me.pbConfig.Name = "pbConfig"
        Me.pbConfig.Size = New System.Drawing.Size(411, 5)
        Me.pbConfig.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbConfig.TabIndex = 38
        '
        'btnSendConfig
        '
        Me.btnSendConfig.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSendConfig.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.DEFAULT
        Me.btnSendConfig.Depth = 0
        Me.btnSendConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSendConfig.HighEmphasis = True
        Me.btnSendConfig.Icon = Nothing
        Me.btnSendConfig.Location = New System.Drawing.Point(4, 463)
        Me.btnSendConfig.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendConfig.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnSendConfig.Name = "btnSendConfig"
        Me.btnSendConfig.Size = New System.Drawing.Size(160, 36)
        Me.btnSendConfig.TabIndex = 37
        Me.btnSendConfig.Text = "Configure reader"
        Me.btnSendConfig.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.CONTAINED
        Me.btnSendConfig.UseAccentColor = False
        Me.btnSendConfig.UseVisualStyleBackColor = False
        '
        'lbl125KHz
        '
        Me.lbl125KHz.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl125KHz.AutoSize = True
        Me.lbl125KHz.Location = New System.Drawing.Point(171, 55)
        Me.lbl125KHz.Name = "lbl125KHz"
        Me.lbl125KHz.Size = New System.Drawing.Size(56, 16)
        Me.lbl125KHz.TabIndex = 26
        Me.lbl125KHz.Text = "125 KHz"
        '
        'lbl13MHz
        '
        Me.lbl13MHz.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl13MHz.AutoSize = True
        Me.lbl13MHz.Location = New System.Drawing.Point(171, 7)
        Me.lbl13MHz.Name = "lbl13MHz"
        Me.lbl13MHz.Size = New System.Drawing.Size(62, 16)
        Me.lbl13MHz.TabIndex = 25
        Me.lbl13MHz.Text = "13.5 MHz"
        '
        'CheckBacklight
        '
        Me.CheckBacklight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBacklight.AutoSize = True
        Me.CheckBacklight.Checked = True
        Me.CheckBacklight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBacklight.Depth = 0
        Me.CheckBacklight.Location = New System.Drawing.Point(184, 96)
        Me.CheckBacklight.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBacklight.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.CheckBacklight.MouseState = MaterialSkin.MouseState.HOVER
        Me.CheckBacklight.Name = "CheckBacklight"
        Me.CheckBacklight.Ripple = True
        Me.CheckBacklight.Size = New System.Drawing.Size(35, 37)
        Me.CheckBacklight.TabIndex = 23
        Me.CheckBacklight.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 106)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 16)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Backlight"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 40)
        Me.Label5.Name = "Label5"
        Me.TableLayoutPanel4.SetRowSpan(Me.Label5, 2)
        Me.Label5.Size = New System.Drawing.Size(73, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Card types"
        '
        'ComboBoxMifare
        '
        Me.ComboBoxMifare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMifare.FormattingEnabled = True
        Me.ComboBoxMifare.Items.AddRange(New Object() {"Disabled", "ISO14443-A (Mifare, NTAG)"})
        Me.ComboBoxMifare.Location = New System.Drawing.Point(239, 3)
        Me.ComboBoxMifare.Name = "ComboBoxMifare"
        Me.ComboBoxMifare.Size = New System.Drawing.Size(413, 24)
        Me.ComboBoxMifare.TabIndex = 24
        '
        'flp125KHz
        '
        Me.flp125KHz.AutoSize = True
        Me.flp125KHz.Controls.Add(Me.ComboBox125KHz)
        Me.flp125KHz.Controls.Add(Me.lblBaseFrequency)
        Me.flp125KHz.Controls.Add(Me.ComboBoxEM400)
        Me.flp125KHz.Controls.Add(Me.Label37)
        Me.flp125KHz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp125KHz.Location = New System.Drawing.Point(239, 33)
        Me.flp125KHz.Name = "flp125KHz"
        Me.flp125KHz.Size = New System.Drawing.Size(413, 60)
        Me.flp125KHz.TabIndex = 27
        '
        'ComboBox125KHz
        '
        Me.ComboBox125KHz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox125KHz.FormattingEnabled = True
        Me.ComboBox125KHz.Items.AddRange(New Object() {"Disabled", "EM4100", "HID PROX compatible"})
        Me.ComboBox125KHz.Location = New System.Drawing.Point(3, 3)
        Me.ComboBox125KHz.Name = "ComboBox125KHz"
        Me.ComboBox125KHz.Size = New System.Drawing.Size(192, 24)
        Me.ComboBox125KHz.TabIndex = 29
        '
        'lblBaseFrequency
        '
        Me.lblBaseFrequency.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBaseFrequency.AutoSize = True
        Me.lblBaseFrequency.Location = New System.Drawing.Point(201, 7)
        Me.lblBaseFrequency.Name = "lblBaseFrequency"
        Me.lblBaseFrequency.Size = New System.Drawing.Size(102, 16)
        Me.lblBaseFrequency.TabIndex = 27
        Me.lblBaseFrequency.Text = "Base frequency"
        '
        'ComboBoxEM400
        '
        Me.ComboBoxEM400.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxEM400.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxEM400.FormattingEnabled = True
        Me.ComboBoxEM400.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBoxEM400.Items.AddRange(New Object() {"125.00", "125.98", "126.98", "128.00", "129.00 (HID Default)", "130.00", "131.10", "132.23 (EM4100 default)", "133.33", "134.45", "135.60", "136.75", "137.90", "139.10", "140.40"})
        Me.ComboBoxEM400.Location = New System.Drawing.Point(3, 33)
        Me.ComboBoxEM400.Name = "ComboBoxEM400"
        Me.ComboBoxEM400.Size = New System.Drawing.Size(230, 24)
        Me.ComboBoxEM400.TabIndex = 2
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(239, 37)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 16)
        Me.Label37.TabIndex = 28
        Me.Label37.Text = "KHz"
        '
        'lblVendorID
        '
        Me.lblVendorID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblVendorID.AutoSize = True
        Me.lblVendorID.Location = New System.Drawing.Point(3, 199)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(135, 16)
        Me.lblVendorID.TabIndex = 32
        Me.lblVendorID.Text = "Vendor ID (XX-XX-XX)"
        '
        'txtVendorID
        '
        Me.txtVendorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TableLayoutPanel4.SetColumnSpan(Me.txtVendorID, 2)
        Me.txtVendorID.Location = New System.Drawing.Point(171, 196)
        Me.txtVendorID.MaxLength = 8
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.Size = New System.Drawing.Size(155, 22)
        Me.txtVendorID.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 232)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 32)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Default key (SCBK-D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is always valid"
        '
        'checkSCBK_D_AlwaysValid
        '
        Me.checkSCBK_D_AlwaysValid.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.checkSCBK_D_AlwaysValid.AutoSize = True
        Me.checkSCBK_D_AlwaysValid.Depth = 0
        Me.checkSCBK_D_AlwaysValid.Location = New System.Drawing.Point(184, 229)
        Me.checkSCBK_D_AlwaysValid.Margin = New System.Windows.Forms.Padding(0)
        Me.checkSCBK_D_AlwaysValid.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.checkSCBK_D_AlwaysValid.MouseState = MaterialSkin.MouseState.HOVER
        Me.checkSCBK_D_AlwaysValid.Name = "checkSCBK_D_AlwaysValid"
        Me.checkSCBK_D_AlwaysValid.Ripple = True
        Me.checkSCBK_D_AlwaysValid.Size = New System.Drawing.Size(35, 37)
        Me.checkSCBK_D_AlwaysValid.TabIndex = 35
        Me.checkSCBK_D_AlwaysValid.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(239, 224)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(404, 48)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "If you enable this option,  SCBK key may be changed without resseting it using DI" &
    "P switch, however  it will lower the security of the communication protocol"
        '
        'MaterialTabSelector1
        '
        Me.MaterialTabSelector1.BaseTabControl = Me.TabControl1
        Me.TableLayoutPanel1.SetColumnSpan(Me.MaterialTabSelector1, 2)
        Me.MaterialTabSelector1.Depth = 0
        Me.MaterialTabSelector1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MaterialTabSelector1.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MaterialTabSelector1.Location = New System.Drawing.Point(3, 3)
        Me.MaterialTabSelector1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialTabSelector1.Name = "MaterialTabSelector1"
        Me.MaterialTabSelector1.Size = New System.Drawing.Size(669, 48)
        Me.MaterialTabSelector1.TabIndex = 23
        '
        'tmrFirmwareUpdate
        '
        Me.tmrFirmwareUpdate.Interval = 5000
        '
        'frmMTPX_OSDP_EH_259
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(681, 699)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMTPX_OSDP_EH_259"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMTPX_OSDP_EH_259"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabFirmware.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TabConfiguration.ResumeLayout(False)
        Me.TabConfiguration.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.flp125KHz.ResumeLayout(False)
        Me.flp125KHz.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents comPort As IO.Ports.SerialPort
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Label18 As Label
    Friend WithEvents comboPorts As ComboBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents tmrFirmwareUpdate As Timer
    Friend WithEvents Label2 As Label
    Friend WithEvents comboFirmware As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtHistory As RichTextBox
    Friend WithEvents txtManual As RichTextBox
    Friend WithEvents lblCounter As Label
    Friend WithEvents TabFirmware As TabPage
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TabConfiguration As TabPage
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents lbl125KHz As Label
    Friend WithEvents lbl13MHz As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBoxMifare As ComboBox
    Friend WithEvents flp125KHz As FlowLayoutPanel
    Friend WithEvents ComboBox125KHz As ComboBox
    Friend WithEvents lblBaseFrequency As Label
    Friend WithEvents ComboBoxEM400 As ComboBox
    Friend WithEvents Label37 As Label
    Friend WithEvents lblVendorID As Label
    Friend WithEvents txtVendorID As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents lblConfig As Label
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents ComboBoxOSDPSpeed As ComboBox
    Friend WithEvents ComboBoxOSDPAddress As ComboBox
    Friend WithEvents btnUpdate As MaterialSkin.Controls.MaterialButton
    Friend WithEvents btnSendConfig As MaterialSkin.Controls.MaterialButton
    Friend WithEvents ProgressBar1 As MaterialSkin.Controls.MaterialProgressBar
    Friend WithEvents pbConfig As MaterialSkin.Controls.MaterialProgressBar
    Friend WithEvents TabControl1 As MaterialSkin.Controls.MaterialTabControl
    Friend WithEvents MaterialTabSelector1 As MaterialSkin.Controls.MaterialTabSelector
    Friend WithEvents CheckBacklight As MaterialSkin.Controls.MaterialCheckbox
    Friend WithEvents checkSCBK_D_AlwaysValid As MaterialSkin.Controls.MaterialCheckbox
End Class
