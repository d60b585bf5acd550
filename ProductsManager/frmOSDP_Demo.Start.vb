' Sets up a device configuration form and keeps its serial port list in step with USB plug events.
' The constructor fills the option combo boxes, sets their default choices and binds the card
' Wiegand list. WndProc watches Windows device-change messages: on arrival it reloads the port
' list and reselects the last port, and on removal it runs the connect button's handler to
' disconnect. Both paths rely on comPort, comboPorts and the button's caption.
Imports System.Windows.Forms
Imports DesktopReaderNoBio
Imports MaterialSkin

Partial Public Class frmOSDP_Demo
    Inherits Form

    Private WithEvents ComboBoxCardWiegand As System.Windows.Forms.ComboBox

    Private ReadOnly ProductCode As Integer
    ''' <summary>
    ''' Each entry is shown by its Key, and the combo box exposes its Byte Value. Each value equals
    ''' its label read as decimal (for example, &amp;H22 is 34). "Auto" maps to zero.
    ''' </summary>
    Private ReadOnly CardWiegandList As List(Of KeyValuePair(Of String, Byte)) = New List(Of KeyValuePair(Of String, Byte)) From {
        New KeyValuePair(Of String, Byte)("24", &H18),
        New KeyValuePair(Of String, Byte)("26", &H1A),
        New KeyValuePair(Of String, Byte)("30", &H1E),
        New KeyValuePair(Of String, Byte)("32", &H20),
        New KeyValuePair(Of String, Byte)("34", &H22),
        New KeyValuePair(Of String, Byte)("40", &H28),
        New KeyValuePair(Of String, Byte)("42", &H2A),
        New KeyValuePair(Of String, Byte)("56", &H38),
        New KeyValuePair(Of String, Byte)("58", &H3A),
        New KeyValuePair(Of String, Byte)("Auto", &H0)}

    Private ReadOnly DeviceAddress As Byte() = New Byte(3) {}
    Private ReadOnly DescriptionDefaultText As String = "Enter template description here"

    Private Const WM_DEVICECHANGE As Integer = &H219
    Private Const DBT_DEVICEARRIVAL As Integer = &H8000
    Private Const DBT_DEVICEREMOVE As Integer = &H8004

    ''' <summary>
    ''' The WParam of WM_DEVICECHANGE carries the event code, so it is compared against the arrival
    ''' and removal codes.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_DEVICECHANGE Then
            If m.WParam.ToInt32() = DBT_DEVICEARRIVAL Then
                comboPorts_DropDown(Nothing, Nothing)
                ' After a replug, this reselects the port that was last used. FindStringExact matches
                ' the whole name and returns -1 when no entry has that name, so a missing port
                ' leaves the selection alone.
                Dim portIndex As Integer = comboPorts.FindStringExact(comPort.PortName)
                If portIndex > -1 Then
                    comboPorts.SelectedIndex = portIndex
                End If
            ElseIf m.WParam.ToInt32() = DBT_DEVICEREMOVE Then
                ' The button caption stands for the connection state. The handler runs only while
                ' connected or connecting, and only once the port is no longer open, so it takes
                ' the disconnect path.
                If btnConnectToDevice.Text = "Disconnect device" OrElse btnConnectToDevice.Text = "Cancel" Then
                    If Not comPort.IsOpen Then
                        btnConnectToDevice_Click(m, New EventArgs())
                        MessageBox.Show("Device is disconnected", "Usb device is disconected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
                ' The port list is reloaded after every removal, whether or not a disconnect
                ' happened.
                comboPorts_DropDown(Nothing, Nothing)
            End If
        End If
        ' Every message, device-change ones included, still goes to the base form for default
        ' handling.
        MyBase.WndProc(m)
    End Sub

    Public Sub New(_ProductCode As Integer)
        InitializeComponent()
        ' A ReadOnly field can only be assigned here in the constructor.
        ProductCode = _ProductCode
        Me.Text = frmMain.comboProducts.Text

        ComboBoxMode.SelectedIndex = 0
        ComboBoxEM400.SelectedIndex = 6
        ComboBoxHidCompatible.SelectedIndex = 3
        ComboBoxGreenLevel.Items.Add(0)
        ComboBoxRedLevel.Items.Add(0)
        ComboBoxOSDPAddress.Items.Add(0)
        ComboBoxBuzzerLevel.Items.Add(0)
        ComboHeaderByte.Items.Add("OFF")
        ComboDataFormat.Items.Add("OFF")
        ComboTerminator.Items.Add("OFF")
        ' Index 0 holds 0 or "OFF" and indexes 1 to 255 hold the same number, so an index equals
        ' its value. SelectedIndex 200 below therefore picks 200.
        For i = 1 To 255
            ComboBoxGreenLevel.Items.Add(i)
            ComboBoxRedLevel.Items.Add(i)
            ComboBoxBuzzerLevel.Items.Add(i)
            ComboHeaderByte.Items.Add(i)
            ComboDataFormat.Items.Add(i)
            ComboTerminator.Items.Add(i)
        Next
        ' The address list runs from 0 to 126, so index 1 selects address 1.
        For i = 1 To 126 ''OSDP Address max
            ComboBoxOSDPAddress.Items.Add(i)
        Next
        ComboBoxGreenLevel.SelectedIndex = 200
        ComboBoxRedLevel.SelectedIndex = 200
        ComboBoxBuzzerLevel.SelectedIndex = 200
        ComboBoxOSDPSpeed.SelectedIndex = 2
        ComboBoxOSDPAddress.SelectedIndex = 1
        comboOSDPCodeFormat.SelectedIndex = 0
        ComboOSDPCardDataReport.SelectedIndex = 0
        ComboOSDPReadDirection.SelectedIndex = 0

        ComboBoxWiegandMode.SelectedIndex = 0
        ComboBoxCardWiegand.DataSource = New BindingSource(CardWiegandList, Nothing)
        ComboBoxCardWiegand.DisplayMember = "Key"
        ComboBoxCardWiegand.ValueMember = "Value"
        ' Index 4 in CardWiegandList is the "34" entry, so 34-bit (&H22) is the default.
        ComboBoxCardWiegand.SelectedIndex = 4

        ComboBoxPINWiegand.SelectedIndex = 0
        ComboLEDInput.SelectedIndex = 0
        ComboBuzzerInput.SelectedIndex = 0
        ComboBoxPINLength.SelectedIndex = 4

        ComboBaudRate.SelectedIndex = 0
        ComboHeaderByte.SelectedIndex = 0
        ComboDataFormat.SelectedIndex = 0
        ComboTerminator.SelectedIndex = 0
        ' Product code 79 in the selected device row hides the configuration tab. The tab leaves
        ' the form only now, because the card list above binds its data through the form.
        If CByte(rowSelectedDevice("ProductCode")) = 79 Then
            tabConfiguration.Visible = False
            tabConfiguration.Parent.Controls.Remove(tabConfiguration)
        End If
    End Sub

End Class
