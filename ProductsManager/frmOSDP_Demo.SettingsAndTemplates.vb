' Moves the reader's 1024-byte settings image between the form controls, the device over the
' serial port, and template files under the application's Products\<product code>\Templates
' folder. DisplaySetting unpacks an image into the controls, and makeSettingsArray packs the
' controls back using the same fixed offsets, so the two must change together. Loading from the
' device fetches five 32-byte blocks and fills only the first 160 bytes, which cover every offset
' both methods use. Templates are tagged text files whose Settings line holds the image as
' comma-separated decimal bytes. Save, new and delete each refresh the list through loadTemplates,
' which depends on rowSelectedDevice.
Imports DesktopReaderNoBio

Partial Public Class frmOSDP_Demo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Of these constants, only StartByte is referenced here; the block request writes its command
    ''' as the literal 3, the same value as GetBlock.
    ''' </summary>
    Public Structure Protocol
        Public Const StartByte As Byte = &H55
        Public Const GetDeviceInfo As Byte = 1
        Public Const GetBlock As Byte = 3
        Public Const SendBlock As Byte = 2
        Public Const SaveConfig As Byte = 4
    End Structure


    ''' <summary>
    ''' Reads blocks 0 to 4 one at a time, checking each reply's address, error flag and CRC, and
    ''' places block i at offset i*32 of the buffer. Block 4 therefore lands at 128..159, where the
    ''' product name lives. Any failure shows a message and exits before DisplaySetting, leaving the
    ''' controls unchanged.
    ''' </summary>
    Private Sub ButtonLoadFromDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoadFromDevice.Click
        Try
            Dim Buffer(1023) As Byte
            Dim i As Byte = 0

            Do
                'citanje sa devajsa
                '1 komanda
                Dim SendBuffer As New List(Of Byte) From {Protocol.StartByte}
                ' The reply check compares four address bytes as a UInt32, and the CRC below
                ' covers seven bytes from index 1, which matches a four-byte DeviceAddress.
                SendBuffer.AddRange(DeviceAddress)
                SendBuffer.Add(2)
                SendBuffer.Add(3)
                SendBuffer.Add(i)
                ' The CRC covers everything after the start byte. Stale input is discarded next so
                ' the byte-count wait only sees this reply.
                SendBuffer.AddRange(fnCRC(SendBuffer, 1, 7))
                comPort.DiscardInBuffer()
                comPort.Write(SendBuffer.ToArray, 0, SendBuffer.Count)
                ' The wait loop keeps the UI responsive with DoEvents and ends when more than 10
                ' bytes are buffered or the timer's Enabled flag is cleared, which serves as the
                ' 500 ms timeout.
                tmrFirmwareUpdate.Interval = 500
                tmrFirmwareUpdate.Enabled = True
                Do
                    Threading.Thread.Sleep(0)
                    My.Application.DoEvents()
                Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 10
                tmrFirmwareUpdate.Enabled = False
                'provera odgovora
                Dim data(41) As Byte
                ' An 11-byte header comes first: bytes 1..4 echo the address, and a value of 3 in
                ' byte 5 marks an error whose codes are in bytes 7 and 8.
                If comPort.BytesToRead > 10 Then
                    comPort.Read(data, 0, 11)
                    If BitConverter.ToUInt32(data, 1) <> BitConverter.ToUInt32(DeviceAddress, 0) Then
                        MsgBox("Device address does not match!")
                        Exit Sub
                    End If
                    If data(5) = 3 Then
                        MsgBox(String.Format("Error in response {0}, {1}, block {2}", data(7), data(8), i))
                        Exit Sub
                    End If
                ElseIf comPort.BytesToRead > 0 Then
                    MsgBox(String.Format("Incoplete response from device, received {0} bytes for block {1}", comPort.BytesToRead, i))
                    Exit Sub
                Else
                    MsgBox(String.Format("No response from device for block {0}", i))
                    Exit Sub
                End If
                'podaci
                tmrFirmwareUpdate.Enabled = True
                Do
                    Threading.Thread.Sleep(0)
                    My.Application.DoEvents()
                Loop While tmrFirmwareUpdate.Enabled AndAlso comPort.BytesToRead <= 30
                tmrFirmwareUpdate.Enabled = False
                If comPort.BytesToRead > 30 Then
                    ' data now holds the full reply: the 32 settings bytes at 8..39 and a
                    ' little-endian CRC at 40..41 computed over bytes 1..39.
                    comPort.Read(data, 11, 31)
                    Dim responseCRC As UInt16 = BitConverter.ToUInt16(data, 40)
                    Dim SendData = data.ToList
                    If (responseCRC <> BitConverter.ToUInt16(fnCRC(SendData, 1, 39), 0)) Then
                        MsgBox(String.Format("CRC error, block {0}", i))
                        Exit Sub
                    End If
                    ' For example, block 2 copies into offsets 64..95.
                    System.Buffer.BlockCopy(data, 8, Buffer, i * (32), 32)
                Else
                    ' Adds back the 11 header bytes already read, so the count reflects the whole
                    ' reply.
                    MsgBox(String.Format("Incoplete response from device, received {0} bytes for block {1}", comPort.BytesToRead + 11, i))
                    Exit Sub
                End If
                'kraj while petlje
                i += 1
            Loop While i <= 4

            DisplaySetting(Buffer)

        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the selected template for the current product code. The line after &lt;Settings&gt; is
    ''' parsed as comma-separated decimal byte values, the same text that save writes from
    ''' makeSettingsArray.
    ''' </summary>
    Private Sub btnLoadTemplate_Click(sender As Object, e As EventArgs) Handles btnLoadTemplate.Click
        Try
            If ComboBoxTemplates.Text.Length = 0 Then
                MsgBox("Select template!")
                Exit Sub
            End If
            Dim FW() As String
            FW = IO.File.ReadAllLines(String.Format("{0}\Products\{1}\Templates\{2}.template", My.Application.Info.DirectoryPath, rowSelectedDevice("ProductCode"), ComboBoxTemplates.Text))
            ' If <Settings> is missing, FindIndex gives -1, so index 0 is used and CByte fails on
            ' the first tag line, ending in the catch handler.
            Dim SettingIndex = Array.FindIndex(FW, Function(s) s = "<Settings>") + 1
            Dim hexs As String() = Split(FW(SettingIndex), ",")
            Dim Buffer As Byte() = Array.ConvertAll(hexs, Function(i) CByte(i))
            DisplaySetting(Buffer)

            TextBoxTemplateDesc.Clear()
            ' A description saved with line breaks spans several file lines, and all of them are
            ' copied between the two markers. If either marker is missing, start is not below end
            ' and the box stays empty.
            Dim DescriptionIndexStart = Array.FindIndex(FW, Function(s) s = "<Description>") + 1
            Dim DescriptionIndexEnd = Array.FindIndex(FW, Function(s) s = "<Description End>")
            If DescriptionIndexStart < DescriptionIndexEnd Then
                For i As Integer = DescriptionIndexStart To DescriptionIndexEnd - 1
                    TextBoxTemplateDesc.AppendText(FW(i) & vbNewLine)
                Next i
            End If
            MsgBox("Template is loaded.")
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Confirms overwriting the selected template but then writes under whatever name is typed, so
    ''' the file written can differ from the selection.
    ''' </summary>
    Private Sub btnSaveTemplate_Click(sender As Object, e As EventArgs) Handles btnSaveTemplate.Click
        Try
            If ComboBoxTemplates.Text.Length = 0 Then
                MsgBox("Select template!")
                Exit Sub
            End If
            If MsgBox(String.Format("Overwrite template {0}?", ComboBoxTemplates.Text), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim templateName As String = InputBox("Enter template name")
            If templateName.Length = 0 Then Exit Sub
            Dim fileName As String = My.Application.Info.DirectoryPath & "\Products\" & rowSelectedDevice("ProductCode").ToString & "\Templates\" & templateName & ".template"
            ' This tag layout must stay in step with btnLoadTemplate_Click, which looks for exact
            ' <Settings>, <Description> and <Description End> lines.
            Dim f As New List(Of String) From {"<Template Version>", "1", "<Template Version End>", "<Device Product Code>", rowSelectedDevice("ProductCode").ToString, "<Device Product Code End>", "<Description>", TextBoxTemplateDesc.Text, "<Description End>", "<Settings>"}
            f.Add(Join(Array.ConvertAll(makeSettingsArray(), Function(x) x.ToString()), ","))
            f.Add("<Settings End>")
            ' File.Delete does not fail when the file is absent, and CreateText would truncate an
            ' existing file anyway.
            IO.File.Delete(fileName)
            Using sw As IO.StreamWriter = IO.File.CreateText(fileName)
                For i As Integer = 0 To f.Count - 1
                    sw.WriteLine(f(i))
                Next i
            End Using
            loadTemplates()
            MsgBox("Template is saved.")
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    Private Sub ButtonTemplateNew_Click(sender As Object, e As EventArgs) Handles ButtonTemplateNew.Click

        Try
            ' With an empty or default description, Yes moves focus to the box so the user can
            ' type one and nothing is saved, No saves without it, and Cancel aborts.
            If TextBoxTemplateDesc.Text = DescriptionDefaultText OrElse TextBoxTemplateDesc.TextLength = 0 Then
                Select Case MsgBox("Do you want to add template description?", MsgBoxStyle.YesNoCancel)
                    Case vbCancel
                        Exit Sub
                    Case vbYes
                        Me.ActiveControl = TextBoxTemplateDesc
                        TextBoxTemplateDesc.Focus()
                        TextBoxTemplateDesc.SelectAll()
                        Exit Sub
                End Select
            End If
            Dim templateName As String = InputBox("Enter template name")
            If templateName.Length = 0 Then Exit Sub
            Dim fileName As String = My.Application.Info.DirectoryPath & "\Products\" & rowSelectedDevice("ProductCode").ToString & "\Templates\" & templateName & ".template"
            ' Unlike save, creating a new template never overwrites an existing file.
            If IO.File.Exists(fileName) Then
                MsgBox("Template with the same name already exists!")
                Exit Sub
            End If
            Dim f As New List(Of String) From {"<Template Version>", "1", "<Template Version End>", "<Device Product Code>", rowSelectedDevice("ProductCode").ToString, "<Device Product Code End>", "<Description>", TextBoxTemplateDesc.Text, "<Description End>", "<Settings>"}
            f.Add(Join(Array.ConvertAll(makeSettingsArray(), Function(x) x.ToString()), ","))
            f.Add("<Settings End>")
            Using sw As IO.StreamWriter = IO.File.CreateText(fileName)
                For i As Integer = 0 To f.Count - 1
                    sw.WriteLine(f(i))
                Next i
            End Using
            loadTemplates()
            MsgBox("Template is saved.")
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the file named by the selected entry and rebuilds the list so it no longer appears.
    ''' </summary>
    Private Sub ButtonDeleteTemplate_Click(sender As Object, e As EventArgs) Handles ButtonDeleteTemplate.Click
        Try
            If ComboBoxTemplates.Text.Length = 0 Then
                MsgBox("Select template!")
                Exit Sub
            End If
            If MsgBox(String.Format("Delete template {0}?", ComboBoxTemplates.Text), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

            Dim fileName As String = String.Format("{0}\Products\{1}\Templates\{2}.template", My.Application.Info.DirectoryPath, rowSelectedDevice("ProductCode"), ComboBoxTemplates.Text)
            IO.File.Delete(fileName)
            loadTemplates()
            MsgBox("Template is deleted.")
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString & " " & System.Reflection.MethodInfo.GetCurrentMethod.Name & ", Exception: ," & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offsets are grouped as 0..8 general reader options, 32..39 OSDP, 64..70 Wiegand, 96..99
    ''' serial output and 128..143 product name. A SelectedIndex outside a combo's item range
    ''' throws, so a corrupt image stops part way with earlier controls already changed.
    ''' </summary>
    Public Sub DisplaySetting(ByRef SettingList() As Byte)
        ComboBoxMode.SelectedIndex = SettingList(0)
        CheckBoxMifare.Checked = ((SettingList(1) And 1) = 1)
        ' Byte 2 encodes the 125 kHz choice: 0 off, 1 EM, 2 HID. Any other value leaves the
        ' checkbox and both radios clear.
        CheckBox125KHz.Checked = ((SettingList(2) = 1) Or (SettingList(2) = 2))
        RadioButtonEM.Checked = (SettingList(2) = 1)
        RadioButtonHID.Checked = (SettingList(2) = 2)
        ComboBoxRedLevel.SelectedIndex = SettingList(3)
        ComboBoxGreenLevel.SelectedIndex = SettingList(4)
        ComboBoxBuzzerLevel.SelectedIndex = SettingList(5)
        CheckBacklight.Checked = ((SettingList(6) And 1) = 1)
        ComboBoxEM400.SelectedIndex = SettingList(7)
        ComboBoxHidCompatible.SelectedIndex = SettingList(8)
        'OSDP
        ComboBoxOSDPSpeed.SelectedIndex = SettingList(32)
        ComboBoxOSDPAddress.SelectedIndex = SettingList(33)
        ' Hex does not zero-pad, so bytes 0A, 1B and 2C display as A-1B-2C, a form
        ' makeSettingsArray accepts back.
        txtVendorID.Text = String.Format("{0}-{1}-{2}", Hex(SettingList(34)), Hex(SettingList(35)), Hex(SettingList(36)))
        comboOSDPCodeFormat.SelectedIndex = SettingList(37)
        ComboOSDPCardDataReport.SelectedIndex = SettingList(38)
        ComboOSDPReadDirection.SelectedIndex = SettingList(39)

        ' Card Wiegand is matched by SelectedValue and PIN Wiegand by text, not by index.
        ComboBoxCardWiegand.SelectedValue = SettingList(64)
        ComboBoxPINWiegand.Text = SettingList(65).ToString
        ComboBoxWiegandMode.SelectedIndex = SettingList(66)
        ComboBoxPINLength.SelectedIndex = SettingList(67)
        CheckBoxBuzzer.Checked = ((SettingList(68) And 1) = 1)
        ComboBuzzerInput.SelectedIndex = SettingList(69)
        ComboLEDInput.SelectedIndex = SettingList(70)
        ComboBaudRate.SelectedIndex = SettingList(96)
        ComboHeaderByte.SelectedIndex = SettingList(97)
        ComboDataFormat.SelectedIndex = SettingList(98)
        ComboTerminator.SelectedIndex = SettingList(99)
        Dim byteArray(15) As Byte
        Buffer.BlockCopy(SettingList, 128, byteArray, 0, 16)
        ' The name is stored as UTF-16 (makeSettingsArray); the zero padding is dropped.
        TxtProductName.Text = System.Text.Encoding.Unicode.GetString(byteArray).TrimEnd(ChrW(0))

    End Sub
    ''' <summary>
    ''' Starts from a zeroed 1024-byte image so unset bytes are 0, then writes each control at the
    ''' offsets DisplaySetting reads.
    ''' </summary>
    Public Function makeSettingsArray() As Byte()
        Dim SettingList(1023) As Byte
        SettingList(0) = ComboBoxMode.SelectedIndex
        SettingList(1) = (If(CheckBoxMifare.Checked, 1, 0))
        ' For example, 125 kHz checked with HID selected stores 2, while unchecked stores 0
        ' whichever radio is chosen.
        SettingList(2) = (If(CheckBox125KHz.Checked, (If(RadioButtonEM.Checked, 1, 2)), 0))
        SettingList(3) = ComboBoxRedLevel.SelectedIndex
        SettingList(4) = ComboBoxGreenLevel.SelectedIndex
        SettingList(5) = ComboBoxBuzzerLevel.SelectedIndex
        SettingList(6) = (If(CheckBacklight.Checked, 1, 0))
        ' When the EM or HID option is not selected, its sub-setting is stored as a fixed 6 or 3
        ' rather than the combo value.
        SettingList(7) = (If(RadioButtonEM.Checked, ComboBoxEM400.SelectedIndex, 6))
        SettingList(8) = (If(RadioButtonHID.Checked, ComboBoxHidCompatible.SelectedIndex, 3))
        'OSDP
        SettingList(32) = (ComboBoxOSDPSpeed.SelectedIndex)
        SettingList(33) = (ComboBoxOSDPAddress.SelectedIndex)
        ' Lengths 5 to 8 cover A-B-C through AA-BB-CC. Outside that range, bytes 34..36 stay 0.
        If txtVendorID.TextLength <= 8 And txtVendorID.TextLength >= 5 Then
            Dim hexs As String() = Split(txtVendorID.Text, "-")
            Dim MFG As Byte() = Array.ConvertAll(hexs, Function(x) Convert.ToByte(x, 16))
            Buffer.BlockCopy(MFG, 0, SettingList, 34, 3)
        End If
        SettingList(37) = comboOSDPCodeFormat.SelectedIndex
        SettingList(38) = ComboOSDPCardDataReport.SelectedIndex
        SettingList(39) = ComboOSDPReadDirection.SelectedIndex
        SettingList(40) = 0
        SettingList(64) = CByte(ComboBoxCardWiegand.SelectedValue)
        SettingList(65) = CByte(ComboBoxPINWiegand.Text)
        SettingList(66) = ComboBoxWiegandMode.SelectedIndex
        SettingList(67) = ComboBoxPINLength.SelectedIndex
        SettingList(68) = (If(CheckBoxBuzzer.Checked, 1, 0))
        SettingList(69) = ComboBuzzerInput.SelectedIndex
        SettingList(70) = ComboLEDInput.SelectedIndex
        SettingList(96) = ComboBaudRate.SelectedIndex
        SettingList(97) = ComboHeaderByte.SelectedIndex
        SettingList(98) = ComboDataFormat.SelectedIndex
        SettingList(99) = ComboTerminator.SelectedIndex
        ' UTF-16 uses two bytes per character, so keeping 16 bytes cuts names longer than 8
        ' characters and zero-pads shorter ones, which DisplaySetting trims.
        Dim nameBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(TxtProductName.Text)
        ReDim Preserve nameBytes(15)
        Buffer.BlockCopy(nameBytes, 0, SettingList, 128, 16)

        Return SettingList

    End Function

    ''' <summary>
    ''' Lists the selected product's *.template files without their extension. If the folder does
    ''' not exist, the list is left empty.
    ''' </summary>
    Public Sub loadTemplates()

        ComboBoxTemplates.Items.Clear()
        Dim path As String = String.Format("{0}\Products\{1}\Templates", My.Application.Info.DirectoryPath, rowSelectedDevice("ProductCode"))
        If IO.Directory.Exists(path) Then
            Dim files() As String = IO.Directory.GetFiles(path, "*.template", IO.SearchOption.TopDirectoryOnly)
            For Each f In files
                ComboBoxTemplates.Items.Add(Replace(IO.Path.GetFileName(f), ".template", ""))
            Next f
        End If

    End Sub

End Class
