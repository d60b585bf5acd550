Partial Class frmOSDP_Demo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtManual = New System.Windows.Forms.RichTextBox()
        Me.txtHistory = New System.Windows.Forms.RichTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCounter = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.comboFirmware = New System.Windows.Forms.ComboBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabConfiguration = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnConnectToDevice = New System.Windows.Forms.Button()
        Me.ProgressBarConnect = New System.Windows.Forms.ProgressBar()
        Me.btnSendConfig = New System.Windows.Forms.Button()
        Me.ButtonLoadFromDevice = New System.Windows.Forms.Button()
        Me.LabelDeviceInfo = New System.Windows.Forms.Label()
        Me.TabControlConfiguration = New System.Windows.Forms.TabControl()
        Me.TabageBasic = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBacklight = New System.Windows.Forms.CheckBox()
        Me.TrackBarBuzzerLevel = New System.Windows.Forms.TrackBar()
        Me.ComboBoxBuzzerLevel = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TrackBarGreen = New System.Windows.Forms.TrackBar()
        Me.TrackBarRed = New System.Windows.Forms.TrackBar()
        Me.ComboBoxRedLevel = New System.Windows.Forms.ComboBox()
        Me.ComboBoxGreenLevel = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CheckBox125KHz = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxMode = New System.Windows.Forms.ComboBox()
        Me.CheckBoxMifare = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel125KHz = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxHidCompatible = New System.Windows.Forms.ComboBox()
        Me.ComboBoxEM400 = New System.Windows.Forms.ComboBox()
        Me.RadioButtonEM = New System.Windows.Forms.RadioButton()
        Me.RadioButtonHID = New System.Windows.Forms.RadioButton()
        Me.TabPageOSDP = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboOSDPReadDirection = New System.Windows.Forms.ComboBox()
        Me.ComboOSDPCardDataReport = New System.Windows.Forms.ComboBox()
        Me.comboOSDPCodeFormat = New System.Windows.Forms.ComboBox()
        Me.txtVendorID = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxOSDPAddress = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBoxOSDPSpeed = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPageWiegand = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboTerminator = New System.Windows.Forms.ComboBox()
        Me.ComboDataFormat = New System.Windows.Forms.ComboBox()
        Me.ComboHeaderByte = New System.Windows.Forms.ComboBox()
        Me.ComboBaudRate = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LabelCardHeader = New System.Windows.Forms.Label()
        Me.LabelPinHeader = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboLEDInput = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanelPINOutput = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelParity4 = New System.Windows.Forms.Label()
        Me.LabelPINData = New System.Windows.Forms.Label()
        Me.LabelParity3 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CheckBoxBuzzer = New System.Windows.Forms.CheckBox()
        Me.ComboBoxPINLength = New System.Windows.Forms.ComboBox()
        Me.ComboBoxWiegandMode = New System.Windows.Forms.ComboBox()
        Me.ComboBoxPINWiegand = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCardWiegand = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanelCardOutput = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelParity2 = New System.Windows.Forms.Label()
        Me.LabelCardData = New System.Windows.Forms.Label()
        Me.LabelParity1 = New System.Windows.Forms.Label()
        Me.ComboBuzzerInput = New System.Windows.Forms.ComboBox()
        Me.TabPageWS = New System.Windows.Forms.TabPage()
        Me.TxtProductName = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPageTemplates = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxTemplates = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnLoadTemplate = New System.Windows.Forms.Button()
        Me.ButtonTemplateNew = New System.Windows.Forms.Button()
        Me.ButtonDeleteTemplate = New System.Windows.Forms.Button()
        Me.btnSaveTemplate = New System.Windows.Forms.Button()
        Me.TextBoxTemplateDesc = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.comboPorts = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tmrFirmwareUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.comPort = New System.IO.Ports.SerialPort(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tabConfiguration.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TabControlConfiguration.SuspendLayout()
        Me.TabageBasic.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.TrackBarBuzzerLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarRed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel125KHz.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TabPageOSDP.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TabPageWiegand.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.FlowLayoutPanelPINOutput.SuspendLayout()
        Me.FlowLayoutPanelCardOutput.SuspendLayout()
        Me.TabPageWS.SuspendLayout()
        Me.TabPageTemplates.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.TabControl1, 2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tabConfiguration)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(4, 36)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(707, 550)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(699, 521)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Firmware update"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtManual, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtHistory, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblCounter, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ProgressBar1, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.comboFirmware, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnUpdate, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(691, 513)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'txtManual
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtManual, 2)
        Me.txtManual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtManual.Location = New System.Drawing.Point(333, 55)
        Me.txtManual.Name = "txtManual"
        Me.txtManual.Size = New System.Drawing.Size(355, 419)
        Me.txtManual.TabIndex = 15
        Me.txtManual.Text = ""
        '
        'txtHistory
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtHistory, 2)
        Me.txtHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHistory.Location = New System.Drawing.Point(3, 55)
        Me.txtHistory.Name = "txtHistory"
        Me.txtHistory.Size = New System.Drawing.Size(324, 419)
        Me.txtHistory.TabIndex = 14
        Me.txtHistory.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label9, 2)
        Me.Label9.Location = New System.Drawing.Point(433, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Firmware upload manual"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Location = New System.Drawing.Point(113, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Revision history"
        '
        'lblCounter
        '
        Me.lblCounter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCounter.AutoSize = True
        Me.lblCounter.Location = New System.Drawing.Point(643, 487)
        Me.lblCounter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCounter.Name = "lblCounter"
        Me.lblCounter.Size = New System.Drawing.Size(15, 16)
        Me.lblCounter.TabIndex = 10
        Me.lblCounter.Text = "0"
        '
        'ProgressBar1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.ProgressBar1, 2)
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProgressBar1.Location = New System.Drawing.Point(128, 481)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(507, 28)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 9
        '
        'comboFirmware
        '
        Me.comboFirmware.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboFirmware.FormattingEnabled = True
        Me.comboFirmware.Location = New System.Drawing.Point(128, 4)
        Me.comboFirmware.Margin = New System.Windows.Forms.Padding(4)
        Me.comboFirmware.Name = "comboFirmware"
        Me.comboFirmware.Size = New System.Drawing.Size(129, 24)
        Me.comboFirmware.TabIndex = 7
        '
        'btnUpdate
        '
        Me.btnUpdate.AutoSize = True
        Me.btnUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUpdate.Location = New System.Drawing.Point(4, 481)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(116, 28)
        Me.btnUpdate.TabIndex = 8
        Me.btnUpdate.Text = "Update firmware"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Firmware"
        '
        'tabConfiguration
        '
        Me.tabConfiguration.Controls.Add(Me.TableLayoutPanel3)
        Me.tabConfiguration.Location = New System.Drawing.Point(4, 25)
        Me.tabConfiguration.Margin = New System.Windows.Forms.Padding(4)
        Me.tabConfiguration.Name = "tabConfiguration"
        Me.tabConfiguration.Padding = New System.Windows.Forms.Padding(4)
        Me.tabConfiguration.Size = New System.Drawing.Size(699, 524)
        Me.tabConfiguration.TabIndex = 1
        Me.tabConfiguration.Text = "Configuration"
        Me.tabConfiguration.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.FlowLayoutPanel1, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TabControlConfiguration, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(691, 516)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.btnConnectToDevice)
        Me.FlowLayoutPanel1.Controls.Add(Me.ProgressBarConnect)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSendConfig)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButtonLoadFromDevice)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelDeviceInfo)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 479)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(685, 34)
        Me.FlowLayoutPanel1.TabIndex = 10
        '
        'btnConnectToDevice
        '
        Me.btnConnectToDevice.AutoSize = True
        Me.btnConnectToDevice.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConnectToDevice.Location = New System.Drawing.Point(4, 4)
        Me.btnConnectToDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.btnConnectToDevice.Name = "btnConnectToDevice"
        Me.btnConnectToDevice.Size = New System.Drawing.Size(125, 26)
        Me.btnConnectToDevice.TabIndex = 9
        Me.btnConnectToDevice.Text = "Connect to device"
        Me.btnConnectToDevice.UseVisualStyleBackColor = True
        '
        'ProgressBarConnect
        '
        Me.ProgressBarConnect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ProgressBarConnect.Location = New System.Drawing.Point(137, 5)
        Me.ProgressBarConnect.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBarConnect.Name = "ProgressBarConnect"
        Me.ProgressBarConnect.Size = New System.Drawing.Size(97, 24)
        Me.ProgressBarConnect.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarConnect.TabIndex = 10
        '
        'btnSendConfig
        '
        Me.btnSendConfig.AutoSize = True
        Me.btnSendConfig.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSendConfig.Location = New System.Drawing.Point(242, 4)
        Me.btnSendConfig.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSendConfig.Name = "btnSendConfig"
        Me.btnSendConfig.Size = New System.Drawing.Size(119, 26)
        Me.btnSendConfig.TabIndex = 14
        Me.btnSendConfig.Text = "Configure device"
        Me.btnSendConfig.UseVisualStyleBackColor = True
        '
        'ButtonLoadFromDevice
        '
        Me.ButtonLoadFromDevice.AutoSize = True
        Me.ButtonLoadFromDevice.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonLoadFromDevice.Location = New System.Drawing.Point(369, 4)
        Me.ButtonLoadFromDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonLoadFromDevice.Name = "ButtonLoadFromDevice"
        Me.ButtonLoadFromDevice.Size = New System.Drawing.Size(201, 26)
        Me.ButtonLoadFromDevice.TabIndex = 13
        Me.ButtonLoadFromDevice.Text = "Load configuration from device"
        Me.ButtonLoadFromDevice.UseVisualStyleBackColor = True
        '
        'LabelDeviceInfo
        '
        Me.LabelDeviceInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelDeviceInfo.AutoSize = True
        Me.FlowLayoutPanel1.SetFlowBreak(Me.LabelDeviceInfo, True)
        Me.LabelDeviceInfo.Location = New System.Drawing.Point(578, 9)
        Me.LabelDeviceInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDeviceInfo.Name = "LabelDeviceInfo"
        Me.LabelDeviceInfo.Size = New System.Drawing.Size(15, 16)
        Me.LabelDeviceInfo.TabIndex = 12
        Me.LabelDeviceInfo.Text = "0"
        '
        'TabControlConfiguration
        '
        Me.TabControlConfiguration.Controls.Add(Me.TabageBasic)
        Me.TabControlConfiguration.Controls.Add(Me.TabPageOSDP)
        Me.TabControlConfiguration.Controls.Add(Me.TabPageWiegand)
        Me.TabControlConfiguration.Controls.Add(Me.TabPageWS)
        Me.TabControlConfiguration.Controls.Add(Me.TabPageTemplates)
        Me.TabControlConfiguration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlConfiguration.Location = New System.Drawing.Point(3, 3)
        Me.TabControlConfiguration.Name = "TabControlConfiguration"
        Me.TabControlConfiguration.SelectedIndex = 0
        Me.TabControlConfiguration.Size = New System.Drawing.Size(685, 470)
        Me.TabControlConfiguration.TabIndex = 11
        '
        'TabageBasic
        '
        Me.TabageBasic.Controls.Add(Me.TableLayoutPanel4)
        Me.TabageBasic.Location = New System.Drawing.Point(4, 25)
        Me.TabageBasic.Name = "TabageBasic"
        Me.TabageBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.TabageBasic.Size = New System.Drawing.Size(677, 441)
        Me.TabageBasic.TabIndex = 0
        Me.TabageBasic.Text = "Basic"
        Me.TabageBasic.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.CheckBacklight, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.TrackBarBuzzerLevel, 2, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBoxBuzzerLevel, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.Label28, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.TrackBarGreen, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.TrackBarRed, 2, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBoxRedLevel, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBoxGreenLevel, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label25, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.Label24, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.Label23, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.CheckBox125KHz, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label5, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.ComboBoxMode, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.CheckBoxMifare, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel125KHz, 2, 2)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 8
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(671, 435)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'CheckBacklight
        '
        Me.CheckBacklight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBacklight.AutoSize = True
        Me.CheckBacklight.Location = New System.Drawing.Point(89, 128)
        Me.CheckBacklight.Name = "CheckBacklight"
        Me.CheckBacklight.Size = New System.Drawing.Size(15, 14)
        Me.CheckBacklight.TabIndex = 23
        Me.CheckBacklight.UseVisualStyleBackColor = True
        '
        'TrackBarBuzzerLevel
        '
        Me.TrackBarBuzzerLevel.BackColor = System.Drawing.Color.White
        Me.TrackBarBuzzerLevel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBarBuzzerLevel.Location = New System.Drawing.Point(182, 250)
        Me.TrackBarBuzzerLevel.Maximum = 255
        Me.TrackBarBuzzerLevel.Name = "TrackBarBuzzerLevel"
        Me.TrackBarBuzzerLevel.Size = New System.Drawing.Size(486, 45)
        Me.TrackBarBuzzerLevel.TabIndex = 22
        Me.TrackBarBuzzerLevel.TickFrequency = 10
        Me.TrackBarBuzzerLevel.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'ComboBoxBuzzerLevel
        '
        Me.ComboBoxBuzzerLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxBuzzerLevel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxBuzzerLevel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxBuzzerLevel.FormattingEnabled = True
        Me.ComboBoxBuzzerLevel.Location = New System.Drawing.Point(89, 262)
        Me.ComboBoxBuzzerLevel.Name = "ComboBoxBuzzerLevel"
        Me.ComboBoxBuzzerLevel.Size = New System.Drawing.Size(87, 24)
        Me.ComboBoxBuzzerLevel.TabIndex = 21
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 264)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 16)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Buzzer level"
        '
        'TrackBarGreen
        '
        Me.TrackBarGreen.BackColor = System.Drawing.Color.White
        Me.TrackBarGreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBarGreen.Location = New System.Drawing.Point(182, 148)
        Me.TrackBarGreen.Maximum = 255
        Me.TrackBarGreen.Name = "TrackBarGreen"
        Me.TrackBarGreen.Size = New System.Drawing.Size(486, 45)
        Me.TrackBarGreen.TabIndex = 17
        Me.TrackBarGreen.TickFrequency = 10
        Me.TrackBarGreen.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'TrackBarRed
        '
        Me.TrackBarRed.BackColor = System.Drawing.Color.White
        Me.TrackBarRed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrackBarRed.Location = New System.Drawing.Point(182, 199)
        Me.TrackBarRed.Maximum = 255
        Me.TrackBarRed.Name = "TrackBarRed"
        Me.TrackBarRed.Size = New System.Drawing.Size(486, 45)
        Me.TrackBarRed.TabIndex = 16
        Me.TrackBarRed.TickFrequency = 10
        Me.TrackBarRed.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'ComboBoxRedLevel
        '
        Me.ComboBoxRedLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxRedLevel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxRedLevel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxRedLevel.FormattingEnabled = True
        Me.ComboBoxRedLevel.Location = New System.Drawing.Point(89, 211)
        Me.ComboBoxRedLevel.Name = "ComboBoxRedLevel"
        Me.ComboBoxRedLevel.Size = New System.Drawing.Size(87, 24)
        Me.ComboBoxRedLevel.TabIndex = 14
        '
        'ComboBoxGreenLevel
        '
        Me.ComboBoxGreenLevel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxGreenLevel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxGreenLevel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxGreenLevel.FormattingEnabled = True
        Me.ComboBoxGreenLevel.Location = New System.Drawing.Point(89, 160)
        Me.ComboBoxGreenLevel.Name = "ComboBoxGreenLevel"
        Me.ComboBoxGreenLevel.Size = New System.Drawing.Size(87, 24)
        Me.ComboBoxGreenLevel.TabIndex = 13
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 213)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 16)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Red level"
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 162)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 16)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Green level"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 127)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 16)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Backlight"
        '
        'CheckBox125KHz
        '
        Me.CheckBox125KHz.AutoSize = True
        Me.CheckBox125KHz.Checked = True
        Me.CheckBox125KHz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox125KHz.Location = New System.Drawing.Point(89, 59)
        Me.CheckBox125KHz.Name = "CheckBox125KHz"
        Me.CheckBox125KHz.Size = New System.Drawing.Size(75, 20)
        Me.CheckBox125KHz.TabIndex = 7
        Me.CheckBox125KHz.Text = "125 KHz"
        Me.CheckBox125KHz.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Card types"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Mode"
        '
        'ComboBoxMode
        '
        Me.TableLayoutPanel4.SetColumnSpan(Me.ComboBoxMode, 2)
        Me.ComboBoxMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMode.FormattingEnabled = True
        Me.ComboBoxMode.Items.AddRange(New Object() {"OSDP", "WS4", "Wiegand"})
        Me.ComboBoxMode.Location = New System.Drawing.Point(89, 3)
        Me.ComboBoxMode.Name = "ComboBoxMode"
        Me.ComboBoxMode.Size = New System.Drawing.Size(205, 24)
        Me.ComboBoxMode.TabIndex = 4
        '
        'CheckBoxMifare
        '
        Me.CheckBoxMifare.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxMifare.AutoSize = True
        Me.CheckBoxMifare.Location = New System.Drawing.Point(89, 33)
        Me.CheckBoxMifare.Name = "CheckBoxMifare"
        Me.CheckBoxMifare.Size = New System.Drawing.Size(64, 20)
        Me.CheckBoxMifare.TabIndex = 6
        Me.CheckBoxMifare.Text = "Mifare"
        Me.CheckBoxMifare.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel125KHz
        '
        Me.FlowLayoutPanel125KHz.AutoSize = True
        Me.FlowLayoutPanel125KHz.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel125KHz.Controls.Add(Me.TableLayoutPanel8)
        Me.FlowLayoutPanel125KHz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel125KHz.Location = New System.Drawing.Point(182, 59)
        Me.FlowLayoutPanel125KHz.Name = "FlowLayoutPanel125KHz"
        Me.FlowLayoutPanel125KHz.Size = New System.Drawing.Size(486, 63)
        Me.FlowLayoutPanel125KHz.TabIndex = 8
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.Controls.Add(Me.ComboBoxHidCompatible, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.ComboBoxEM400, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.RadioButtonEM, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.RadioButtonHID, 0, 1)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(440, 57)
        Me.TableLayoutPanel8.TabIndex = 4
        '
        'ComboBoxHidCompatible
        '
        Me.ComboBoxHidCompatible.FormattingEnabled = True
        Me.ComboBoxHidCompatible.Items.AddRange(New Object() {"125.00 KHz", "125.98 KHz", "126.98 KHz", "128.00 KHz", "129.00 KHz", "130.00 KHz", "131.10 KHz", "132.23 KHz", "133.33 KHz", "134.45 KHz"})
        Me.ComboBoxHidCompatible.Location = New System.Drawing.Point(128, 33)
        Me.ComboBoxHidCompatible.Name = "ComboBoxHidCompatible"
        Me.ComboBoxHidCompatible.Size = New System.Drawing.Size(121, 24)
        Me.ComboBoxHidCompatible.TabIndex = 3
        '
        'ComboBoxEM400
        '
        Me.ComboBoxEM400.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxEM400.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxEM400.FormattingEnabled = True
        Me.ComboBoxEM400.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.ComboBoxEM400.Items.AddRange(New Object() {"125.00 KHz", "125.98 KHz", "126.98 KHz", "128.00 KHz", "129.00 KHz", "130.00 KHz", "131.10 KHz", "132.23 KHz", "133.33 KHz", "134.45 KHz"})
        Me.ComboBoxEM400.Location = New System.Drawing.Point(128, 3)
        Me.ComboBoxEM400.Name = "ComboBoxEM400"
        Me.ComboBoxEM400.Size = New System.Drawing.Size(121, 24)
        Me.ComboBoxEM400.TabIndex = 2
        '
        'RadioButtonEM
        '
        Me.RadioButtonEM.AutoSize = True
        Me.RadioButtonEM.Checked = True
        Me.RadioButtonEM.Location = New System.Drawing.Point(3, 3)
        Me.RadioButtonEM.Name = "RadioButtonEM"
        Me.RadioButtonEM.Size = New System.Drawing.Size(74, 20)
        Me.RadioButtonEM.TabIndex = 0
        Me.RadioButtonEM.TabStop = True
        Me.RadioButtonEM.Text = "EM4100"
        Me.RadioButtonEM.UseVisualStyleBackColor = True
        '
        'RadioButtonHID
        '
        Me.RadioButtonHID.AutoSize = True
        Me.RadioButtonHID.Location = New System.Drawing.Point(3, 33)
        Me.RadioButtonHID.Name = "RadioButtonHID"
        Me.RadioButtonHID.Size = New System.Drawing.Size(119, 20)
        Me.RadioButtonHID.TabIndex = 1
        Me.RadioButtonHID.Text = "HID compatible"
        Me.RadioButtonHID.UseVisualStyleBackColor = True
        '
        'TabPageOSDP
        '
        Me.TabPageOSDP.Controls.Add(Me.TableLayoutPanel5)
        Me.TabPageOSDP.Location = New System.Drawing.Point(4, 25)
        Me.TabPageOSDP.Name = "TabPageOSDP"
        Me.TabPageOSDP.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOSDP.Size = New System.Drawing.Size(677, 440)
        Me.TabPageOSDP.TabIndex = 1
        Me.TabPageOSDP.Text = "OSDP"
        Me.TabPageOSDP.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.Controls.Add(Me.ComboOSDPReadDirection, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.ComboOSDPCardDataReport, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.comboOSDPCodeFormat, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.txtVendorID, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label30, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Label29, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Label3, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.ComboBoxOSDPAddress, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.ComboBoxOSDPSpeed, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 9
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(671, 434)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'ComboOSDPReadDirection
        '
        Me.ComboOSDPReadDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboOSDPReadDirection.FormattingEnabled = True
        Me.ComboOSDPReadDirection.Items.AddRange(New Object() {"Forward", "Backward"})
        Me.ComboOSDPReadDirection.Location = New System.Drawing.Point(114, 151)
        Me.ComboOSDPReadDirection.Name = "ComboOSDPReadDirection"
        Me.ComboOSDPReadDirection.Size = New System.Drawing.Size(316, 24)
        Me.ComboOSDPReadDirection.TabIndex = 29
        '
        'ComboOSDPCardDataReport
        '
        Me.ComboOSDPCardDataReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboOSDPCardDataReport.FormattingEnabled = True
        Me.ComboOSDPCardDataReport.Items.AddRange(New Object() {"Byte array", "Character array"})
        Me.ComboOSDPCardDataReport.Location = New System.Drawing.Point(114, 121)
        Me.ComboOSDPCardDataReport.Name = "ComboOSDPCardDataReport"
        Me.ComboOSDPCardDataReport.Size = New System.Drawing.Size(316, 24)
        Me.ComboOSDPCardDataReport.TabIndex = 28
        '
        'comboOSDPCodeFormat
        '
        Me.comboOSDPCodeFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboOSDPCodeFormat.FormattingEnabled = True
        Me.comboOSDPCodeFormat.Items.AddRange(New Object() {"Raw bit array", "Parity/Data/Parity (Wiegand)"})
        Me.comboOSDPCodeFormat.Location = New System.Drawing.Point(114, 91)
        Me.comboOSDPCodeFormat.Name = "comboOSDPCodeFormat"
        Me.comboOSDPCodeFormat.Size = New System.Drawing.Size(316, 24)
        Me.comboOSDPCodeFormat.TabIndex = 27
        '
        'txtVendorID
        '
        Me.txtVendorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Location = New System.Drawing.Point(114, 63)
        Me.txtVendorID.MaxLength = 32
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.Size = New System.Drawing.Size(155, 22)
        Me.txtVendorID.TabIndex = 26
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 95)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(84, 16)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "Format code"
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(3, 125)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(105, 16)
        Me.Label29.TabIndex = 23
        Me.Label29.Text = "Card data report"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 16)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Vendor ID"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Read direction"
        '
        'ComboBoxOSDPAddress
        '
        Me.ComboBoxOSDPAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxOSDPAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxOSDPAddress.FormattingEnabled = True
        Me.ComboBoxOSDPAddress.Location = New System.Drawing.Point(114, 33)
        Me.ComboBoxOSDPAddress.Name = "ComboBoxOSDPAddress"
        Me.ComboBoxOSDPAddress.Size = New System.Drawing.Size(113, 24)
        Me.ComboBoxOSDPAddress.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Device address"
        '
        'ComboBoxOSDPSpeed
        '
        Me.ComboBoxOSDPSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOSDPSpeed.FormattingEnabled = True
        Me.ComboBoxOSDPSpeed.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.ComboBoxOSDPSpeed.Location = New System.Drawing.Point(114, 3)
        Me.ComboBoxOSDPSpeed.Name = "ComboBoxOSDPSpeed"
        Me.ComboBoxOSDPSpeed.Size = New System.Drawing.Size(113, 24)
        Me.ComboBoxOSDPSpeed.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Baud rate"
        '
        'TabPageWiegand
        '
        Me.TabPageWiegand.AutoScroll = True
        Me.TabPageWiegand.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPageWiegand.Location = New System.Drawing.Point(4, 25)
        Me.TabPageWiegand.Name = "TabPageWiegand"
        Me.TabPageWiegand.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageWiegand.Size = New System.Drawing.Size(677, 440)
        Me.TabPageWiegand.TabIndex = 2
        Me.TabPageWiegand.Text = "Wiegand"
        Me.TabPageWiegand.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoScroll = True
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.ComboTerminator, 1, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.ComboDataFormat, 1, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.ComboHeaderByte, 1, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.ComboBaudRate, 1, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.Label32, 0, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.Label22, 0, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.LabelCardHeader, 0, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.LabelPinHeader, 0, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.Label19, 0, 13)
        Me.TableLayoutPanel6.Controls.Add(Me.ComboLEDInput, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.FlowLayoutPanelPINOutput, 1, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.Label27, 0, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.Label26, 0, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.CheckBoxBuzzer, 1, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.ComboBoxPINLength, 1, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.ComboBoxWiegandMode, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.ComboBoxPINWiegand, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.ComboBoxCardWiegand, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label17, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label16, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.Label15, 0, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.Label14, 0, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.Label13, 0, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.Label12, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Label11, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.FlowLayoutPanelCardOutput, 1, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.ComboBuzzerInput, 1, 4)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 14
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(671, 388)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'ComboTerminator
        '
        Me.ComboTerminator.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboTerminator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTerminator.FormattingEnabled = True
        Me.ComboTerminator.Location = New System.Drawing.Point(127, 361)
        Me.ComboTerminator.Name = "ComboTerminator"
        Me.ComboTerminator.Size = New System.Drawing.Size(87, 24)
        Me.ComboTerminator.TabIndex = 29
        '
        'ComboDataFormat
        '
        Me.ComboDataFormat.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboDataFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDataFormat.FormattingEnabled = True
        Me.ComboDataFormat.Location = New System.Drawing.Point(127, 331)
        Me.ComboDataFormat.Name = "ComboDataFormat"
        Me.ComboDataFormat.Size = New System.Drawing.Size(87, 24)
        Me.ComboDataFormat.TabIndex = 28
        '
        'ComboHeaderByte
        '
        Me.ComboHeaderByte.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboHeaderByte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboHeaderByte.FormattingEnabled = True
        Me.ComboHeaderByte.Location = New System.Drawing.Point(127, 301)
        Me.ComboHeaderByte.Name = "ComboHeaderByte"
        Me.ComboHeaderByte.Size = New System.Drawing.Size(87, 24)
        Me.ComboHeaderByte.TabIndex = 27
        '
        'ComboBaudRate
        '
        Me.ComboBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBaudRate.FormattingEnabled = True
        Me.ComboBaudRate.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.ComboBaudRate.Location = New System.Drawing.Point(127, 271)
        Me.ComboBaudRate.Name = "ComboBaudRate"
        Me.ComboBaudRate.Size = New System.Drawing.Size(118, 24)
        Me.ComboBaudRate.TabIndex = 26
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.ForestGreen
        Me.TableLayoutPanel6.SetColumnSpan(Me.Label32, 2)
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(3, 251)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(665, 17)
        Me.Label32.TabIndex = 25
        Me.Label32.Text = "RS485"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 275)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 16)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Baud rate"
        '
        'LabelCardHeader
        '
        Me.LabelCardHeader.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelCardHeader.AutoSize = True
        Me.LabelCardHeader.Location = New System.Drawing.Point(3, 305)
        Me.LabelCardHeader.Name = "LabelCardHeader"
        Me.LabelCardHeader.Size = New System.Drawing.Size(115, 16)
        Me.LabelCardHeader.TabIndex = 23
        Me.LabelCardHeader.Text = "Card Header byte"
        '
        'LabelPinHeader
        '
        Me.LabelPinHeader.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPinHeader.AutoSize = True
        Me.LabelPinHeader.Location = New System.Drawing.Point(3, 335)
        Me.LabelPinHeader.Name = "LabelPinHeader"
        Me.LabelPinHeader.Size = New System.Drawing.Size(105, 16)
        Me.LabelPinHeader.TabIndex = 22
        Me.LabelPinHeader.Text = "Pin Header byte"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 365)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 16)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "Termination byte"
        '
        'ComboLEDInput
        '
        Me.ComboLEDInput.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboLEDInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLEDInput.FormattingEnabled = True
        Me.ComboLEDInput.Items.AddRange(New Object() {"Low", "High"})
        Me.ComboLEDInput.Location = New System.Drawing.Point(127, 93)
        Me.ComboLEDInput.Name = "ComboLEDInput"
        Me.ComboLEDInput.Size = New System.Drawing.Size(70, 24)
        Me.ComboLEDInput.TabIndex = 13
        '
        'FlowLayoutPanelPINOutput
        '
        Me.FlowLayoutPanelPINOutput.AutoSize = True
        Me.FlowLayoutPanelPINOutput.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelPINOutput.Controls.Add(Me.LabelParity4)
        Me.FlowLayoutPanelPINOutput.Controls.Add(Me.LabelPINData)
        Me.FlowLayoutPanelPINOutput.Controls.Add(Me.LabelParity3)
        Me.FlowLayoutPanelPINOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelPINOutput.Location = New System.Drawing.Point(127, 227)
        Me.FlowLayoutPanelPINOutput.Name = "FlowLayoutPanelPINOutput"
        Me.FlowLayoutPanelPINOutput.Size = New System.Drawing.Size(541, 18)
        Me.FlowLayoutPanelPINOutput.TabIndex = 20
        '
        'LabelParity4
        '
        Me.LabelParity4.AutoSize = True
        Me.LabelParity4.BackColor = System.Drawing.Color.Yellow
        Me.LabelParity4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelParity4.Location = New System.Drawing.Point(0, 0)
        Me.LabelParity4.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelParity4.Name = "LabelParity4"
        Me.LabelParity4.Size = New System.Drawing.Size(54, 18)
        Me.LabelParity4.TabIndex = 4
        Me.LabelParity4.Text = "Parity 4"
        '
        'LabelPINData
        '
        Me.LabelPINData.AutoSize = True
        Me.LabelPINData.BackColor = System.Drawing.Color.Thistle
        Me.LabelPINData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelPINData.Location = New System.Drawing.Point(54, 0)
        Me.LabelPINData.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelPINData.Name = "LabelPINData"
        Me.LabelPINData.Size = New System.Drawing.Size(64, 18)
        Me.LabelPINData.TabIndex = 6
        Me.LabelPINData.Text = "PIN Data"
        '
        'LabelParity3
        '
        Me.LabelParity3.AutoSize = True
        Me.LabelParity3.BackColor = System.Drawing.Color.Yellow
        Me.LabelParity3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelParity3.Location = New System.Drawing.Point(118, 0)
        Me.LabelParity3.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelParity3.Name = "LabelParity3"
        Me.LabelParity3.Size = New System.Drawing.Size(54, 18)
        Me.LabelParity3.TabIndex = 7
        Me.LabelParity3.Text = "Parity 3"
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 228)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(71, 16)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "PIN Output"
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(3, 204)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 16)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "Card Output"
        '
        'CheckBoxBuzzer
        '
        Me.CheckBoxBuzzer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxBuzzer.AutoSize = True
        Me.CheckBoxBuzzer.Location = New System.Drawing.Point(127, 183)
        Me.CheckBoxBuzzer.Name = "CheckBoxBuzzer"
        Me.CheckBoxBuzzer.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxBuzzer.TabIndex = 15
        Me.CheckBoxBuzzer.UseVisualStyleBackColor = True
        '
        'ComboBoxPINLength
        '
        Me.ComboBoxPINLength.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBoxPINLength.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPINLength.FormattingEnabled = True
        Me.ComboBoxPINLength.Items.AddRange(New Object() {"Variable, ended with key 'A'", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBoxPINLength.Location = New System.Drawing.Point(127, 153)
        Me.ComboBoxPINLength.Name = "ComboBoxPINLength"
        Me.ComboBoxPINLength.Size = New System.Drawing.Size(298, 24)
        Me.ComboBoxPINLength.TabIndex = 14
        '
        'ComboBoxWiegandMode
        '
        Me.ComboBoxWiegandMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxWiegandMode.FormattingEnabled = True
        Me.ComboBoxWiegandMode.Items.AddRange(New Object() {"Standard", "EWS PIN or Card", "EWS PIN and Card"})
        Me.ComboBoxWiegandMode.Location = New System.Drawing.Point(127, 3)
        Me.ComboBoxWiegandMode.Name = "ComboBoxWiegandMode"
        Me.ComboBoxWiegandMode.Size = New System.Drawing.Size(279, 24)
        Me.ComboBoxWiegandMode.TabIndex = 11
        '
        'ComboBoxPINWiegand
        '
        Me.ComboBoxPINWiegand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPINWiegand.FormattingEnabled = True
        Me.ComboBoxPINWiegand.Items.AddRange(New Object() {"4", "6", "8", "24", "26", "30", "32", "34", "40", "42", "56", "58"})
        Me.ComboBoxPINWiegand.Location = New System.Drawing.Point(127, 63)
        Me.ComboBoxPINWiegand.Name = "ComboBoxPINWiegand"
        Me.ComboBoxPINWiegand.Size = New System.Drawing.Size(118, 24)
        Me.ComboBoxPINWiegand.TabIndex = 10
        '
        'ComboBoxCardWiegand
        '
        Me.ComboBoxCardWiegand.DisplayMember = "Key"
        Me.ComboBoxCardWiegand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCardWiegand.FormattingEnabled = True
        Me.ComboBoxCardWiegand.Location = New System.Drawing.Point(127, 33)
        Me.ComboBoxCardWiegand.Name = "ComboBoxCardWiegand"
        Me.ComboBoxCardWiegand.Size = New System.Drawing.Size(118, 24)
        Me.ComboBoxCardWiegand.TabIndex = 9
        Me.ComboBoxCardWiegand.ValueMember = "Value"
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 16)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Mode"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 97)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 16)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "LED input active"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 157)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 16)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "PIN length"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 16)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Buzzer input active"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 182)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 16)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Buzzer ON"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 16)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "PIN output"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Card output"
        '
        'FlowLayoutPanelCardOutput
        '
        Me.FlowLayoutPanelCardOutput.AutoSize = True
        Me.FlowLayoutPanelCardOutput.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanelCardOutput.Controls.Add(Me.LabelParity2)
        Me.FlowLayoutPanelCardOutput.Controls.Add(Me.LabelCardData)
        Me.FlowLayoutPanelCardOutput.Controls.Add(Me.LabelParity1)
        Me.FlowLayoutPanelCardOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelCardOutput.Location = New System.Drawing.Point(127, 203)
        Me.FlowLayoutPanelCardOutput.Name = "FlowLayoutPanelCardOutput"
        Me.FlowLayoutPanelCardOutput.Size = New System.Drawing.Size(541, 18)
        Me.FlowLayoutPanelCardOutput.TabIndex = 17
        '
        'LabelParity2
        '
        Me.LabelParity2.AutoSize = True
        Me.LabelParity2.BackColor = System.Drawing.Color.Yellow
        Me.LabelParity2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelParity2.Location = New System.Drawing.Point(0, 0)
        Me.LabelParity2.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelParity2.Name = "LabelParity2"
        Me.LabelParity2.Size = New System.Drawing.Size(54, 18)
        Me.LabelParity2.TabIndex = 3
        Me.LabelParity2.Text = "Parity 2"
        '
        'LabelCardData
        '
        Me.LabelCardData.AutoSize = True
        Me.LabelCardData.BackColor = System.Drawing.Color.LightGreen
        Me.LabelCardData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCardData.Location = New System.Drawing.Point(54, 0)
        Me.LabelCardData.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelCardData.Name = "LabelCardData"
        Me.LabelCardData.Size = New System.Drawing.Size(68, 18)
        Me.LabelCardData.TabIndex = 2
        Me.LabelCardData.Text = "CardData"
        '
        'LabelParity1
        '
        Me.LabelParity1.AutoSize = True
        Me.LabelParity1.BackColor = System.Drawing.Color.Yellow
        Me.LabelParity1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelParity1.Location = New System.Drawing.Point(122, 0)
        Me.LabelParity1.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelParity1.Name = "LabelParity1"
        Me.LabelParity1.Size = New System.Drawing.Size(54, 18)
        Me.LabelParity1.TabIndex = 0
        Me.LabelParity1.Text = "Parity 1"
        '
        'ComboBuzzerInput
        '
        Me.ComboBuzzerInput.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboBuzzerInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBuzzerInput.FormattingEnabled = True
        Me.ComboBuzzerInput.Items.AddRange(New Object() {"Low", "High"})
        Me.ComboBuzzerInput.Location = New System.Drawing.Point(127, 123)
        Me.ComboBuzzerInput.Name = "ComboBuzzerInput"
        Me.ComboBuzzerInput.Size = New System.Drawing.Size(70, 24)
        Me.ComboBuzzerInput.TabIndex = 14
        '
        'TabPageWS
        '
        Me.TabPageWS.Controls.Add(Me.TxtProductName)
        Me.TabPageWS.Controls.Add(Me.Label33)
        Me.TabPageWS.Controls.Add(Me.Label10)
        Me.TabPageWS.Location = New System.Drawing.Point(4, 25)
        Me.TabPageWS.Name = "TabPageWS"
        Me.TabPageWS.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageWS.Size = New System.Drawing.Size(677, 440)
        Me.TabPageWS.TabIndex = 3
        Me.TabPageWS.Text = "Web Server RS485"
        Me.TabPageWS.UseVisualStyleBackColor = True
        '
        'TxtProductName
        '
        Me.TxtProductName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtProductName.Enabled = False
        Me.TxtProductName.Location = New System.Drawing.Point(14, 64)
        Me.TxtProductName.MaxLength = 32
        Me.TxtProductName.Name = "TxtProductName"
        Me.TxtProductName.Size = New System.Drawing.Size(348, 22)
        Me.TxtProductName.TabIndex = 27
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(11, 45)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(91, 16)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Product name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(372, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Device address is set by DIP Switch on the back of the reader"
        '
        'TabPageTemplates
        '
        Me.TabPageTemplates.Controls.Add(Me.TableLayoutPanel7)
        Me.TabPageTemplates.Location = New System.Drawing.Point(4, 25)
        Me.TabPageTemplates.Name = "TabPageTemplates"
        Me.TabPageTemplates.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTemplates.Size = New System.Drawing.Size(677, 440)
        Me.TabPageTemplates.TabIndex = 4
        Me.TabPageTemplates.Text = "Templates"
        Me.TabPageTemplates.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.ComboBoxTemplates, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.FlowLayoutPanel3, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.TextBoxTemplateDesc, 0, 2)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 3
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(671, 434)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'ComboBoxTemplates
        '
        Me.ComboBoxTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxTemplates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTemplates.FormattingEnabled = True
        Me.ComboBoxTemplates.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxTemplates.Name = "ComboBoxTemplates"
        Me.ComboBoxTemplates.Size = New System.Drawing.Size(665, 24)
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
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 30)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(665, 32)
        Me.FlowLayoutPanel3.TabIndex = 12
        '
        'btnLoadTemplate
        '
        Me.btnLoadTemplate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnLoadTemplate.AutoSize = True
        Me.btnLoadTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnLoadTemplate.Location = New System.Drawing.Point(3, 3)
        Me.btnLoadTemplate.Name = "btnLoadTemplate"
        Me.btnLoadTemplate.Size = New System.Drawing.Size(104, 26)
        Me.btnLoadTemplate.TabIndex = 6
        Me.btnLoadTemplate.Text = "Load template"
        Me.btnLoadTemplate.UseVisualStyleBackColor = True
        '
        'ButtonTemplateNew
        '
        Me.ButtonTemplateNew.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonTemplateNew.AutoSize = True
        Me.ButtonTemplateNew.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonTemplateNew.Location = New System.Drawing.Point(113, 3)
        Me.ButtonTemplateNew.Name = "ButtonTemplateNew"
        Me.ButtonTemplateNew.Size = New System.Drawing.Size(95, 26)
        Me.ButtonTemplateNew.TabIndex = 9
        Me.ButtonTemplateNew.Text = "Save as new"
        Me.ButtonTemplateNew.UseVisualStyleBackColor = True
        '
        'ButtonDeleteTemplate
        '
        Me.ButtonDeleteTemplate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButtonDeleteTemplate.AutoSize = True
        Me.ButtonDeleteTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonDeleteTemplate.Location = New System.Drawing.Point(214, 3)
        Me.ButtonDeleteTemplate.Name = "ButtonDeleteTemplate"
        Me.ButtonDeleteTemplate.Size = New System.Drawing.Size(113, 26)
        Me.ButtonDeleteTemplate.TabIndex = 8
        Me.ButtonDeleteTemplate.Text = "Delete template"
        Me.ButtonDeleteTemplate.UseVisualStyleBackColor = True
        '
        'btnSaveTemplate
        '
        Me.btnSaveTemplate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnSaveTemplate.AutoSize = True
        Me.btnSaveTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSaveTemplate.Location = New System.Drawing.Point(333, 3)
        Me.btnSaveTemplate.Name = "btnSaveTemplate"
        Me.btnSaveTemplate.Size = New System.Drawing.Size(50, 26)
        Me.btnSaveTemplate.TabIndex = 10
        Me.btnSaveTemplate.Text = "Save"
        Me.btnSaveTemplate.UseVisualStyleBackColor = True
        '
        'TextBoxTemplateDesc
        '
        Me.TextBoxTemplateDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxTemplateDesc.Location = New System.Drawing.Point(3, 68)
        Me.TextBoxTemplateDesc.Multiline = True
        Me.TextBoxTemplateDesc.Name = "TextBoxTemplateDesc"
        Me.TextBoxTemplateDesc.Size = New System.Drawing.Size(665, 363)
        Me.TextBoxTemplateDesc.TabIndex = 13
        Me.TextBoxTemplateDesc.Text = "Enter template description here"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.comboPorts, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(715, 590)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 8)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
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
        Me.comboPorts.Location = New System.Drawing.Point(81, 4)
        Me.comboPorts.Margin = New System.Windows.Forms.Padding(4)
        Me.comboPorts.Name = "comboPorts"
        Me.comboPorts.Size = New System.Drawing.Size(136, 24)
        Me.comboPorts.Sorted = True
        Me.comboPorts.TabIndex = 5
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'tmrFirmwareUpdate
        '
        Me.tmrFirmwareUpdate.Interval = 5000
        '
        'comPort
        '
        Me.comPort.DtrEnable = True
        Me.comPort.ReadBufferSize = 2048
        Me.comPort.ReadTimeout = 1000
        Me.comPort.RtsEnable = True
        '
        'frmOSDP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(715, 590)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmOSDP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmOSDP"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tabConfiguration.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.TabControlConfiguration.ResumeLayout(False)
        Me.TabageBasic.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.TrackBarBuzzerLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarRed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel125KHz.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TabPageOSDP.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TabPageWiegand.ResumeLayout(False)
        Me.TabPageWiegand.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.FlowLayoutPanelPINOutput.ResumeLayout(False)
        Me.FlowLayoutPanelPINOutput.PerformLayout()
        Me.FlowLayoutPanelCardOutput.ResumeLayout(False)
        Me.FlowLayoutPanelCardOutput.PerformLayout()
        Me.TabPageWS.ResumeLayout(False)
        Me.TabPageWS.PerformLayout()
        Me.TabPageTemplates.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
