<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmISDE_R1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmISDE_R1))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtManual = New System.Windows.Forms.RichTextBox()
        Me.txtHistory = New System.Windows.Forms.RichTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCounter = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.comboFirmware = New System.Windows.Forms.ComboBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabConfiguration = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.ProgressBarConnect = New System.Windows.Forms.ProgressBar()
        Me.btnSendConfig = New System.Windows.Forms.Button()
        Me.ButtonLoadFromDevice = New System.Windows.Forms.Button()
        Me.ButtonDefaultConfiguration = New System.Windows.Forms.Button()
        Me.LabelDeviceInfo = New System.Windows.Forms.Label()
        Me.TabControlConfiguration = New System.Windows.Forms.TabControl()
        Me.TabPageSettings = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelComSpeedParameters = New System.Windows.Forms.Label()
        Me.LabelComSpeedIndex = New System.Windows.Forms.Label()
        Me.ComboBoxDeviceAddress = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBoxComSpeedIndex = New System.Windows.Forms.ComboBox()
        Me.ComboBoxComSpeedParameters = New System.Windows.Forms.ComboBox()
        Me.TabPageTemplates = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.ComboBoxTemplates = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnLoadTemplate = New System.Windows.Forms.Button()
        Me.ButtonTemplateNew = New System.Windows.Forms.Button()
        Me.ButtonDeleteTemplate = New System.Windows.Forms.Button()
        Me.btnSaveTemplate = New System.Windows.Forms.Button()
        Me.TextBoxTemplateDesc = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboPorts = New System.Windows.Forms.ComboBox()
        Me.btnConnectToDevice = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.tmrFirmwareUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.comPort = New System.IO.Ports.SerialPort(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tabConfiguration.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TabControlConfiguration.SuspendLayout()
        Me.TabPageSettings.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TabPageTemplates.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(709, 422)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tabConfiguration)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(4, 44)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(701, 374)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(693, 345)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Firmware update"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.45454!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.54546!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtManual, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.txtHistory, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 0, 1)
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
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(685, 337)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'txtManual
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtManual, 2)
        Me.txtManual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtManual.Location = New System.Drawing.Point(358, 55)
        Me.txtManual.Name = "txtManual"
        Me.txtManual.Size = New System.Drawing.Size(324, 243)
        Me.txtManual.TabIndex = 14
        Me.txtManual.Text = ""
        '
        'txtHistory
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtHistory, 2)
        Me.txtHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHistory.Location = New System.Drawing.Point(3, 55)
        Me.txtHistory.Name = "txtHistory"
        Me.txtHistory.Size = New System.Drawing.Size(349, 243)
        Me.txtHistory.TabIndex = 13
        Me.txtHistory.Text = ""
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Location = New System.Drawing.Point(442, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Firmware upload manual"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label3, 2)
        Me.Label3.Location = New System.Drawing.Point(126, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Revision history"
        '
        'lblCounter
        '
        Me.lblCounter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCounter.AutoSize = True
        Me.lblCounter.Location = New System.Drawing.Point(636, 311)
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
        Me.ProgressBar1.Location = New System.Drawing.Point(128, 305)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(500, 28)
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
        Me.comboFirmware.Size = New System.Drawing.Size(121, 24)
        Me.comboFirmware.TabIndex = 7
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnUpdate.AutoSize = True
        Me.btnUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUpdate.Location = New System.Drawing.Point(4, 306)
        Me.btnUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(116, 26)
        Me.btnUpdate.TabIndex = 8
        Me.btnUpdate.Text = "Update firmware"
        Me.btnUpdate.UseVisualStyleBackColor = True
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
        Me.tabConfiguration.Size = New System.Drawing.Size(693, 348)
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
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(685, 340)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.ProgressBarConnect)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSendConfig)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButtonLoadFromDevice)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButtonDefaultConfiguration)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelDeviceInfo)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 303)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(679, 34)
        Me.FlowLayoutPanel1.TabIndex = 10
        '
        'ProgressBarConnect
        '
        Me.ProgressBarConnect.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ProgressBarConnect.Location = New System.Drawing.Point(4, 5)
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
        Me.btnSendConfig.Location = New System.Drawing.Point(109, 4)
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
        Me.ButtonLoadFromDevice.Location = New System.Drawing.Point(236, 4)
        Me.ButtonLoadFromDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonLoadFromDevice.Name = "ButtonLoadFromDevice"
        Me.ButtonLoadFromDevice.Size = New System.Drawing.Size(201, 26)
        Me.ButtonLoadFromDevice.TabIndex = 13
        Me.ButtonLoadFromDevice.Text = "Load configuration from device"
        Me.ButtonLoadFromDevice.UseVisualStyleBackColor = True
        '
        'ButtonDefaultConfiguration
        '
        Me.ButtonDefaultConfiguration.Location = New System.Drawing.Point(444, 3)
        Me.ButtonDefaultConfiguration.Name = "ButtonDefaultConfiguration"
        Me.ButtonDefaultConfiguration.Size = New System.Drawing.Size(153, 26)
        Me.ButtonDefaultConfiguration.TabIndex = 15
        Me.ButtonDefaultConfiguration.Text = "Default Configuration"
        Me.ButtonDefaultConfiguration.UseVisualStyleBackColor = True
        '
        'LabelDeviceInfo
        '
        Me.LabelDeviceInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelDeviceInfo.AutoSize = True
        Me.FlowLayoutPanel1.SetFlowBreak(Me.LabelDeviceInfo, True)
        Me.LabelDeviceInfo.Location = New System.Drawing.Point(604, 9)
        Me.LabelDeviceInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDeviceInfo.Name = "LabelDeviceInfo"
        Me.LabelDeviceInfo.Size = New System.Drawing.Size(15, 16)
        Me.LabelDeviceInfo.TabIndex = 12
        Me.LabelDeviceInfo.Text = "0"
        '
        'TabControlConfiguration
        '
        Me.TabControlConfiguration.Controls.Add(Me.TabPageSettings)
        Me.TabControlConfiguration.Controls.Add(Me.TabPageTemplates)
        Me.TabControlConfiguration.Location = New System.Drawing.Point(3, 3)
        Me.TabControlConfiguration.Name = "TabControlConfiguration"
        Me.TabControlConfiguration.SelectedIndex = 0
        Me.TabControlConfiguration.Size = New System.Drawing.Size(679, 291)
        Me.TabControlConfiguration.TabIndex = 11
        '
        'TabPageSettings
        '
        Me.TabPageSettings.Controls.Add(Me.TableLayoutPanel5)
        Me.TabPageSettings.Location = New System.Drawing.Point(4, 25)
        Me.TabPageSettings.Name = "TabPageSettings"
        Me.TabPageSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSettings.Size = New System.Drawing.Size(671, 262)
        Me.TabPageSettings.TabIndex = 1
        Me.TabPageSettings.Text = "Settings"
        Me.TabPageSettings.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel5.Controls.Add(Me.LabelComSpeedParameters, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.LabelComSpeedIndex, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.ComboBoxDeviceAddress, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.ComboBoxComSpeedIndex, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.ComboBoxComSpeedParameters, 1, 2)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 6
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(665, 256)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'LabelComSpeedParameters
        '
        Me.LabelComSpeedParameters.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelComSpeedParameters.AutoSize = True
        Me.LabelComSpeedParameters.Location = New System.Drawing.Point(3, 67)
        Me.LabelComSpeedParameters.Name = "LabelComSpeedParameters"
        Me.LabelComSpeedParameters.Size = New System.Drawing.Size(153, 16)
        Me.LabelComSpeedParameters.TabIndex = 24
        Me.LabelComSpeedParameters.Text = "Com Speed Parameters"
        '
        'LabelComSpeedIndex
        '
        Me.LabelComSpeedIndex.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.LabelComSpeedIndex.AutoSize = True
        Me.LabelComSpeedIndex.Location = New System.Drawing.Point(3, 37)
        Me.LabelComSpeedIndex.Name = "LabelComSpeedIndex"
        Me.LabelComSpeedIndex.Size = New System.Drawing.Size(115, 16)
        Me.LabelComSpeedIndex.TabIndex = 22
        Me.LabelComSpeedIndex.Text = "Com Speed Index"
        '
        'ComboBoxDeviceAddress
        '
        Me.ComboBoxDeviceAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxDeviceAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxDeviceAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDeviceAddress.FormattingEnabled = True
        Me.ComboBoxDeviceAddress.Location = New System.Drawing.Point(162, 3)
        Me.ComboBoxDeviceAddress.Name = "ComboBoxDeviceAddress"
        Me.ComboBoxDeviceAddress.Size = New System.Drawing.Size(113, 24)
        Me.ComboBoxDeviceAddress.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Device address"
        '
        'ComboBoxComSpeedIndex
        '
        Me.ComboBoxComSpeedIndex.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxComSpeedIndex.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxComSpeedIndex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxComSpeedIndex.FormattingEnabled = True
        Me.ComboBoxComSpeedIndex.Items.AddRange(New Object() {"600", "1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.ComboBoxComSpeedIndex.Location = New System.Drawing.Point(162, 33)
        Me.ComboBoxComSpeedIndex.Name = "ComboBoxComSpeedIndex"
        Me.ComboBoxComSpeedIndex.Size = New System.Drawing.Size(113, 24)
        Me.ComboBoxComSpeedIndex.TabIndex = 25
        '
        'ComboBoxComSpeedParameters
        '
        Me.ComboBoxComSpeedParameters.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxComSpeedParameters.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBoxComSpeedParameters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxComSpeedParameters.FormattingEnabled = True
        Me.ComboBoxComSpeedParameters.Location = New System.Drawing.Point(162, 63)
        Me.ComboBoxComSpeedParameters.Name = "ComboBoxComSpeedParameters"
        Me.ComboBoxComSpeedParameters.Size = New System.Drawing.Size(268, 24)
        Me.ComboBoxComSpeedParameters.TabIndex = 26
        '
        'TabPageTemplates
        '
        Me.TabPageTemplates.Controls.Add(Me.TableLayoutPanel7)
        Me.TabPageTemplates.Location = New System.Drawing.Point(4, 25)
        Me.TabPageTemplates.Name = "TabPageTemplates"
        Me.TabPageTemplates.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTemplates.Size = New System.Drawing.Size(671, 262)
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
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(665, 256)
        Me.TableLayoutPanel7.TabIndex = 0
        '
        'ComboBoxTemplates
        '
        Me.ComboBoxTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxTemplates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTemplates.FormattingEnabled = True
        Me.ComboBoxTemplates.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxTemplates.Name = "ComboBoxTemplates"
        Me.ComboBoxTemplates.Size = New System.Drawing.Size(659, 24)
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
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 33)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(659, 32)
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
        Me.TextBoxTemplateDesc.Location = New System.Drawing.Point(3, 71)
        Me.TextBoxTemplateDesc.Multiline = True
        Me.TextBoxTemplateDesc.Name = "TextBoxTemplateDesc"
        Me.TextBoxTemplateDesc.Size = New System.Drawing.Size(659, 182)
        Me.TextBoxTemplateDesc.TabIndex = 13
        Me.TextBoxTemplateDesc.Text = "Enter template description here"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel2.Controls.Add(Me.comboPorts)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnConnectToDevice)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(703, 34)
        Me.FlowLayoutPanel2.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Serial port"
        '
        'comboPorts
        '
        Me.comboPorts.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPorts.FormattingEnabled = True
        Me.comboPorts.Location = New System.Drawing.Point(81, 6)
        Me.comboPorts.Margin = New System.Windows.Forms.Padding(4)
        Me.comboPorts.Name = "comboPorts"
        Me.comboPorts.Size = New System.Drawing.Size(136, 24)
        Me.comboPorts.Sorted = True
        Me.comboPorts.TabIndex = 5
        '
        'btnConnectToDevice
        '
        Me.btnConnectToDevice.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnConnectToDevice.AutoSize = True
        Me.btnConnectToDevice.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConnectToDevice.Location = New System.Drawing.Point(225, 4)
        Me.btnConnectToDevice.Margin = New System.Windows.Forms.Padding(4)
        Me.btnConnectToDevice.Name = "btnConnectToDevice"
        Me.btnConnectToDevice.Size = New System.Drawing.Size(125, 26)
        Me.btnConnectToDevice.TabIndex = 9
        Me.btnConnectToDevice.Text = "Connect to device"
        Me.btnConnectToDevice.UseVisualStyleBackColor = True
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
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frmISDE_R1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 422)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmISDE_R1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMTPAD_GEN2"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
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
        Me.TabPageSettings.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TabPageTemplates.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents comboPorts As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrFirmwareUpdate As System.Windows.Forms.Timer
    Friend WithEvents comPort As System.IO.Ports.SerialPort
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblCounter As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents comboFirmware As System.Windows.Forms.ComboBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tabConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnConnectToDevice As System.Windows.Forms.Button
    Friend WithEvents ProgressBarConnect As System.Windows.Forms.ProgressBar
    Friend WithEvents btnSendConfig As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadFromDevice As System.Windows.Forms.Button
    Friend WithEvents ButtonDefaultConfiguration As System.Windows.Forms.Button
    Friend WithEvents LabelDeviceInfo As System.Windows.Forms.Label
    Friend WithEvents TabControlConfiguration As System.Windows.Forms.TabControl
    Friend WithEvents TabPageSettings As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LabelComSpeedParameters As System.Windows.Forms.Label
    Friend WithEvents LabelComSpeedIndex As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPageTemplates As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ComboBoxTemplates As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnLoadTemplate As System.Windows.Forms.Button
    Friend WithEvents ButtonTemplateNew As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteTemplate As System.Windows.Forms.Button
    Friend WithEvents btnSaveTemplate As System.Windows.Forms.Button
    Friend WithEvents TextBoxTemplateDesc As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxComSpeedIndex As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxComSpeedParameters As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxDeviceAddress As System.Windows.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtHistory As System.Windows.Forms.RichTextBox
    Friend WithEvents txtManual As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
