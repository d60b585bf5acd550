' Sets up the configuration form for one reader product and keeps its serial number in two linked
' forms. The constructor reads the product row's comma-separated Options, builds the mode list
' from them, and hides the controls the product lacks. It then binds the option lists declared
' here to their combos. The Load handler picks the product folder, loads the manual, history,
' firmware versions, ports and templates, applies defaults for the first mode present, and only
' then attaches the shared event handlers. SerialNumber and SerialNumberBytes set each other, so
' the text and the packed four bytes stay in step, while WndProc refreshes the port list and drops
' a stale connection when Windows reports a device arriving or leaving.
Partial Public Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

    ''' <summary>
    ''' Text shown for each Wiegand length choice; the byte equals the number in the text, except
    ''' "Auto", which maps to 0.
    ''' </summary>
    Friend CardWiegandList As New List(Of KeyValuePair(Of String, Byte))({
        New KeyValuePair(Of String, Byte)("24", 24),
        New KeyValuePair(Of String, Byte)("26", 26),
        New KeyValuePair(Of String, Byte)("30", 30),
        New KeyValuePair(Of String, Byte)("32", 32),
        New KeyValuePair(Of String, Byte)("34", 34),
        New KeyValuePair(Of String, Byte)("37", 37),
        New KeyValuePair(Of String, Byte)("40", 40),
        New KeyValuePair(Of String, Byte)("42", 42),
        New KeyValuePair(Of String, Byte)("48", 48),
        New KeyValuePair(Of String, Byte)("50", 50),
        New KeyValuePair(Of String, Byte)("56", 56),
        New KeyValuePair(Of String, Byte)("58", 58),
        New KeyValuePair(Of String, Byte)("64", 64),
        New KeyValuePair(Of String, Byte)("66", 66),
        New KeyValuePair(Of String, Byte)("Auto", 0)})

    ''' <summary>
    ''' Filled in New from the product Options with fixed bytes OSDP 0, WS4 1 and Wiegand 2; a
    ''' product with none of these options gets an empty mode combo.
    ''' </summary>
    Private Modes As New List(Of KeyValuePair(Of String, Byte))
    Private DeviceAddress(3) As Byte
    Private disableUsbNotification As Boolean = False
    Private DescriptionDefaultText As String = "Enter template description here"
    Private connectToDeviceText As String = "Connect to device"

    Private _serialNumber As String = String.Empty
    Private _serialNumberBytes(3) As Byte

    Private lastConnectionError As Integer = 0

    ''' <summary>
    ''' In this list and the three below, the byte is the item's position in the list and the text
    ''' is only what the combo shows.
    ''' </summary>
    Friend TxAmp As New List(Of KeyValuePair(Of String, Byte))({
        New KeyValuePair(Of String, Byte)("4.90", 0),
        New KeyValuePair(Of String, Byte)("4.75", 1),
        New KeyValuePair(Of String, Byte)("4.50", 2),
        New KeyValuePair(Of String, Byte)("4.00", 3)})

    Friend TxResidualCarrier As New List(Of KeyValuePair(Of String, Byte))({
        New KeyValuePair(Of String, Byte)("99", 0),
        New KeyValuePair(Of String, Byte)("98", 1),
        New KeyValuePair(Of String, Byte)("96", 2),
        New KeyValuePair(Of String, Byte)("94", 3),
        New KeyValuePair(Of String, Byte)("91", 4),
        New KeyValuePair(Of String, Byte)("89", 5),
        New KeyValuePair(Of String, Byte)("87", 6),
        New KeyValuePair(Of String, Byte)("86", 7),
        New KeyValuePair(Of String, Byte)("85", 8),
        New KeyValuePair(Of String, Byte)("84", 9),
        New KeyValuePair(Of String, Byte)("83", 10),
        New KeyValuePair(Of String, Byte)("82", 11),
        New KeyValuePair(Of String, Byte)("81", 12),
        New KeyValuePair(Of String, Byte)("80", 13),
        New KeyValuePair(Of String, Byte)("79", 14),
        New KeyValuePair(Of String, Byte)("78", 15),
        New KeyValuePair(Of String, Byte)("77", 16),
        New KeyValuePair(Of String, Byte)("76", 17),
        New KeyValuePair(Of String, Byte)("75", 18),
        New KeyValuePair(Of String, Byte)("74", 19),
        New KeyValuePair(Of String, Byte)("72", 20),
        New KeyValuePair(Of String, Byte)("70", 21),
        New KeyValuePair(Of String, Byte)("68", 22),
        New KeyValuePair(Of String, Byte)("65", 23),
        New KeyValuePair(Of String, Byte)("60", 24),
        New KeyValuePair(Of String, Byte)("55", 25),
        New KeyValuePair(Of String, Byte)("50", 26),
        New KeyValuePair(Of String, Byte)("45", 27),
        New KeyValuePair(Of String, Byte)("40", 28),
        New KeyValuePair(Of String, Byte)("35", 29),
        New KeyValuePair(Of String, Byte)("30", 30),
        New KeyValuePair(Of String, Byte)("25", 31)})

    Friend RxGain As New List(Of KeyValuePair(Of String, Byte))({
        New KeyValuePair(Of String, Byte)("30", 0),
        New KeyValuePair(Of String, Byte)("40", 1),
        New KeyValuePair(Of String, Byte)("50", 2),
        New KeyValuePair(Of String, Byte)("60", 3)})

    Friend RxCutoffFreq As New List(Of KeyValuePair(Of String, Byte))({
        New KeyValuePair(Of String, Byte)("40", 0),
        New KeyValuePair(Of String, Byte)("80", 1),
        New KeyValuePair(Of String, Byte)("160", 2),
        New KeyValuePair(Of String, Byte)("270", 3)})

    ''' <summary>
    ''' Read by frmShowSettings. Those of this product hold a combo's items with the item index
    ''' as the byte, since makeSettingsArray stores SelectedIndex; they are filled in New. The
    ''' others stay empty, as this product has no such values.
    ''' </summary>
    Friend Reader13MHzCard As New List(Of KeyValuePair(Of String, Byte))
    Friend Reader125KHzCard As New List(Of KeyValuePair(Of String, Byte))
    Friend EMFrequency As New List(Of KeyValuePair(Of String, Byte))
    Friend OSDPSpeeds As New List(Of KeyValuePair(Of String, Byte))
    Friend OSDPAddresses As New List(Of KeyValuePair(Of String, Byte))
    Friend RS485BaudRates As New List(Of KeyValuePair(Of String, Byte))
    Friend BLEPowersBitwards As New List(Of KeyValuePair(Of String, Byte))
    Friend BLEPowersXPR As New List(Of KeyValuePair(Of String, Byte))
    Friend BarcodeSymbology As New List(Of KeyValuePair(Of String, Byte))
    Friend QRModes As New List(Of KeyValuePair(Of String, Byte))
    Friend PINSiteCodesSize As New List(Of KeyValuePair(Of String, Byte))
    Friend QRWiegandList As New List(Of KeyValuePair(Of String, Byte))

    ''' <summary>
    ''' Each item's text paired with its index.
    ''' </summary>
    Private Function ComboItemsList(combo As ComboBox) As IEnumerable(Of KeyValuePair(Of String, Byte))
        ' AddRange enumerates this at once, so each list captures the combo items present at that
        ' call. CByte throws OverflowException past index 255, so a combo with more than 256 items
        ' cannot be passed here.
        Return combo.Items.Cast(Of Object).Select(Function(item, index) New KeyValuePair(Of String, Byte)(item.ToString, CByte(index)))
    End Function

    Private USBReader As New DesktopReaderNoBio.Reader
    Private systemIdentifier As String = "4E5E5020E16A751A"
    Private ApplicationIDString As String = "585052"
    Private AppID As Byte() = {88, 80, 82}
    Private FileID As Byte = 0

    ''' <summary>
    ''' Setting this also updates the masked text box and the byte form, and SerialNumberBytes sets
    ''' this property back. _serialNumber is updated before the bytes are set, so the loop stops as
    ''' soon as the string formatted from the bytes equals the stored value.
    ''' </summary>
    Private Property SerialNumber As String
        Get
            Return _serialNumber
        End Get
        Set(value As String)
            If value <> _serialNumber Then
                _serialNumber = value
                MaskedTextBoxSerialNumber.Text = value
                SerialNumberBytes = ConvertStringToSerialNumberBytes(value)
            End If
        End Set
    End Property

    Private Property SerialNumberBytes As Byte()
        Get
            Return _serialNumberBytes
        End Get
        Set(value As Byte())
            ' Equals on an array compares references, so any newly built array passes this check
            ' even when its contents match.
            If Not value.Equals(_serialNumberBytes) Then
                _serialNumberBytes = value
                ' Bytes 3 and 2 pack year (top 7 bits of byte 3), month (low bit of byte 3 above
                ' the top 3 bits of byte 2) and day (low 5 bits of byte 2). Byte shifts drop the
                ' bits that leave the byte, which does the masking. Example: bytes 0x00, 0x2A,
                ' 0x45, 0x32 give year 25, month 2, day 5.
                Dim year As Byte = value(3) >> 1
                Dim month As Byte = ((value(3) << 7) >> 4) Or (value(2) >> 5)
                Dim day As Byte = (value(2) << 3) >> 3
                ' Bytes 0 and 1 form a big-endian 16-bit number; in the example above, 0x00 and
                ' 0x2A give 42, so the string becomes 25-02-05-00042.
                Dim number As Integer = CInt(value(0)) << 8 Or value(1)
                SerialNumber = String.Format("{0}-{1}-{2}-{3}", year.ToString("00"), month.ToString("00"), day.ToString("00"), number.ToString("00000"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Handles Windows device-change messages unless disableUsbNotification is set; every message,
    ''' handled or not, still goes to the base WndProc at the end.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If Not disableUsbNotification AndAlso m.Msg = WM_DEVICECHANGE Then
            If m.WParam.ToInt32() = DBT_DEVICEARRIVAL Then
                ' A new device may add a serial port, so the port list is rebuilt the same way as
                ' when the user opens the drop-down.
                comboPorts_DropDown(Nothing, Nothing)
            ElseIf m.WParam.ToInt32() = DBT_DEVICEREMOVE Then
                ' The button text marks a live or pending connection. If the port has closed under
                ' it, the click handler is run to tear the connection down before the state
                ' display is reset.
                If btnConnectToDevice.Text = "Disconnect device" OrElse btnConnectToDevice.Text = "Cancel" Then
                    If Not comPort.IsOpen Then
                        btnConnectToDevice_Click(m, New EventArgs())
                        DisplayConnectionState(False)
                    End If
                End If
                ' The port list is rebuilt after a removal whatever the connection state.
                comboPorts_DropDown(Nothing, Nothing)
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Builds the form for one product row, which must hold ProductCode, Name and Options columns;
    ''' each Options check below tests for an exact comma-separated entry.
    ''' </summary>
    Public Sub New(ByVal _rowProduct As DataRow)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ProductCode = _rowProduct("ProductCode")
        ReaderName = _rowProduct("Name").ToString

        Text = String.Format("{0}   {1} {2}", frmMain.comboProducts.Text, OEM.SoftwareName, My.Application.Info.Version)

        Options = Split(_rowProduct("Options").ToString(), ",")

        ' The byte stays fixed per protocol, so it does not change when an earlier mode is absent
        ' and the list positions shift.
        If Options.Contains("OSDP") Then Modes.Add(New KeyValuePair(Of String, Byte)("OSDP", 0))

        If Options.Contains("WS4") Then Modes.Add(New KeyValuePair(Of String, Byte)("WS4", 1))

        If Options.Contains("Wiegand") Then
            If Options.Contains("RS485") Then
                Modes.Add(New KeyValuePair(Of String, Byte)("Wiegand, RS485", 2))
            Else
                Modes.Add(New KeyValuePair(Of String, Byte)("Wiegand", 2))
            End If
        End If

        ComboBoxMode.DataSource = New BindingSource(Modes, Nothing)

        ' Without the 13.5MHz option the Mifare combo still gets a selection before its controls
        ' are hidden, so the value read from it is defined.
        If Not Options.Contains("13.5MHz") Then
            ComboBoxMifare.SelectedIndex = 0

            flpMifare.Visible = False
            lbl13MHz.Visible = False
            lblMifare7to4.Visible = False
            CheckMifare7to4.Visible = False
            lblMifare7to4Help.Visible = False
            btnCreateConfigCard.Visible = False
        End If

        If Not Options.Contains("125KHz") Then
            ComboBox125KHz.SelectedIndex = 0

            flp125KHz.Visible = False
        End If

        ' Default radio settings: index 1 is 4.75, index 18 is 75, gain index 2 is 50 and cutoff
        ' index 2 is 160, as listed in the fields above.
        ComboMifarePower.DataSource = New BindingSource(TxAmp, Nothing)
        ComboMifarePower.SelectedIndex = 1

        ComboMifareResidualCarrier.DataSource = New BindingSource(TxResidualCarrier, Nothing)
        ComboMifareResidualCarrier.SelectedIndex = 18

        ComboMifareGain.DataSource = New BindingSource(RxGain, Nothing)
        ComboMifareGain.SelectedIndex = 2

        ComboMifareFreq.DataSource = New BindingSource(RxCutoffFreq, Nothing)
        ComboMifareFreq.SelectedIndex = 2

        ' Both threshold combos hold 0 to 15, so the selected index equals the value.
        For i = 0 To 15
            ComboMifareTreshold.Items.Add(i)
            ComboMifarePhaseTreshold.Items.Add(i)
        Next

        ComboMifareTreshold.SelectedIndex = 5
        ComboMifarePhaseTreshold.SelectedIndex = 12

        ' Fills 127 addresses, 0 to 126. This must happen before OSDPAddresses copies the combo
        ' items below, or that list would miss them.
        For i = 0 To 126
            ComboBoxOSDPAddress.Items.Add(i)
        Next

        ' These copies are taken once here; later changes to these combos' items are not reflected
        ' in the lists.
        Reader13MHzCard.AddRange(ComboItemsList(ComboBoxMifare))
        Reader125KHzCard.AddRange(ComboItemsList(ComboBox125KHz))
        EMFrequency.AddRange(ComboItemsList(ComboBoxEM400))
        OSDPSpeeds.AddRange(ComboItemsList(ComboBoxOSDPSpeed))
        OSDPAddresses.AddRange(ComboItemsList(ComboBoxOSDPAddress))
        RS485BaudRates.AddRange(ComboItemsList(ComboBaudRate))

        If Not Options.Contains("OSDP") Then
            btnDefaultOSDP.Visible = False
        End If

        ' Without EWS the PIN Wiegand combo is limited to 4, 6 and 8; a product that also lacks
        ' Keypad hides the whole PIN output block in the next check.
        If Not Options.Contains("EWS") Then
            lblWiegandMode.Visible = False
            ComboBoxWiegandMode.Visible = False
            lblPINLength.Visible = False
            ComboBoxPINLength.Visible = False
            ComboBoxPINWiegand.Items.Clear()
            ComboBoxPINWiegand.Items.AddRange({4, 6, 8})
        End If

        If Not Options.Contains("Keypad") Then
            lblWiegandMode.Visible = False
            ComboBoxWiegandMode.Visible = False
            lblPINOutput.Visible = False
            lblPINLength.Visible = False
            ComboBoxPINLength.Visible = False
            flpPINOutput.Visible = False
        End If

        ' Key is shown and Value is read, so choosing "Auto" yields 0.
        ComboBoxCardWiegand.DataSource = New BindingSource(CardWiegandList, Nothing)
        ComboBoxCardWiegand.DisplayMember = "Key"
        ComboBoxCardWiegand.ValueMember = "Value"

        tlpRS485.Visible = Options.Contains("RS485")

        ' Index 0 is OFF and each later index equals its number, 1 to 255.
        ComboHeaderByte.Items.Add("OFF")
        ComboDataFormat.Items.Add("OFF")
        ComboTerminator.Items.Add("OFF")
        For i = 1 To 255
            ComboHeaderByte.Items.Add(i)
            ComboDataFormat.Items.Add(i)
            ComboTerminator.Items.Add(i)
        Next

        If Not Options.Contains("Wiegand") Then btnSetWiegandDefaults.Visible = False
        If Not Options.Contains("WS4") Then btnSetWS4Defaults.Visible = False
        ' The serial number tab is kept only when OEM.Production is set.
        If Not OEM.Production Then TabDeviceConfiguration.TabPages.Remove(TabPageSerialNumber)

        ' The default serial number is today's date in yy-MM-dd form followed by number 00000;
        ' setting it also fills the byte form.
        Dim str As String = String.Format("{0:yy-MM-dd}", Date.Now)

        SerialNumber = str + "-00000"

        ' The folder is created if missing so the file search below does not fail; each matching
        ' file is listed by name without its extension.
        If Not IO.Directory.Exists(EncryptDir) Then
            IO.Directory.CreateDirectory(EncryptDir)
        End If

        ' Display all files with extension defined in modConstants
        For Each File In IO.Directory.GetFiles(String.Format("{0}\", EncryptDir), String.Format("*.{0}", EncryptExtension), IO.SearchOption.TopDirectoryOnly)
            ComboEncryptions.Items.Add(IO.Path.GetFileNameWithoutExtension(File))
        Next

    End Sub

    ''' <summary>
    ''' Runs after the constructor, so Options, ProductCode and ReaderName are already set when the
    ''' folder and defaults are chosen.
    ''' </summary>
    Private Sub frmDisplayModule_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' A missing Manual.rtf or History.txt is reported, and the steps after it still run. Any
        ' other failure skips every later step in its block; the code after Catch still runs.
        Try

            Select Case ReaderName
                ' This reader uses the Alvinex folder and tab; every other reader loses the
                ' Alvinex tab.
                Case "LPDO20"
                    TabDeviceConfiguration.TabPages.Remove(TabpageBasic)
                    TabDeviceConfiguration.TabPages.Remove(TabPageTemplates)
                    TabDeviceConfiguration.TabPages.Remove(TabPagePassword)
                    TabDeviceConfiguration.TabPages.Remove(TabPageSerialNumber)
                    ' ProductFolder ends with a backslash, which the Manual.rtf and History.txt
                    ' paths below rely on.
                    ProductFolder = String.Format("{0}\Products\{1} - Alvinex\", My.Application.Info.DirectoryPath, ProductCode)
                    cboDesicoDataOffset.SelectedIndex = 0
                    cboDesicoDataLength.SelectedIndex = 3
                    lblPassword.Visible = False
                    txtPassword.Visible = False
                    btnCreateConfigCard.Visible = False
                    lblUseDesfireCard.Visible = False
                    lblUSBReader.Visible = False
                    lblAboutDesktopReader.Visible = False
                Case Else
                    TabDeviceConfiguration.TabPages.Remove(TabDesico)
                    ProductFolder = String.Format("{0}\Products\{1}\", My.Application.Info.DirectoryPath, ProductCode)
            End Select

            ' Initialize the manual
            txtManual.LoadFile(String.Format("{0}Manual.rtf", ProductFolder))
            txtHistory.LoadFile(String.Format("{0}History.txt", ProductFolder), RichTextBoxStreamType.PlainText)
        Catch err As Exception
            MsgBox(err.Message)
        End Try
        Try

            For Each sFile In IO.Directory.GetFiles(String.Format("{0}", ProductFolder), String.Format("p{0}_v*.xhc", ProductCode), IO.SearchOption.TopDirectoryOnly)
                ' The version is the text after the last "v" in the full path with .xhc removed,
                ' so p12_v1.3.xhc is listed as 1.3.
                comboFirmware.Items.Add(Replace(Split(sFile, "v").Last, ".xhc", ""))
            Next

            ' Load all the available COM ports to the combo port
            comboPorts_DropDown(Nothing, Nothing)

            ' Select the first port on the list
            If comboPorts.Items.Count > 0 Then comboPorts.SelectedIndex = 0

            loadTemplates()

            ' General defaults are applied first, then those of one mode, chosen in the order
            ' OSDP, Wiegand, WS4; the numbers passed match the mode bytes set in New.
            SetDefaultsAll()

            If Options.Contains("OSDP") Then
                SetDefaults(0)
            ElseIf Options.Contains("Wiegand") Then
                SetDefaults(2)
            ElseIf Options.Contains("WS4") Then
                SetDefaults(1)
            End If

        Catch err As Exception
            MsgBox(err.Message)
        End Try

        ' Each colour channel is the track bar value times 5, so a value of 20 gives 100; the
        ' combined back colour mixes the red and green values.
        tlpGreen.BackColor = Color.FromArgb(0, (TrackBarGreen.Value * 5), 0)
        tlpRed.BackColor = Color.FromArgb((TrackBarRed.Value * 5), 0, 0)
        tlpBackcolor.BackColor = System.Drawing.Color.FromArgb(TrackBarRed.Value * 5, TrackBarGreen.Value * 5, 0)

        ' These are attached after the defaults above, so the selections made during setup do not
        ' reach the handler through these subscriptions. The LED input combo shares the card
        ' Wiegand handler.
        AddHandler ComboBoxCardWiegand.SelectedIndexChanged, AddressOf ComboBoxCardWiegand_SelectedIndexChanged
        AddHandler ComboLEDInput.SelectedIndexChanged, AddressOf ComboBoxCardWiegand_SelectedIndexChanged

        ' Every combo listed here shares one mouse wheel handler.
        AddHandler comboPorts.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBoxMode.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBoxMifare.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboEncryptions.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBox125KHz.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBoxEM400.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBoxOSDPSpeed.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBoxOSDPAddress.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler comboOSDPCodeFormat.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboOSDPCardDataReport.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboOSDPReadDirection.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBoxWiegandMode.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBoxCardWiegand.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBoxPINWiegand.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBoxPINLength.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBuzzerInput.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboLEDInput.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboBaudRate.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboHeaderByte.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboDataFormat.MouseWheel, AddressOf ComboBox_MouseWheel
        AddHandler ComboTerminator.MouseWheel, AddressOf ComboBox_MouseWheel

        AddHandler USBReader.USBEvent, AddressOf USBEventHandler

        EnableControl(USBReader.AttachedDevice)

    End Sub

End Class
