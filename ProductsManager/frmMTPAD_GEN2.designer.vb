Partial Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label31 = New MaterialSkin.Controls.MaterialLabel()
        Me.comboPorts = New System.Windows.Forms.ComboBox()
        Me.lblPassword = New MaterialSkin.Controls.MaterialLabel()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.btnConnectToDevice = New MaterialSkin.Controls.MaterialButton()
        Me.lblConnectionStatus = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialTabSelector1 = New MaterialSkin.Controls.MaterialTabSelector()
        Me.TabDeviceConfiguration = New MaterialSkin.Controls.MaterialTabControl()
        Me.TabpageBasic = New System.Windows.Forms.TabPage()
        Me.tlpConfiguration = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBacklight = New MaterialSkin.Controls.MaterialCheckbox()
        Me.flpConfigButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.ProgressBarConnect = New MaterialSkin.Controls.MaterialProgressBar()
        Me.btnSendConfig = New MaterialSkin.Controls.MaterialButton()
        Me.ButtonLoadFromDevice = New MaterialSkin.Controls.MaterialButton()
        Me.LabelDeviceInfo = New System.Windows.Forms.Label()
        Me.btnCreateConfigCard = New MaterialSkin.Controls.MaterialButton()
        Me.btnEraseConfigCard = New MaterialSkin.Controls.MaterialButton()
        Me.lblUseDesfireCard = New System.Windows.Forms.Label()
        Me.lblUSBReader = New System.Windows.Forms.Label()
        Me.lblAboutDesktopReader = New System.Windows.Forms.Label()
        Me.tlpWiegand = New System.Windows.Forms.TableLayoutPanel()
        Me.lblMifare7to4 = New System.Windows.Forms.Label()
        Me.lblPINLength = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboBoxWiegandMode = New System.Windows.Forms.ComboBox()
        Me.Label13 = New MaterialSkin.Controls.MaterialLabel()
        Me.lblWiegandMode = New MaterialSkin.Controls.MaterialLabel()
        Me.CheckBoxBuzzer = New MaterialSkin.Controls.MaterialCheckbox()
        Me.lblPINOutput = New MaterialSkin.Controls.MaterialLabel()
        Me.Label11 = New MaterialSkin.Controls.MaterialLabel()
        Me.tlpRS485 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboDataFormat = New System.Windows.Forms.ComboBox()
        Me.Label22 = New MaterialSkin.Controls.MaterialLabel()
        Me.LabelPinHeader = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboBaudRate = New System.Windows.Forms.ComboBox()
        Me.LabelCardHeader = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboHeaderByte = New System.Windows.Forms.ComboBox()
        Me.Label19 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboTerminator = New System.Windows.Forms.ComboBox()
        Me.MaterialButton1 = New MaterialSkin.Controls.MaterialButton()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckMifare7to4 = New MaterialSkin.Controls.MaterialCheckbox()
        Me.lblMifare7to4Help = New System.Windows.Forms.Label()
        Me.ComboBoxPINLength = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanelCardOutput = New System.Windows.Forms.FlowLayoutPanel()
        Me.ComboBoxCardWiegand = New System.Windows.Forms.ComboBox()
        Me.LabelParity2 = New System.Windows.Forms.Label()
        Me.LabelCardData = New System.Windows.Forms.Label()
        Me.LabelParity1 = New System.Windows.Forms.Label()
        Me.flpPINOutput = New System.Windows.Forms.FlowLayoutPanel()
        Me.ComboBoxPINWiegand = New System.Windows.Forms.ComboBox()
        Me.LabelParity4 = New System.Windows.Forms.Label()
        Me.LabelPINData = New System.Windows.Forms.Label()
        Me.LabelParity3 = New System.Windows.Forms.Label()
        Me.Label16 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label14 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboLEDInput = New System.Windows.Forms.ComboBox()
        Me.ComboBuzzerInput = New System.Windows.Forms.ComboBox()
        Me.tlpOSDP = New System.Windows.Forms.TableLayoutPanel()
        Me.checkSCBK_D_AlwaysValid = New MaterialSkin.Controls.MaterialCheckbox()
        Me.ComboOSDPReadDirection = New System.Windows.Forms.ComboBox()
        Me.lblSCBKDesc = New System.Windows.Forms.Label()
        Me.ComboOSDPCardDataReport = New System.Windows.Forms.ComboBox()
        Me.comboOSDPCodeFormat = New System.Windows.Forms.ComboBox()
        Me.txtVendorID = New System.Windows.Forms.TextBox()
        Me.Label30 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label29 = New MaterialSkin.Controls.MaterialLabel()
        Me.lblVendorID = New MaterialSkin.Controls.MaterialLabel()
        Me.Label3 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboBoxOSDPAddress = New System.Windows.Forms.ComboBox()
        Me.Label8 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboBoxOSDPSpeed = New System.Windows.Forms.ComboBox()
        Me.Label7 = New MaterialSkin.Controls.MaterialLabel()
        Me.lblSCBKValid = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblBuzzer = New MaterialSkin.Controls.MaterialLabel()
        Me.lbl125KHz = New MaterialSkin.Controls.MaterialLabel()
        Me.lbl13MHz = New MaterialSkin.Controls.MaterialLabel()
        Me.Label28 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label25 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label24 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label23 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label5 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label4 = New MaterialSkin.Controls.MaterialLabel()
        Me.flp125KHz = New System.Windows.Forms.FlowLayoutPanel()
        Me.ComboBox125KHz = New System.Windows.Forms.ComboBox()
        Me.lblBaseFrequency = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboBoxEM400 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New MaterialSkin.Controls.MaterialLabel()
        Me.flpMifare = New System.Windows.Forms.FlowLayoutPanel()
        Me.ComboBoxMifare = New System.Windows.Forms.ComboBox()
        Me.flpMifareEncryption = New System.Windows.Forms.FlowLayoutPanel()
        Me.CheckMifareEncryptionEnable = New MaterialSkin.Controls.MaterialCheckbox()
        Me.ComboEncryptions = New System.Windows.Forms.ComboBox()
        Me.btnSaveNewEncryptionParameters = New MaterialSkin.Controls.MaterialButton()
        Me.btnDeleteSavedEncryption = New MaterialSkin.Controls.MaterialButton()
        Me.btnExportEncryption = New MaterialSkin.Controls.MaterialButton()
        Me.btnImportEncryption = New MaterialSkin.Controls.MaterialButton()
        Me.flpMifareAntenna = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label34 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboMifarePower = New System.Windows.Forms.ComboBox()
        Me.Label39 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label43 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboMifareResidualCarrier = New System.Windows.Forms.ComboBox()
        Me.Label44 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label35 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboMifareGain = New System.Windows.Forms.ComboBox()
        Me.Label41 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label36 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboMifareFreq = New System.Windows.Forms.ComboBox()
        Me.Label42 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label38 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboMifareTreshold = New System.Windows.Forms.ComboBox()
        Me.Label40 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboMifarePhaseTreshold = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.ComboBoxMode = New System.Windows.Forms.ComboBox()
        Me.btnDefaultOSDP = New MaterialSkin.Controls.MaterialButton()
        Me.btnSetWiegandDefaults = New MaterialSkin.Controls.MaterialButton()
        Me.btnSetWS4Defaults = New MaterialSkin.Controls.MaterialButton()
        Me.flpWS4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label33 = New MaterialSkin.Controls.MaterialLabel()
        Me.TxtWS4tName = New System.Windows.Forms.TextBox()
        Me.SliderBuzzer = New MaterialSkin.Controls.MaterialSlider()
        Me.TrackBarGreen = New MaterialSkin.Controls.MaterialSlider()
        Me.TrackBarRed = New MaterialSkin.Controls.MaterialSlider()
        Me.tlpGreen = New System.Windows.Forms.TableLayoutPanel()
        Me.lblGreen = New System.Windows.Forms.Label()
        Me.tlpRed = New System.Windows.Forms.TableLayoutPanel()
        Me.lblRed = New System.Windows.Forms.Label()
        Me.tlpBackcolor = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabDesico = New System.Windows.Forms.TabPage()
        Me.tlpDesicoConfiguration = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.rbDesicoMSB = New System.Windows.Forms.RadioButton()
        Me.rbDesicoLSB = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDesicoDeviceInfo = New System.Windows.Forms.Label()
        Me.btnDesicoConfigure = New MaterialSkin.Controls.MaterialButton()
        Me.cboDesicoDataLength = New System.Windows.Forms.ComboBox()
        Me.lblDesicoDataFormat = New System.Windows.Forms.Label()
        Me.lblDesicoDataLength = New System.Windows.Forms.Label()
        Me.lblDesicoDataOffset = New System.Windows.Forms.Label()
        Me.flpDesicoDataFormat = New System.Windows.Forms.FlowLayoutPanel()
        Me.rbDesicoDataFormatHex = New System.Windows.Forms.RadioButton()
        Me.rbDesicoDataFormatBCD = New System.Windows.Forms.RadioButton()
        Me.cboDesicoDataOffset = New System.Windows.Forms.ComboBox()
        Me.TabPageTemplates = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label17 = New MaterialSkin.Controls.MaterialLabel()
        Me.ComboBoxTemplates = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnLoadTemplate = New MaterialSkin.Controls.MaterialButton()
        Me.ButtonTemplateNew = New MaterialSkin.Controls.MaterialButton()
        Me.ButtonDeleteTemplate = New MaterialSkin.Controls.MaterialButton()
        Me.btnSaveTemplate = New MaterialSkin.Controls.MaterialButton()
        Me.txtTemplateDesc = New System.Windows.Forms.TextBox()
        Me.TabPageSerialNumber = New System.Windows.Forms.TabPage()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.ButtonWriteSerialNumber = New MaterialSkin.Controls.MaterialButton()
        Me.LabelSerialNumberDescription = New MaterialSkin.Controls.MaterialLabel()
        Me.MaskedTextBoxSerialNumber = New System.Windows.Forms.MaskedTextBox()
        Me.LabelSerialNumber = New MaterialSkin.Controls.MaterialLabel()
        Me.TabPagePassword = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelChangePassword = New MaterialSkin.Controls.MaterialLabel()
        Me.LabelNewPassword = New MaterialSkin.Controls.MaterialLabel()
        Me.Label20 = New MaterialSkin.Controls.MaterialLabel()
        Me.TextBoxNewPassword = New System.Windows.Forms.TextBox()
        Me.TextBoxConfirmNewPassword = New System.Windows.Forms.TextBox()
        Me.ButtonChangePassword = New MaterialSkin.Controls.MaterialButton()
        Me.Label9 = New MaterialSkin.Controls.MaterialLabel()
        Me.TextBoxOldPassword = New System.Windows.Forms.TextBox()
        Me.LabelResetPassword = New MaterialSkin.Controls.MaterialLabel()
        Me.ButtonCreateSnFile = New MaterialSkin.Controls.MaterialButton()
        Me.ButtonSendResetKey = New MaterialSkin.Controls.MaterialButton()
        Me.tabFirmwareUpdate = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtManual = New System.Windows.Forms.RichTextBox()
        Me.txtHistory = New System.Windows.Forms.RichTextBox()
        Me.Label21 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label18 = New MaterialSkin.Controls.MaterialLabel()
        Me.lblCounter = New MaterialSkin.Controls.MaterialLabel()
        Me.ProgressBar1 = New MaterialSkin.Controls.MaterialProgressBar()
        Me.comboFirmware = New System.Windows.Forms.ComboBox()
        Me.btnUpdate = New MaterialSkin.Controls.MaterialButton()
        Me.Label2 = New MaterialSkin.Controls.MaterialLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tmrFirmwareUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.comPort = New System.IO.Ports.SerialPort(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tlpMain.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.TabDeviceConfiguration.SuspendLayout()
        Me.TabpageBasic.SuspendLayout()
        Me.tlpConfiguration.SuspendLayout()
        Me.flpConfigButtons.SuspendLayout()
        Me.tlpWiegand.SuspendLayout()
        Me.tlpRS485.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.FlowLayoutPanelCardOutput.SuspendLayout()
        Me.flpPINOutput.SuspendLayout()
        Me.tlpOSDP.SuspendLayout()
        Me.flp125KHz.SuspendLayout()
        Me.flpMifare.SuspendLayout()
        Me.flpMifareEncryption.SuspendLayout()
        Me.flpMifareAntenna.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.flpWS4.SuspendLayout()
        Me.tlpGreen.SuspendLayout()
        Me.tlpRed.SuspendLayout()
        Me.tlpBackcolor.SuspendLayout()
        Me.TabDesico.SuspendLayout()
        Me.tlpDesicoConfiguration.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.flpDesicoDataFormat.SuspendLayout()
        Me.TabPageTemplates.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.TabPageSerialNumber.SuspendLayout()
        Me.TabPagePassword.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.tabFirmwareUpdate.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpMain.Controls.Add(Me.FlowLayoutPanel2, 0, 1)
        Me.tlpMain.Controls.Add(Me.MaterialTabSelector1, 0, 0)
        Me.tlpMain.Controls.Add(Me.TabDeviceConfiguration, 0, 2)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(3, 64)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 3
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Size = New System.Drawing.Size(1052, 683)
        Me.tlpMain.TabIndex = 1
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.Label31)
        Me.FlowLayoutPanel2.Controls.Add(Me.comboPorts)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblPassword)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtPassword)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnConnectToDevice)
        Me.FlowLayoutPanel2.Controls.Add(Me.lblConnectionStatus)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 57)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(1046, 48)
        Me.FlowLayoutPanel2.TabIndex = 10
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label31.AutoSize = True
        Me.Label31.Depth = 0
        Me.Label31.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label31.Location = New System.Drawing.Point(3, 14)
        Me.Label31.Margin = New System.Windows.Forms.Padding(3)
        Me.Label31.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(30, 19)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "Port"
        '
        'comboPorts
        '
        Me.comboPorts.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboPorts.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.comboPorts.DropDownHeight = 174
        Me.comboPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPorts.DropDownWidth = 121
        Me.comboPorts.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.comboPorts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.comboPorts.FormattingEnabled = True
        Me.comboPorts.IntegralHeight = False
        Me.comboPorts.ItemHeight = 17
        Me.comboPorts.Location = New System.Drawing.Point(39, 11)
        Me.comboPorts.Margin = New System.Windows.Forms.Padding(3, 3, 30, 3)
        Me.comboPorts.MaxDropDownItems = 4
        Me.comboPorts.Name = "comboPorts"
        Me.comboPorts.Size = New System.Drawing.Size(137, 25)
        Me.comboPorts.Sorted = True
        Me.comboPorts.TabIndex = 5
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Depth = 0
        Me.lblPassword.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblPassword.Location = New System.Drawing.Point(209, 14)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPassword.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(75, 19)
        Me.lblPassword.TabIndex = 8
        Me.lblPassword.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtPassword.Location = New System.Drawing.Point(290, 13)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 3, 30, 3)
        Me.txtPassword.MaxLength = 6
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(98, 22)
        Me.txtPassword.TabIndex = 7
        Me.txtPassword.Text = "000000"
        '
        'btnConnectToDevice
        '
        Me.btnConnectToDevice.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnConnectToDevice.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConnectToDevice.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        Me.btnConnectToDevice.Depth = 0
        Me.btnConnectToDevice.HighEmphasis = True
        Me.btnConnectToDevice.Icon = Nothing
        Me.btnConnectToDevice.Location = New System.Drawing.Point(423, 6)
        Me.btnConnectToDevice.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.btnConnectToDevice.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnConnectToDevice.Name = "btnConnectToDevice"
        Me.btnConnectToDevice.Size = New System.Drawing.Size(166, 36)
        Me.btnConnectToDevice.TabIndex = 9
        Me.btnConnectToDevice.Text = "Connect to device"
        Me.btnConnectToDevice.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnConnectToDevice.UseAccentColor = False
        Me.btnConnectToDevice.UseVisualStyleBackColor = False
        '
        'lblConnectionStatus
        '
        Me.lblConnectionStatus.AutoSize = True
        Me.lblConnectionStatus.BackColor = System.Drawing.Color.Red
        Me.lblConnectionStatus.Depth = 0
        Me.lblConnectionStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblConnectionStatus.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblConnectionStatus.ForeColor = System.Drawing.Color.White
        Me.lblConnectionStatus.Location = New System.Drawing.Point(597, 3)
        Me.lblConnectionStatus.Margin = New System.Windows.Forms.Padding(3)
        Me.lblConnectionStatus.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblConnectionStatus.Name = "lblConnectionStatus"
        Me.lblConnectionStatus.Size = New System.Drawing.Size(97, 42)
        Me.lblConnectionStatus.TabIndex = 11
        Me.lblConnectionStatus.Text = "Disconnected"
        Me.lblConnectionStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MaterialTabSelector1
        '
        Me.MaterialTabSelector1.BaseTabControl = Me.TabDeviceConfiguration
        Me.MaterialTabSelector1.Depth = 0
        Me.MaterialTabSelector1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MaterialTabSelector1.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MaterialTabSelector1.Location = New System.Drawing.Point(3, 3)
        Me.MaterialTabSelector1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialTabSelector1.Name = "MaterialTabSelector1"
        Me.MaterialTabSelector1.Size = New System.Drawing.Size(1046, 48)
        Me.MaterialTabSelector1.TabIndex = 0
        Me.MaterialTabSelector1.Text = "MaterialTabSelector1"
        '
        'TabDeviceConfiguration
        '
        Me.TabDeviceConfiguration.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabDeviceConfiguration.Controls.Add(Me.TabpageBasic)
        Me.TabDeviceConfiguration.Controls.Add(Me.TabDesico)
        Me.TabDeviceConfiguration.Controls.Add(Me.TabPageTemplates)
        Me.TabDeviceConfiguration.Controls.Add(Me.TabPageSerialNumber)
        Me.TabDeviceConfiguration.Controls.Add(Me.TabPagePassword)
        Me.TabDeviceConfiguration.Controls.Add(Me.tabFirmwareUpdate)
        Me.TabDeviceConfiguration.Depth = 0
        Me.TabDeviceConfiguration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabDeviceConfiguration.Location = New System.Drawing.Point(3, 111)
        Me.TabDeviceConfiguration.MouseState = MaterialSkin.MouseState.HOVER
        Me.TabDeviceConfiguration.Multiline = True
        Me.TabDeviceConfiguration.Name = "TabDeviceConfiguration"
        Me.TabDeviceConfiguration.SelectedIndex = 0
        Me.TabDeviceConfiguration.Size = New System.Drawing.Size(1046, 569)
        Me.TabDeviceConfiguration.TabIndex = 11
        '
        'TabpageBasic
        '
        Me.TabpageBasic.AutoScroll = True
        Me.TabpageBasic.BackColor = System.Drawing.Color.White
        Me.TabpageBasic.Controls.Add(Me.tlpConfiguration)
        Me.TabpageBasic.Location = New System.Drawing.Point(4, 28)
        Me.TabpageBasic.Name = "TabpageBasic"
        Me.TabpageBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.TabpageBasic.Size = New System.Drawing.Size(1038, 537)
        Me.TabpageBasic.TabIndex = 0
        Me.TabpageBasic.Text = "Configuration"
        '
        'tlpConfiguration
        '
        Me.tlpConfiguration.AutoScroll = True
        Me.tlpConfiguration.AutoSize = True
        Me.tlpConfiguration.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpConfiguration.BackColor = System.Drawing.Color.White
        Me.tlpConfiguration.ColumnCount = 3
        Me.tlpConfiguration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.tlpConfiguration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpConfiguration.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpConfiguration.Controls.Add(Me.CheckBacklight, 2, 3)
        Me.tlpConfiguration.Controls.Add(Me.flpConfigButtons, 0, 11)
        Me.tlpConfiguration.Controls.Add(Me.tlpWiegand, 0, 9)
        Me.tlpConfiguration.Controls.Add(Me.tlpOSDP, 0, 8)
        Me.tlpConfiguration.Controls.Add(Me.lblBuzzer, 1, 6)
        Me.tlpConfiguration.Controls.Add(Me.lbl125KHz, 1, 2)
        Me.tlpConfiguration.Controls.Add(Me.lbl13MHz, 1, 1)
        Me.tlpConfiguration.Controls.Add(Me.Label28, 0, 6)
        Me.tlpConfiguration.Controls.Add(Me.Label25, 0, 5)
        Me.tlpConfiguration.Controls.Add(Me.Label24, 0, 4)
        Me.tlpConfiguration.Controls.Add(Me.Label23, 0, 3)
        Me.tlpConfiguration.Controls.Add(Me.Label5, 0, 1)
        Me.tlpConfiguration.Controls.Add(Me.Label4, 0, 0)
        Me.tlpConfiguration.Controls.Add(Me.flp125KHz, 2, 2)
        Me.tlpConfiguration.Controls.Add(Me.flpMifare, 2, 1)
        Me.tlpConfiguration.Controls.Add(Me.flpMifareAntenna, 0, 7)
        Me.tlpConfiguration.Controls.Add(Me.FlowLayoutPanel4, 1, 0)
        Me.tlpConfiguration.Controls.Add(Me.flpWS4, 0, 10)
        Me.tlpConfiguration.Controls.Add(Me.SliderBuzzer, 2, 6)
        Me.tlpConfiguration.Controls.Add(Me.TrackBarGreen, 2, 4)
        Me.tlpConfiguration.Controls.Add(Me.TrackBarRed, 2, 5)
        Me.tlpConfiguration.Controls.Add(Me.tlpGreen, 1, 4)
        Me.tlpConfiguration.Controls.Add(Me.tlpRed, 1, 5)
        Me.tlpConfiguration.Controls.Add(Me.tlpBackcolor, 1, 3)
        Me.tlpConfiguration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpConfiguration.Location = New System.Drawing.Point(3, 3)
        Me.tlpConfiguration.Margin = New System.Windows.Forms.Padding(3, 3, 30, 3)
        Me.tlpConfiguration.Name = "tlpConfiguration"
        Me.tlpConfiguration.RowCount = 12
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpConfiguration.Size = New System.Drawing.Size(1032, 531)
        Me.tlpConfiguration.TabIndex = 0
        '
        'CheckBacklight
        '
        Me.CheckBacklight.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBacklight.Checked = True
        Me.CheckBacklight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBacklight.Depth = 0
        Me.CheckBacklight.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBacklight.Location = New System.Drawing.Point(171, 259)
        Me.CheckBacklight.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBacklight.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.CheckBacklight.MouseState = MaterialSkin.MouseState.HOVER
        Me.CheckBacklight.Name = "CheckBacklight"
        Me.CheckBacklight.Ripple = True
        Me.CheckBacklight.Size = New System.Drawing.Size(35, 37)
        Me.CheckBacklight.TabIndex = 23
        Me.CheckBacklight.UseVisualStyleBackColor = True
        '
        'flpConfigButtons
        '
        Me.flpConfigButtons.AutoSize = True
        Me.flpConfigButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpConfigButtons.BackColor = System.Drawing.Color.Transparent
        Me.tlpConfiguration.SetColumnSpan(Me.flpConfigButtons, 3)
        Me.flpConfigButtons.Controls.Add(Me.ProgressBarConnect)
        Me.flpConfigButtons.Controls.Add(Me.btnSendConfig)
        Me.flpConfigButtons.Controls.Add(Me.ButtonLoadFromDevice)
        Me.flpConfigButtons.Controls.Add(Me.LabelDeviceInfo)
        Me.flpConfigButtons.Controls.Add(Me.btnCreateConfigCard)
        Me.flpConfigButtons.Controls.Add(Me.btnEraseConfigCard)
        Me.flpConfigButtons.Controls.Add(Me.lblUseDesfireCard)
        Me.flpConfigButtons.Controls.Add(Me.lblUSBReader)
        Me.flpConfigButtons.Controls.Add(Me.lblAboutDesktopReader)
        Me.flpConfigButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpConfigButtons.Location = New System.Drawing.Point(3, 1199)
        Me.flpConfigButtons.Name = "flpConfigButtons"
        Me.flpConfigButtons.Size = New System.Drawing.Size(1026, 101)
        Me.flpConfigButtons.TabIndex = 10
        '
        'ProgressBarConnect
        '
        Me.ProgressBarConnect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ProgressBarConnect.Depth = 0
        Me.flpConfigButtons.SetFlowBreak(Me.ProgressBarConnect, True)
        Me.ProgressBarConnect.Location = New System.Drawing.Point(5, 4)
        Me.ProgressBarConnect.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.ProgressBarConnect.MouseState = MaterialSkin.MouseState.HOVER
        Me.ProgressBarConnect.Name = "ProgressBarConnect"
        Me.ProgressBarConnect.Size = New System.Drawing.Size(1014, 5)
        Me.ProgressBarConnect.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarConnect.TabIndex = 10
        '
        'btnSendConfig
        '
        Me.btnSendConfig.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSendConfig.BackColor = System.Drawing.Color.White
        Me.btnSendConfig.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        Me.btnSendConfig.Depth = 0
        Me.btnSendConfig.HighEmphasis = True
        Me.btnSendConfig.Icon = Nothing
        Me.btnSendConfig.Location = New System.Drawing.Point(5, 17)
        Me.btnSendConfig.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnSendConfig.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnSendConfig.Name = "btnSendConfig"
        Me.btnSendConfig.Size = New System.Drawing.Size(155, 36)
        Me.btnSendConfig.TabIndex = 14
        Me.btnSendConfig.Text = "Configure device"
        Me.btnSendConfig.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnSendConfig.UseAccentColor = False
        Me.btnSendConfig.UseVisualStyleBackColor = False
        '
        'ButtonLoadFromDevice
        '
        Me.ButtonLoadFromDevice.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonLoadFromDevice.BackColor = System.Drawing.Color.White
        Me.ButtonLoadFromDevice.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        Me.ButtonLoadFromDevice.Depth = 0
        Me.ButtonLoadFromDevice.HighEmphasis = True
        Me.ButtonLoadFromDevice.Icon = Nothing
        Me.ButtonLoadFromDevice.Location = New System.Drawing.Point(170, 17)
        Me.ButtonLoadFromDevice.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.ButtonLoadFromDevice.MouseState = MaterialSkin.MouseState.HOVER
        Me.ButtonLoadFromDevice.Name = "ButtonLoadFromDevice"
        Me.ButtonLoadFromDevice.Size = New System.Drawing.Size(176, 36)
        Me.ButtonLoadFromDevice.TabIndex = 13
        Me.ButtonLoadFromDevice.Text = "Load configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from device"
        Me.ToolTip1.SetToolTip(Me.ButtonLoadFromDevice, "Password and Mifare encryption settings will not be loaded!")
        Me.ButtonLoadFromDevice.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.ButtonLoadFromDevice.UseAccentColor = False
        Me.ButtonLoadFromDevice.UseVisualStyleBackColor = False
        '
        'LabelDeviceInfo
        '
        Me.LabelDeviceInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelDeviceInfo.AutoSize = True
        Me.LabelDeviceInfo.BackColor = System.Drawing.Color.White
        Me.flpConfigButtons.SetFlowBreak(Me.LabelDeviceInfo, True)
        Me.LabelDeviceInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelDeviceInfo.ForeColor = System.Drawing.Color.Black
        Me.LabelDeviceInfo.Location = New System.Drawing.Point(356, 23)
        Me.LabelDeviceInfo.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LabelDeviceInfo.Name = "LabelDeviceInfo"
        Me.LabelDeviceInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.LabelDeviceInfo.Size = New System.Drawing.Size(22, 23)
        Me.LabelDeviceInfo.TabIndex = 12
        Me.LabelDeviceInfo.Text = "0"
        Me.LabelDeviceInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCreateConfigCard
        '
        Me.btnCreateConfigCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCreateConfigCard.BackColor = System.Drawing.Color.White
        Me.btnCreateConfigCard.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        Me.btnCreateConfigCard.Depth = 0
        Me.btnCreateConfigCard.HighEmphasis = True
        Me.btnCreateConfigCard.Icon = Nothing
        Me.btnCreateConfigCard.Location = New System.Drawing.Point(5, 61)
        Me.btnCreateConfigCard.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnCreateConfigCard.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnCreateConfigCard.Name = "btnCreateConfigCard"
        Me.btnCreateConfigCard.Size = New System.Drawing.Size(236, 36)
        Me.btnCreateConfigCard.TabIndex = 15
        Me.btnCreateConfigCard.Text = "Create Configuration card"
        Me.btnCreateConfigCard.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnCreateConfigCard.UseAccentColor = False
        Me.btnCreateConfigCard.UseVisualStyleBackColor = False
        '
        'btnEraseConfigCard
        '
        Me.btnEraseConfigCard.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEraseConfigCard.BackColor = System.Drawing.Color.White
        Me.btnEraseConfigCard.Density = MaterialSkin.Controls.MaterialButton.MaterialButtonDensity.Default
        Me.btnEraseConfigCard.Depth = 0
        Me.btnEraseConfigCard.HighEmphasis = True
        Me.btnEraseConfigCard.Icon = Nothing
        Me.btnEraseConfigCard.Location = New System.Drawing.Point(251, 61)
        Me.btnEraseConfigCard.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnEraseConfigCard.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnEraseConfigCard.Name = "btnEraseConfigCard"
        Me.btnEraseConfigCard.Size = New System.Drawing.Size(108, 36)
        Me.btnEraseConfigCard.TabIndex = 32
        Me.btnEraseConfigCard.Text = "Erase card"
        Me.btnEraseConfigCard.Type = MaterialSkin.Controls.MaterialButton.MaterialButtonType.Contained
        Me.btnEraseConfigCard.UseAccentColor = False
        Me.btnEraseConfigCard.UseVisualStyleBackColor = False
        '
        'lblUseDesfireCard
        '
        Me.lblUseDesfireCard.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUseDesfireCard.AutoSize = True
        Me.lblUseDesfireCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblUseDesfireCard.Location = New System.Drawing.Point(368, 69)
        Me.lblUseDesfireCard.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUseDesfireCard.Name = "lblUseDesfireCard"
        Me.lblUseDesfireCard.Size = New System.Drawing.Size(176, 20)
        Me.lblUseDesfireCard.TabIndex = 31
        Me.lblUseDesfireCard.Text = "Use Mifare Desfire card"
        Me.lblUseDesfireCard.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUSBReader
        '
        Me.lblUSBReader.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUSBReader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUSBReader.Location = New System.Drawing.Point(552, 59)
        Me.lblUSBReader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUSBReader.Name = "lblUSBReader"
        Me.lblUSBReader.Size = New System.Drawing.Size(43, 39)
        Me.lblUSBReader.TabIndex = 29
        '
        'lblAboutDesktopReader
        '
        Me.lblAboutDesktopReader.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAboutDesktopReader.AutoSize = True
        Me.lblAboutDesktopReader.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblAboutDesktopReader.Location = New System.Drawing.Point(603, 69)
        Me.lblAboutDesktopReader.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAboutDesktopReader.Name = "lblAboutDesktopReader"
        Me.lblAboutDesktopReader.Size = New System.Drawing.Size(57, 20)
        Me.lblAboutDesktopReader.TabIndex = 30
        Me.lblAboutDesktopReader.Text = "Label1"
        Me.lblAboutDesktopReader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpWiegand
        '
        Me.tlpWiegand.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpWiegand.AutoSize = True
        Me.tlpWiegand.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpWiegand.BackColor = System.Drawing.Color.White
        Me.tlpWiegand.ColumnCount = 2
        Me.tlpConfiguration.SetColumnSpan(Me.tlpWiegand, 3)
        Me.tlpWiegand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpWiegand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpWiegand.Controls.Add(Me.lblMifare7to4, 0, 2)
        Me.tlpWiegand.Controls.Add(Me.lblPINLength, 0, 4)
        Me.tlpWiegand.Controls.Add(Me.ComboBoxWiegandMode, 1, 0)
        Me.tlpWiegand.Controls.Add(Me.Label13, 0, 5)
        Me.tlpWiegand.Controls.Add(Me.lblWiegandMode, 0, 0)
        Me.tlpWiegand.Controls.Add(Me.CheckBoxBuzzer, 1, 5)
        Me.tlpWiegand.Controls.Add(Me.lblPINOutput, 0, 3)
        Me.tlpWiegand.Controls.Add(Me.Label11, 0, 1)
        Me.tlpWiegand.Controls.Add(Me.tlpRS485, 0, 8)
        Me.tlpWiegand.Controls.Add(Me.TableLayoutPanel8, 1, 2)
        Me.tlpWiegand.Controls.Add(Me.ComboBoxPINLength, 1, 4)
        Me.tlpWiegand.Controls.Add(Me.FlowLayoutPanelCardOutput, 1, 1)
        Me.tlpWiegand.Controls.Add(Me.flpPINOutput, 1, 3)
        Me.tlpWiegand.Controls.Add(Me.Label16, 0, 7)
        Me.tlpWiegand.Controls.Add(Me.Label14, 0, 6)
        Me.tlpWiegand.Controls.Add(Me.ComboLEDInput, 1, 7)
        Me.tlpWiegand.Controls.Add(Me.ComboBuzzerInput, 1, 6)
        Me.tlpWiegand.Location = New System.Drawing.Point(3, 784)
        Me.tlpWiegand.Name = "tlpWiegand"
        Me.tlpWiegand.RowCount = 9
        Me.tlpWiegand.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpWiegand.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpWiegand.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpWiegand.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpWiegand.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpWiegand.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpWiegand.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpWiegand.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpWiegand.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpWiegand.Size = New System.Drawing.Size(1026, 375)
        Me.tlpWiegand.TabIndex = 0
        '
        'lblMifare7to4
        '
        Me.lblMifare7to4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMifare7to4.AutoSize = True
        Me.lblMifare7to4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblMifare7to4.Location = New System.Drawing.Point(3, 81)
        Me.lblMifare7to4.Name = "lblMifare7to4"
        Me.lblMifare7to4.Size = New System.Drawing.Size(211, 20)
        Me.lblMifare7to4.TabIndex = 31
        Me.lblMifare7to4.Text = "Mifare 7 to 4 byte conversion"
        '
        'lblPINLength
        '
        Me.lblPINLength.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPINLength.AutoSize = True
        Me.lblPINLength.Depth = 0
        Me.lblPINLength.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblPINLength.Location = New System.Drawing.Point(3, 157)
        Me.lblPINLength.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblPINLength.Name = "lblPINLength"
        Me.lblPINLength.Size = New System.Drawing.Size(74, 19)
        Me.lblPINLength.TabIndex = 5
        Me.lblPINLength.Text = "PIN length"
        '
        'ComboBoxWiegandMode
        '
        Me.ComboBoxWiegandMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxWiegandMode.DisplayMember = "Key"
        Me.ComboBoxWiegandMode.DropDownHeight = 174
        Me.ComboBoxWiegandMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxWiegandMode.DropDownWidth = 172
        Me.ComboBoxWiegandMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxWiegandMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboBoxWiegandMode.FormattingEnabled = True
        Me.ComboBoxWiegandMode.IntegralHeight = False
        Me.ComboBoxWiegandMode.ItemHeight = 16
        Me.ComboBoxWiegandMode.Items.AddRange(New Object() {"Standard", "EWS PIN or Card", "EWS PIN and Card"})
        Me.ComboBoxWiegandMode.Location = New System.Drawing.Point(220, 3)
        Me.ComboBoxWiegandMode.MaxDropDownItems = 4
        Me.ComboBoxWiegandMode.Name = "ComboBoxWiegandMode"
        Me.ComboBoxWiegandMode.Size = New System.Drawing.Size(196, 24)
        Me.ComboBoxWiegandMode.TabIndex = 11
        Me.ComboBoxWiegandMode.ValueMember = "Value"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Depth = 0
        Me.Label13.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label13.Location = New System.Drawing.Point(3, 191)
        Me.Label13.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 19)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Buzzer ON"
        '
        'lblWiegandMode
        '
        Me.lblWiegandMode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblWiegandMode.AutoSize = True
        Me.lblWiegandMode.Depth = 0
        Me.lblWiegandMode.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblWiegandMode.Location = New System.Drawing.Point(3, 5)
        Me.lblWiegandMode.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblWiegandMode.Name = "lblWiegandMode"
        Me.lblWiegandMode.Size = New System.Drawing.Size(41, 19)
        Me.lblWiegandMode.TabIndex = 7
        Me.lblWiegandMode.Text = "Mode"
        '
        'CheckBoxBuzzer
        '
        Me.CheckBoxBuzzer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CheckBoxBuzzer.AutoSize = True
        Me.CheckBoxBuzzer.Depth = 0
        Me.CheckBoxBuzzer.Location = New System.Drawing.Point(217, 182)
        Me.CheckBoxBuzzer.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckBoxBuzzer.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.CheckBoxBuzzer.MouseState = MaterialSkin.MouseState.HOVER
        Me.CheckBoxBuzzer.Name = "CheckBoxBuzzer"
        Me.CheckBoxBuzzer.Ripple = True
        Me.CheckBoxBuzzer.Size = New System.Drawing.Size(35, 37)
        Me.CheckBoxBuzzer.TabIndex = 15
        Me.CheckBoxBuzzer.UseVisualStyleBackColor = True
        '
        'lblPINOutput
        '
        Me.lblPINOutput.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPINOutput.AutoSize = True
        Me.lblPINOutput.Depth = 0
        Me.lblPINOutput.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblPINOutput.Location = New System.Drawing.Point(3, 124)
        Me.lblPINOutput.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblPINOutput.Name = "lblPINOutput"
        Me.lblPINOutput.Size = New System.Drawing.Size(76, 19)
        Me.lblPINOutput.TabIndex = 2
        Me.lblPINOutput.Text = "PIN output"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Depth = 0
        Me.Label11.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label11.Location = New System.Drawing.Point(3, 38)
        Me.Label11.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 19)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Card output"
        '
        'tlpRS485
        '
        Me.tlpRS485.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpRS485.AutoSize = True
        Me.tlpRS485.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tlpRS485.BackColor = System.Drawing.Color.White
        Me.tlpRS485.ColumnCount = 4
        Me.tlpWiegand.SetColumnSpan(Me.tlpRS485, 2)
        Me.tlpRS485.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpRS485.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRS485.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpRS485.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRS485.Controls.Add(Me.ComboDataFormat, 1, 2)
        Me.tlpRS485.Controls.Add(Me.Label22, 0, 1)
        Me.tlpRS485.Controls.Add(Me.LabelPinHeader, 0, 2)
        Me.tlpRS485.Controls.Add(Me.ComboBaudRate, 1, 1)
        Me.tlpRS485.Controls.Add(Me.LabelCardHeader, 2, 1)
        Me.tlpRS485.Controls.Add(Me.ComboHeaderByte, 3, 1)
        Me.tlpRS485.Controls.Add(Me.Label19, 2, 2)
        Me.tlpRS485.Controls.Add(Me.ComboTerminator, 3, 2)
        Me.tlpRS485.Controls.Add(Me.MaterialButton1, 0, 0)
        Me.tlpRS485.Location = New System.Drawing.Point(3, 282)
        Me.tlpRS485.Name = "tlpRS485"
        Me.tlpRS485.RowCount = 3
        Me.tlpRS485.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpRS485.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpRS485.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpRS485.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRS485.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpRS485.Size = New System.Drawing.Size(1020, 90)
        Me.tlpRS485.TabIndex = 30
        '
        'ComboDataFormat
        '
        Me.ComboDataFormat.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ComboDataFormat.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboDataFormat.DropDownHeight = 174
        Me.ComboDataFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDataFormat.DropDownWidth = 121
        Me.ComboDataFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDataFormat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboDataFormat.FormattingEnabled = True
        Me.ComboDataFormat.IntegralHeight = False
        Me.ComboDataFormat.ItemHeight = 16
        Me.ComboDataFormat.Location = New System.Drawing.Point(121, 63)
        Me.ComboDataFormat.MaxDropDownItems = 4
        Me.ComboDataFormat.Name = "ComboDataFormat"
        Me.ComboDataFormat.Size = New System.Drawing.Size(138, 24)
        Me.ComboDataFormat.TabIndex = 28
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.Depth = 0
        Me.Label22.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Label22.Location = New System.Drawing.Point(3, 35)
        Me.Label22.MouseState = MaterialSkin.MouseState.HOVER
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(69, 19)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Baud rate"
        '
        'LabelPinHeader
        '
        Me.LabelPinHeader.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelPinHeader.AutoSize = True
        Me.LabelPinHeader.Depth = 0
        Me.LabelPinHeader.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelPinHeader.Location = New System.Drawing.Point(3, 65)
        Me.LabelPinHeader.MouseState = MaterialSkin.MouseState.HOVER
        Me.LabelPinHeader.Name = "LabelPinHeader"
        Me.LabelPinHeader.Size = New System.Drawing.Size(112, 19)
        Me.LabelPinHeader.TabIndex = 22
        Me.LabelPinHeader.Text = "Pin Header byte"
        '
        'ComboBaudRate
        '
        Me.ComboBaudRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBaudRate.DropDownHeight = 174
        Me.ComboBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBaudRate.DropDownWidth = 121
        Me.ComboBaudRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBaudRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ComboBaudRate.FormattingEnabled = True
        Me.ComboBaudRate.IntegralHeight = False
        Me.ComboBaudRate.ItemHeight = 16
        Me.ComboBaudRate.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.ComboBaudRate.Location = New System.Drawing.Point(121, 33)
        Me.ComboBaudRate.MaxDropDownItems = 4
        Me.ComboBaudRate.Name = "ComboBaudRate"
        Me.ComboBaudRate.Size = New System.Drawing.Size(138, 24)
        Me.ComboBaudRate.TabIndex = 26
        '
        'LabelCardHeader
        '
        Me.LabelCardHeader.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelCardHeader.AutoSize = True
        Me.LabelCardHeader.Depth = 0
        Me.LabelCardHeader.Font = New System.Drawing.Font("Roboto", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelCardHeader.Location = New System.Drawing.Point(508, 35)
        Me.LabelCardHeader.MouseState = MaterialSkin.MouseState.HOVER
        Me.LabelCardHeader.Name = "LabelCardHeader"
        Me.LabelCardHeader.Size = New System.Drawing.Size(122, 19)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
