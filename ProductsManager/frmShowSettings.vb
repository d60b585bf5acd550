' Turns a flat settings byte array read from a reader into a readable, labelled text report and
' shows it in the form's text box. The constructor decodes each fixed byte offset, bit field or
' multi-byte run in turn. It uses the parent form's lookup lists, and shared lists such as
' Interfaces and MifareModes, to turn stored codes back into display names. Data flows only one
' way, from bytes to one string assigned at the end, and nothing here changes the settings. The
' concept text is passed in and shown unchanged.
Imports System.Text


Public Class frmShowSettings
    ''' <summary>
    ''' Members take the values 0, 1 and 2 in declaration order, and the stored Wiegand mode byte is
    ''' turned into one of these names, so reordering them changes what is shown. A byte with no
    ''' matching member gives no name.
    ''' </summary>
    Friend Enum WiegandModes
        Standard
        EWS_PIN_Or_Card
        EWS_PIN_And_Card
    End Enum

    ''' <summary>
    ''' SettingList must hold at least 279 bytes because offset 278 is read. Each Find returns the
    ''' default item when no entry matches the stored code, so an unknown code shows an empty name
    ''' instead of failing.
    ''' </summary>
    Sub New(frmX As frmMTPAD_GEN2, SettingList() As Byte, concept As String)
        ' This call is required by the designer.
        InitializeComponent()
        Text = My.Resources.LoadConfigReader
        btnLoadSettings.Text = My.Resources.ImportThisSettings
        btnCancel.Text = My.Resources.frmLogin_btnCancel_Text
        ' Add any initialization after the InitializeComponent() call.
        Dim Setings As String = "*** General settings ***"
        Setings &= $"{vbCrLf}Mode: {Interfaces.Find(Function(kvp) kvp.Value = SettingList(0)).Key}"
        Setings &= $"{vbCrLf}13.5 MHZ reading: {frmX.Reader13MHzCard.Find(Function(kvp) kvp.Value = SettingList(1)).Key}"
        Setings &= $"{vbCrLf}125 KHZ reading: {frmX.Reader125KHzCard.Find(Function(kvp) kvp.Value = SettingList(2)).Key}"
        ' Maps a 0-255 byte to a percentage as byte*2\5, for example 250 gives 100 % and 128 gives
        ' 51 %.
        Setings &= $"{vbCrLf}Red intensity: {CInt(SettingList(3)) * 2 \ 5} %"
        Setings &= $"{vbCrLf}Green intensity: {CInt(SettingList(4)) * 2 \ 5} %"
        Setings &= $"{vbCrLf}Buzzer volume: {CInt(SettingList(5)) * 2 \ 5} %"
        Setings &= $"{vbCrLf}Backlight: {If(SettingList(6) = 0, "OFF", "ON")}"
        Setings &= $"{vbCrLf}EM Base frequency: {frmX.EMFrequency.Find(Function(kvp) kvp.Value = SettingList(7)).Key} KHz"
        Setings &= $"{vbCrLf}HID 125 KHz Base frequency: {frmX.EMFrequency.Find(Function(kvp) kvp.Value = SettingList(8)).Key} KHz"
        ' Byte 15 is a flag byte. Bits 0-7 drive the eight lines that follow, and a set bit picks
        ' the second option. For example, 0x05 gives MSB first for 13.5, LSB first for 125 KHz and
        ' rejects config cards.
        Setings &= $"{vbCrLf}13.5 KHz Bytes order: {If((SettingList(15) And 1) = 0, "LSB first", "MSB first")}"
        Setings &= $"{vbCrLf}125 KHz Bytes order: {If((SettingList(15) And 2) = 0, "LSB first", "MSB first")}"
        ' Shows True or False directly rather than a Yes/No word.
        Setings &= $"{vbCrLf}Reject config card: {(SettingList(15) And 4) = 4}"
        Setings &= $"{vbCrLf}Barcode Bytes order: {If((SettingList(15) And 8) = 0, "LSB first", "MSB first")}"
        Setings &= $"{vbCrLf}{My.Resources.AcceptRandomID}: {If((SettingList(15) And &H10) = 0, "No", "Yes")}"
        Setings &= $"{vbCrLf}{My.Resources.ReverseIDBytes32}: {If((SettingList(15) And 32) = 0, "No", "Yes")}"
        Setings &= $"{vbCrLf}{My.Resources.CutExtraBits}: {If((SettingList(15) And 64) = 0, My.Resources.Left, My.Resources.Right)}"
        Setings &= $"{vbCrLf}{My.Resources.CustomEncryptionDecoding}: {If((SettingList(15) And 128) = 0, My.Resources.Binary, My.Resources.DecimalX)}"
        Setings &= $"{vbCrLf}Blue intensity: {CInt(SettingList(16)) * 2 \ 5} %"
        ' The BLE power table depends on the mobile ID provider byte. Only the value registered
        ' for "Bitwards" selects that table, and any other provider uses the other one.
        Select Case SettingList(258) = MobileIDProviders.Find(Function(x) x.Key = "Bitwards").Value
            Case True : Setings &= $"{vbCrLf}BLE Power: {frmX.BLEPowersBitwards.Find(Function(kvp) kvp.Value = SettingList(17)).Key}"
            Case Else : Setings &= $"{vbCrLf}BLE Power: {frmX.BLEPowersXPR.Find(Function(kvp) kvp.Value = SettingList(17)).Key}"
        End Select
        Setings &= $"{vbCrLf}Barcode symbology: {frmX.BarcodeSymbology.Find(Function(kvp) kvp.Value = SettingList(18)).Key}"
        Setings &= $"{vbCrLf}Barcode mode: {frmX.QRModes.Find(Function(kvp) kvp.Value = SettingList(19)).Key}"
        ' In byte 20, bits 0 and 1 are inverted, so a clear bit means encryption is enabled. Bits
        ' 2-7 read Yes when set. For example, 0x01 shows DESFire "No" and Classic "Yes".
        Setings &= $"{vbCrLf}Enable DESFire encryption: {If((SettingList(20) And 1) = 0, "Yes", "No")}"
        Setings &= $"{vbCrLf}Enable Mifare Classic encryption: {If((SettingList(20) And 2) = 0, "Yes", "No")}"
        Setings &= $"{vbCrLf}Cancel if AID is not in MAD: {If((SettingList(20) And 4) = 0, "N0", "Yes")}"
        Setings &= $"{vbCrLf}Reverse Mobile ID (BLE) bytes: {If((SettingList(20) And 8) = 0, "N0", "Yes")}"
        Setings &= $"{vbCrLf}Reject 32 bit CSN: {If((SettingList(20) And 16) = 0, "N0", "Yes")}"
        Setings &= $"{vbCrLf}Reject 56 bit CSN: {If((SettingList(20) And 32) = 0, "N0", "Yes")}"
        Setings &= $"{vbCrLf}Send CSN if card is not encrypted: {If((SettingList(20) And 64) = 0, "N0", "Yes")}"
        Setings &= $"{vbCrLf}LED control: {If((SettingList(20) And 128) = 0, "Red and Green LED inputs", "Green LED input")}"
        Setings &= $"{vbCrLf}Mifare security mode: {MifareModes.Find(Function(kvp) kvp.Value = SettingList(21)).Key}"
        ' Byte 22 packs two fields: the top two bits are the Tx power code and the low five bits
        ' are the residual carrier. For example, 0xC5 gives codes 3 and 5.
        Setings &= $"{vbCrLf}Mifare Tx power: {frmX.TxAmp.Find(Function(kvp) kvp.Value = SettingList(22) >> 6).Key} V"
        Setings &= $"{vbCrLf}Mifare Residual carrier: {frmX.TxResidualCarrier.Find(Function(kvp) kvp.Value = (SettingList(22) And 31)).Key}"
        ' Byte 23 holds the gain in bits 0-1 and the cutoff frequency in bits 2-3. For example,
        ' 0x0E gives gain code 2 and cutoff code 3.
        Setings &= $"{vbCrLf}Mifare Gain: {frmX.RxGain.Find(Function(kvp) kvp.Value = (SettingList(23) And 3)).Key}"
        Setings &= $"{vbCrLf}Mifare Rx Cutoff freq: {frmX.RxCutoffFreq.Find(Function(kvp) kvp.Value = ((SettingList(23) >> 2) And 3)).Key}"
        ' Byte 24 splits into nibbles: the high nibble is the threshold and the low nibble is the
        ' phase threshold. For example, 0x7A gives 7 and 10.
        Setings &= $"{vbCrLf}Mifare Treshold: {CByte(SettingList(24) >> 4)}"
        Setings &= $"{vbCrLf}Mifare Phase Treshold: {SettingList(24) And &HF}"
        Setings &= $"{vbCrLf}Bluetooth: {If(SettingList(25) = 0, "OFF", "ON")}"
        ' Bytes 27-28 are shown as four hex digits in stored order, so bytes 0x12, 0x34 give
        ' "1234".
        Setings &= $"{vbCrLf}Mifare Classic AID: {Replace(BitConverter.ToString(SettingList, 27, 2), "-", "")}"
        ' Bytes 29-30 are read as an unsigned 16-bit value in the machine's byte order. On
        ' little-endian hardware, 0x10, 0x00 gives 16.
        Setings &= $"{vbCrLf}QR Offset : {BitConverter.ToUInt16(SettingList, 29)}"
        Setings &= $"{vbCrLf}QR Length: {SettingList(31)}"
        ' Pairing vbCrLf with NewLine leaves a blank line before each section header.
        Setings &= $"{vbCrLf}{Environment.NewLine}*** OSDP ***"
        Setings &= $"{vbCrLf}Baud rate: {frmX.OSDPSpeeds.Find(Function(kvp) kvp.Value = SettingList(32)).Key}"
        Setings &= $"{vbCrLf}Address: {frmX.OSDPAddresses.Find(Function(kvp) kvp.Value = SettingList(33)).Key}"
        ' The three vendor bytes are shown as two-digit uppercase hex joined by dashes.
        Setings &= $"{vbCrLf}Vendor ID: {SettingList(34):X2}-{SettingList(35):X2}-{SettingList(36):X2}"
        Setings &= $"{vbCrLf}Code format: {SettingList(37)}"
        Setings &= $"{vbCrLf}Card data report: {SettingList(38)}"
        Setings &= $"{vbCrLf}Read direction: {SettingList(39)}"
        Setings &= $"{vbCrLf}Default key (SCBK-D) is always valid: {If(SettingList(41) = 0, "NO", "YES")}"
        Setings &= $"{vbCrLf}{Environment.NewLine}*** SSCP ***"
        ' SSCP reuses the OSDP speed and address tables, so both sections decode codes the same
        ' way.
        Setings &= $"{vbCrLf}Baud rate: {frmX.OSDPSpeeds.Find(Function(kvp) kvp.Value = SettingList(42)).Key}"
        Setings &= $"{vbCrLf}Address: {frmX.OSDPAddresses.Find(Function(kvp) kvp.Value = SettingList(43)).Key}"
        Setings &= $"{vbCrLf}{Environment.NewLine}*** Wiegand ***"
        Setings &= $"{vbCrLf}Card Wiegand Output: {frmX.CardWiegandList.Find(Function(kvp) kvp.Value = SettingList(64)).Key}"
        Setings &= $"{vbCrLf}PIN Output: {SettingList(65)}"
        Setings &= $"{vbCrLf}Wiegand mode: {[Enum].GetName(GetType(WiegandModes), SettingList(66))}"
        ' Zero means a variable PIN length, and any other value is the fixed length.
        Setings &= $"{vbCrLf}PIN Length: {If(SettingList(67) = 0, My.Resources.VariablePIN, SettingList(67).ToString)}"
        Setings &= $"{vbCrLf}Buzzer: {If(SettingList(68) = 0, "OFF", "ON")}"
        Setings &= $"{vbCrLf}Buzzer Active level: {If(SettingList(69) = 0, "LOW", "HI")}"
        Setings &= $"{vbCrLf}LED Active level: {If(SettingList(70) = 0, "LOW", "HI")}"
        Setings &= $"{vbCrLf}Mifare 7 to 4 conversion: {If(SettingList(71) = 0, "OFF", "ON")}"
        Setings &= $"{vbCrLf}Insert Site code in PIN: {frmX.PINSiteCodesSize.Find(Function(kvp) kvp.Value = SettingList(72)).Key}"
        ' Bytes 73-74 form a 16-bit site code, decoded like the QR offset.
        Setings &= $"{vbCrLf}PIN site code: {BitConverter.ToUInt16(SettingList, 73)}"
        Setings &= $"{vbCrLf}QR Wiegand Output: {frmX.QRWiegandList.Find(Function(kvp) kvp.Value = SettingList(75)).Key}"
        Setings &= $"{vbCrLf}{Environment.NewLine}*** RS485 ***"
        Setings &= $"{vbCrLf}Baud rate: {frmX.RS485BaudRates.Find(Function(kvp) kvp.Value = SettingList(96)).Key}"
        Setings &= $"{vbCrLf}CARD Header byte: {SettingList(97)}"
        Setings &= $"{vbCrLf}PIN Header byte: {SettingList(98)}"
        Setings &= $"{vbCrLf}Termination byte: {SettingList(99)}"
        Setings &= $"{vbCrLf}Barcode Header byte: {SettingList(100)}"
        Setings &= $"{vbCrLf}{Environment.NewLine}*** WS4 ***"
        ' The name takes 16 ASCII bytes from offset 128, with padding nulls removed.
        Dim Name As String = Replace(Encoding.ASCII.GetString(SettingList, 128, 16), vbNullChar, "")
        Setings &= $"{vbCrLf}Name: {Name}"
        Setings &= $"{vbCrLf}{Environment.NewLine}*** Encryption concept ***"
        Setings &= $"{vbCrLf}Concept: {concept}"
        ' The 16 bytes at offset 224 are turned into an uppercase hex string without dashes and
        ' compared with FreeIDSIDstring. Only an exact match shows YES.
        Setings &= $"{vbCrLf}Free BLE ID: {If(Replace(BitConverter.ToString(SettingList, 224, 16), "-", "") = FreeIDSIDstring, "YES", "NO")}"
        ' Byte 256 packs the PAN options: bits 0-3 are the cut digits, bit 4 is the side, bits 5-6
        ' pick a format index 0-3 and bit 7 is the CSN fallback. For example, 0x45 gives 5 digits,
        ' Right and resource "PANFormat2", with no CSN fallback.
        Setings &= $"{vbCrLf}PAN cut digits: {SettingList(256) And &HF}"
        Setings &= $"{vbCrLf}PAN cut side: {If((SettingList(256) And 16) = 0, "Right", "Left")}"
        Setings &= $"{vbCrLf}PAN Format: {My.Resources.ResourceManager.GetString("PANFormat" & CType((SettingList(256) >> 5) And 3, Byte).ToString)}"
        Setings &= $"{vbCrLf}Send CSN if no PAN: {If((SettingList(256) And 128) = 0, "No", "Yes")}"
        Setings &= $"{vbCrLf}Reverse PAN: {If((SettingList(257) And 1) = 0, "No", "Yes")}"
        ' Here the provider byte is used as an index into MobileIDProviders, not matched against
        ' Value as in the BLE power choice.
        Setings &= $"{vbCrLf}Mobile ID Provider: {MobileIDProviders.Item(SettingList(258)).Key}"
        Setings &= $"{vbCrLf}Reverse Custom Mifare DESFire bytes: {If((SettingList(259) And 1) = 0, "No", "Yes")}"
        Setings &= $"{vbCrLf}Reverse Custom Mifare Classic bytes: {If((SettingList(259) And 2) = 0, "No", "Yes")}"
        Setings &= $"{vbCrLf}Reverse Xsecure bytes: {If((SettingList(259) And 4) = 0, "No", "Yes")}"
        Setings &= $"{vbCrLf}OSDP - Beep when credential is read: {If((SettingList(259) And 8) = 0, "No", "Yes")}"
        ' Bits 0-3 of byte 260 each control one mobile mode line.
        Setings &= $"{vbCrLf}Mobile Card mode: {If((SettingList(260) And 1) = 0, "No", "Yes")}"
        Setings &= $"{vbCrLf}Mobile Double tap mode: {If((SettingList(260) And 2) = 0, "No", "Yes")}"
        Setings &= $"{vbCrLf}Mobile Hands free mode: {If((SettingList(260) And 4) = 0, "No", "Yes")}"
        Setings &= $"{vbCrLf}Mobile Card mode: {If((SettingList(260) And 8) = 0, "No", "Yes")}"
        ' For all three limits, zero shows the localized "NoLimit" text and any other value shows
        ' the number itself.
        Setings &= $"{vbCrLf}Double tap limit: {If(SettingList(261) = 0, My.Resources.ResourceManager.GetString("NoLimit"), SettingList(261).ToString)}"
        Setings &= $"{vbCrLf}Hands free limit: {If(SettingList(262) = 0, My.Resources.ResourceManager.GetString("NoLimit"), SettingList(262).ToString)}"
        Setings &= $"{vbCrLf}Remote control limit: {If(SettingList(263) = 0, My.Resources.ResourceManager.GetString("NoLimit"), SettingList(263).ToString)}"
        Setings &= $"{vbCrLf}Alphatronics Address: {SettingList(264)}"
        ' Codes 0-5 index this table, so code 3 gives 38400. Codes 6 and above are shown as the
        ' raw number to avoid indexing past the array.
        Dim Rates() As String = {"4800", "9600", "19200", "38400", "57600", "115200"}
        Setings &= $"{vbCrLf}Alphatronics Baud rate: {If(SettingList(265) < 6, Rates(SettingList(265)), SettingList(265).ToString)}"
        Setings &= $"{vbCrLf}VIDEX GSM Address: {SettingList(266)}"
        Setings &= $"{vbCrLf}Tamper sensitivity: {SettingList(267)}"
        ' The stored count is one less than shown, so 0 displays as 1.
        Setings &= $"{vbCrLf}Tamper activation count: {SettingList(268) + 1}"
        ' Eight ASCII bytes from offset 269, with nulls stripped before display.
        Dim DEVNAME As String = Encoding.ASCII.GetString(SettingList, 269, 8)
        DEVNAME = Replace(DEVNAME, vbNullChar, "")
        Setings &= $"{vbCrLf}Reader Virtual card name: {DEVNAME}"
        ' Only OEM codes below 4 are looked up by name, and larger codes are shown as their
        ' number.
        Setings &= $"{vbCrLf}OEM: {If(SettingList(277) < 4, OEMCustomer.Find(Function(kvp) kvp.Value = SettingList(277)).Key, SettingList(277).ToString)}"
        ' Shows both the protocol name and its raw code, so an unknown code still shows the
        ' number.
        Setings &= $"{vbCrLf}Phone NFC protocol: {PhoneNFCProtocols.Find(Function(kvp) kvp.Value = SettingList(278)).Key}, {SettingList(278)}"
        txtSeting.Text = Setings
    End Sub
End Class
