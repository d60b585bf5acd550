Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports DesktopReaderNoBio

Partial Public Class frmMTPAD_GEN2
    Inherits MaterialSkin.Controls.MaterialForm

#Region "Config card"

    ''' <summary>
    ''' Handles the config-card buttons, named settings templates, saved encryption profiles, and
    ''' showing a settings byte array on the form. Templates are text files in
    ''' ProductFolder\Templates, with marker lines around a version, the product code, a free-text
    ''' description and a comma-separated settings line. Saving builds that line from
    ''' makeSettingsArray, and loading parses it back into DisplaySetting, so both sides must agree
    ''' on byte positions. Encryption profiles are key:value text ending with CheckText, stored
    ''' under EncryptDir encrypted with FileKey and HDDGUID. Export re-encrypts a profile with a
    ''' 16-byte password key and AllFF, and import reverses this, using CheckText to confirm the
    ''' password.
    ''' </summary>
    Private Sub btnCreateConfigCard_Click(sender As Object, e As EventArgs) Handles btnCreateConfigCard.Click
        Try
            Dim dlg = New frmChangePasswordGen2Card
            dlg.ShowDialog(Me)

            ' Cancelling the password dialog leaves the button enabled and the cursor unchanged.
            If DialogResult.OK <> dlg.DialogResult Then
                Exit Sub
            End If

            ' The inner Try below catches card-writing failures, so the button and cursor are
            ' restored after both success and failure.
            btnCreateConfigCard.Enabled = False
            Cursor = Cursors.WaitCursor

            ' The password's ASCII bytes become a hex string with the dashes removed, e.g. "AB"
            ' gives "41-42" and then "4142".
            Dim DESFireKEY As String = Replace(BitConverter.ToString(Encoding.ASCII.GetBytes(dlg.txtPassword.Text)), "-", "") 'Current password

            Dim NewDESFireKEY As String
            If dlg.chkChangePassword.Checked Then
                NewDESFireKEY = Replace(BitConverter.ToString(Encoding.ASCII.GetBytes(dlg.txtNewPassword.Text)), "-", "") 'New password
            Else
                ' Without a password change, the current key is passed as the new key, so the card
                ' keeps its password.
                NewDESFireKEY = DESFireKEY
            End If

            Try
                If WriteConfigCard(DESFireKEY, NewDESFireKEY) Then
                    MessageBox.Show(My.Resources.Resources.CardCreated, OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBox.Show(String.Format("{0}, {1}: {2}", MethodBase.GetCurrentMethod().Name, My.Resources.Resources.ExceptionRised, ex.Message), OEM.SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Cursor = Cursors.Default
            btnCreateConfigCard.Enabled = True

        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
        End Try
    End Sub

    Private Sub btnEraseConfigCard_Click(sender As Object, e As EventArgs) Handles btnEraseConfigCard.Click
        ' Erasing only proceeds on an explicit Yes in the warning box.
        If MessageBox.Show(My.Resources.Resources.FormatCardWarning, btnEraseConfigCard.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) <> DialogResult.Yes Then Exit Sub
        btnEraseConfigCard.Enabled = False
        Cursor = Cursors.WaitCursor
        EraseCard()
        Cursor = Cursors.Default
        btnEraseConfigCard.Enabled = True
    End Sub

#End Region

#Region "Templates"

    ''' <summary>
    ''' Fills the settings controls and the description box from the template selected in the combo
    ''' box.
    ''' </summary>
    Private Sub btnLoadTemplate_Click(sender As Object, e As EventArgs) Handles btnLoadTemplate.Click
        Try
            If ComboBoxTemplates.Text.Length = 0 Then
                MsgBox("Select template!")
                Exit Sub
            End If

            Dim fileReader() As String
            fileReader = File.ReadAllLines(String.Format("{0}Templates\{1}.template", ProductFolder, ComboBoxTemplates.Text))

            Dim Lines() As String = Split(fileReader(Array.FindIndex(fileReader, Function(s As String) s = "<Settings>") + 1), ",")
            Dim SettingList() As Byte = Array.ConvertAll(Lines, Function(i As String) CByte(i))
            DisplaySetting(SettingList)

            txtTemplateDesc.Clear()
            ' Every line strictly between the two description markers is appended. If either
            ' marker is missing, indexStart is 0 and indexEnd is -1 at most, so the test below
            ' skips the loop.
            Dim indexStart As Integer = Array.FindIndex(fileReader, Function(s As String) s = "<Description>") + 1
            Dim indexEnd As Integer = Array.FindIndex(fileReader, Function(s As String) s = "<Description End>")
            If indexStart < indexEnd Then
                For bb As Integer = indexStart To indexEnd - 1
                    txtTemplateDesc.AppendText(fileReader(bb) & vbNewLine)
                Next
            End If

            MsgBox("Template is loaded.")

        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the selected template with the current form settings, after the user confirms.
    ''' </summary>
    Private Sub btnSaveTemplate_Click(sender As Object, e As EventArgs) Handles btnSaveTemplate.Click
        Try
            If ComboBoxTemplates.Text.Length = 0 Then
                MsgBox("Select template!")
                Exit Sub

            ElseIf MsgBox(String.Format("Overwrite template {0}?", ComboBoxTemplates.Text), vbYesNo) <> vbYes Then
                Exit Sub

            End If

            'FILE
            Dim pathString As String
            ' The path must match the one btnLoadTemplate_Click reads, ProductFolder plus
            ' "Templates\" plus the name plus ".template".
            pathString = String.Format("{0}Templates\", ProductFolder) & ComboBoxTemplates.Text & ".template"

            'DATA
            Dim strFile As New List(Of String)
            ' The marker order and spelling here must stay in step with ButtonTemplateNew_Click
            ' and with the exact-match lookups in btnLoadTemplate_Click.
            strFile.Add("<Template Version>")
            strFile.Add("1")
            strFile.Add("<Template Version End>")
            strFile.Add("<Device Product Code>")
            strFile.Add(ProductCode.ToString)
            strFile.Add("<Device Product Code End>")
            strFile.Add("<Description>")
            ' The description is written as one item. If it contains line breaks, it spans several
            ' file lines, which loading reads back between the markers.
            strFile.Add(txtTemplateDesc.Text)
            strFile.Add("<Description End>")
            strFile.Add("<Settings>")
            strFile.Add(Join(Array.ConvertAll(makeSettingsArray(False), Function(x As Byte) x.ToString), ","))
            strFile.Add("<Settings End>")

            'FILE
            File.Delete(pathString)
            ''Write new
            Using sw As StreamWriter = File.CreateText(pathString)
                For na = 0 To (strFile.Count - 1)
                    sw.WriteLine(strFile.Item(na))
                Next
            End Using

            ' The template list is reloaded so the combo box matches the files on disk.
            loadTemplates()

            MsgBox("Template is saved.")
        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new template file from the current settings under a name the user enters, and
    ''' refuses to replace an existing file.
    ''' </summary>
    Private Sub ButtonTemplateNew_Click(sender As Object, e As EventArgs) Handles ButtonTemplateNew.Click
        Try
            ' With an empty or default description, Yes moves focus to the description box and
            ' stops, Cancel stops, and No goes on without a description.
            If txtTemplateDesc.Text = DescriptionDefaultText OrElse
               txtTemplateDesc.TextLength = 0 Then
                Select Case MsgBox("Do you want to add template description?", vbYesNoCancel)
                    Case vbYes
                        ActiveControl = txtTemplateDesc
                        txtTemplateDesc.Focus()
                        txtTemplateDesc.SelectAll()
                        Exit Sub
                    Case vbCancel
                        Exit Sub
                End Select
            End If

            Dim templateName As String = InputBox("Enter template name")
            ' InputBox returns an empty string on Cancel, which ends the handler here.
            If templateName.Length = 0 Then Exit Sub
            Dim pathString As String
            pathString = String.Format("{0}Templates\", ProductFolder) & templateName & ".template"

            ' This check separates creating a template from btnSaveTemplate_Click, which deletes
            ' and rewrites an existing file.
            If File.Exists(pathString) Then
                MsgBox("Template with the same name already exists!")
                Exit Sub
            End If

            'DATA
            Dim strFile As New List(Of String)
            strFile.Add("<Template Version>")
            strFile.Add("1")
            strFile.Add("<Template Version End>")
            strFile.Add("<Device Product Code>")
            strFile.Add(ProductCode.ToString)
            strFile.Add("<Device Product Code End>")
            strFile.Add("<Description>")
            strFile.Add(txtTemplateDesc.Text)
            strFile.Add("<Description End>")
            strFile.Add("<Settings>")
            strFile.Add(Join(Array.ConvertAll(makeSettingsArray(False), Function(x As Byte) x.ToString), ","))
            strFile.Add("<Settings End>")

            'FILE
            ''Write new
            Using sw As StreamWriter = File.CreateText(pathString)
                For na = 0 To (strFile.Count - 1)
                    sw.WriteLine(strFile.Item(na))
                Next
            End Using

            loadTemplates()

            MsgBox("Template is saved.")

        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
        End Try
    End Sub

    Private Sub ButtonDeleteTemplate_Click(sender As Object, e As EventArgs) Handles ButtonDeleteTemplate.Click
        Try
            If ComboBoxTemplates.Text.Length = 0 Then
                MsgBox("Select template!")
                Exit Sub

            ElseIf MsgBox(String.Format("Delete template {0}?", ComboBoxTemplates.Text), vbYesNo) <> vbYes Then
                Exit Sub

            End If

            ' File.Delete does not throw when the file is already gone, so the list is still
            ' reloaded.
            File.Delete(String.Format("{0}Templates\{1}.template", ProductFolder, ComboBoxTemplates.Text))

            loadTemplates()

            MsgBox("Template is deleted.")

        Catch ex As Exception
            MsgBox(Now.TimeOfDay.ToString + " " + System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception: ," + ex.Message)
        End Try
    End Sub

#End Region

#Region "Encryption key handling"

    ''' <summary>
    ''' Saves the parameters from the encryption dialog as a new encrypted profile file and selects
    ''' it in the combo box.
    ''' </summary>
    Private Sub btnSaveNewEncryptionParameters_Click(sender As Object, e As EventArgs) Handles btnSaveNewEncryptionParameters.Click
        Try
            Dim form = New frmEncryption

            If form.ShowDialog(Me) = DialogResult.OK Then
                ' Each parameter becomes a "Key:value" line. DefaultMaster stores the radio button
                ' state as True or False.
                Dim data = String.Format("DefaultMaster:{1}{0}", vbNewLine, form.rbDefaultMasterKey.Checked)
                data &= String.Format("CustomMaster:{1}{0}", vbNewLine, form.txtCustomMasterKey.Text)
                data &= String.Format("AID:{1}{0}", vbNewLine, form.txtApplicationID.Text)
                data &= String.Format("AKey:{1}{0}", vbNewLine, form.txtApplicationKey.Text)
                data &= String.Format("FID:{1}{0}", vbNewLine, form.comboFileID.Text)
                ' CheckText is appended as a known marker. Import searches decrypted data for it
                ' to tell a correct password from a wrong one.
                data &= CheckText

                ' The file is named after the profile, EncryptDir\name.EncryptExtension, and the
                ' name is what the combo box lists and what delete and export rebuild the path
                ' from.
                File.WriteAllBytes(String.Format("{0}\{1}.{2}", EncryptDir, form.txtName.Text, EncryptExtension),
                                   EncryptString.EncryptStringToBytes_Aes(data, FileKey, HDDGUID))

                ComboEncryptions.Items.Add(form.txtName.Text)
                ' The item just added is the last one, so selecting index Count - 1 selects the
                ' new profile.
                ComboEncryptions.SelectedItem = ComboEncryptions.Items.Item(ComboEncryptions.Items.Count - 1)
                MessageBox.Show(
                    String.Format("Encryption {0} is saved.", form.txtName.Text),
                    "New encryption", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            MessageBox.Show(
                String.Format("Save failed!{0}Check the parameters.{1}{2}{3}", vbNewLine, vbNewLine, vbNewLine, ex.Message),
                "New encryption", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub DeleteSavedEncryption_Click(sender As Object, e As EventArgs) Handles btnDeleteSavedEncryption.Click
        Try
            ' With nothing selected there is no file name to build, so the handler does nothing.
            If ComboEncryptions.SelectedItem Is Nothing Then Exit Sub

            If MessageBox.Show(
                String.Format("Delete encryption {0}?{1}{2}This operation cannot be undone!", ComboEncryptions.Text, vbNewLine, vbNewLine),
                "Delete encryption", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                ' The file is deleted before the combo item is removed, so a failed delete leaves
                ' the list entry in place and is reported by the Catch.
                File.Delete(String.Format("{0}\{1}.{2}", EncryptDir, ComboEncryptions.Text, EncryptExtension))
                ComboEncryptions.Items.Remove(ComboEncryptions.SelectedItem)
            End If

        Catch ex As Exception
            MessageBox.Show(String.Format("Delete failed!{0}{0}{1}", vbNewLine, ex.Message), "Delete encryption", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnExportEncryption_Click(sender As Object, e As EventArgs) Handles btnExportEncryption.Click
        Try
            ' Exports the selected profile to a file protected by a password the user types in.
            If ComboEncryptions.Text = "" Then Exit Sub

            Dim dlg As New SaveFileDialog With {
                .Filter = String.Format("Export file|*.{0}", EncryptExportExtension),
                .Title = btnExportEncryption.Text,
                .FileName = String.Format("{0}.{1}", ComboEncryptions.Text, EncryptExportExtension)
            }
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub

            ' An existing target file is refused rather than overwritten.
            If File.Exists(dlg.FileName) Then
                MessageBox.Show("File already exists!", btnExportEncryption.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim strPass = InputBox("Enter export file protection password.", btnExportEncryption.Text)
            Dim bytesPass = Encoding.Unicode.GetBytes(strPass)
            ' The Unicode password bytes are cut or zero-padded to exactly 16 bytes. "abc" gives 6
            ' bytes plus 10 zeros, and a 9-character password gives 18 bytes cut to 16.
            ReDim Preserve bytesPass(16 - 1)

            Dim exampleEncryption As New DesfireEncryption(String.Format("{0}\{1}.{2}", EncryptDir, ComboEncryptions.Text, EncryptExtension))

            ' The local file is decrypted with FileKey and HDDGUID, then encrypted again with the
            ' password bytes and AllFF, so the export does not depend on this machine's key
            ' values.
            Dim result = EncryptString.EncryptStringToBytes_Aes(EncryptString.DecryptStringFromBytes_Aes(File.ReadAllBytes(String.Format("{0}\{1}.{2}", EncryptDir, ComboEncryptions.Text, EncryptExtension)), FileKey, HDDGUID),
                                                 bytesPass, AllFF)
            File.WriteAllBytes(dlg.FileName, result)

            MessageBox.Show("Export OK!", btnExportEncryption.Text,
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(String.Format("Export failed!{0}{0}{1}", vbNewLine, ex.Message), btnExportEncryption.Text,
                             MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Imports an exported profile by decrypting it with the user's password and storing it again
    ''' under the local key.
    ''' </summary>
    Private Sub btnImportEncryption_Click(sender As Object, e As EventArgs) Handles btnImportEncryption.Click
        Try
            Dim dlg As New OpenFileDialog With {
                .Filter = String.Format("Import file|*.{0}", EncryptExportExtension),
                .Title = btnImportEncryption.Text
                }
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub

            ' The profile name comes from the chosen file's base name, and a profile with the same
            ' name is refused.
            Dim FileNameWithoutExtension = Path.GetFileNameWithoutExtension(Replace(dlg.FileName, EncryptExportExtension, EncryptExtension))
            If File.Exists(String.Format("{0}\{1}.{2}", EncryptDir, FileNameWithoutExtension, EncryptExtension)) Then
                MessageBox.Show("Encryption with the same name already exists!", btnImportEncryption.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim strPass = InputBox("Enter import file protection password.", btnImportEncryption.Text)
            Dim bytesPass = Encoding.Unicode.GetBytes(strPass)
            ReDim Preserve bytesPass(16 - 1)

            Dim result = EncryptString.DecryptStringFromBytes_Aes(File.ReadAllBytes(dlg.FileName), bytesPass, AllFF)

            ' A result of Nothing, or text without the CheckText marker written at save time, is
            ' treated as a wrong password, and nothing is written.
            If result Is Nothing OrElse result.IndexOf(CheckText) < 0 Then
                MessageBox.Show(String.Format("Import failed.{0}{0}Check file password.", vbNewLine), btnImportEncryption.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The checked plain text is encrypted again with FileKey and HDDGUID, the same way
            ' btnSaveNewEncryptionParameters_Click stores profiles.
            File.WriteAllBytes(String.Format("{0}\{1}.{2}", EncryptDir, FileNameWithoutExtension, EncryptExtension),
                               EncryptString.EncryptStringToBytes_Aes(result, FileKey, HDDGUID))

            ComboEncryptions.Items.Add(FileNameWithoutExtension)
            ComboEncryptions.SelectedItem = ComboEncryptions.Items.Item(ComboEncryptions.Items.Count - 1)
            MessageBox.Show(String.Format("Encryption {0} Is imported.", FileNameWithoutExtension), btnImportEncryption.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch ex As Exception
            MessageBox.Show("Import error.", btnImportEncryption.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


#End Region

#Region "Settings"

    ''' <summary>
    ''' Maps fixed byte positions of a settings array onto the form controls. The array must reach
    ''' index 143, since the name is read from bytes 128 to 143. An index out of range, or a value a
    ''' control rejects, throws to the caller.
    ''' </summary>
    Public Sub DisplaySetting(ByRef SettingList() As Byte)
        ComboBoxMode.SelectedValue = SettingList(0)
        ComboBoxMifare.SelectedIndex = SettingList(1)
        ComboBox125KHz.SelectedIndex = SettingList(2)
        ' The LED bytes are stored at five times the track bar scale, and integer division maps
        ' them back, e.g. 100 becomes 20 and 103 also becomes 20.
        TrackBarRed.Value = SettingList(3) \ 5
        TrackBarGreen.Value = SettingList(4) \ 5
        ' The buzzer byte is stored at 25 times the slider scale, e.g. 250 becomes 10.
        SliderBuzzer.Value = SettingList(5) \ 25
        ' Only bit 0 of byte 6 controls the backlight, so 3 and 1 both check it and 2 does not.
        CheckBacklight.Checked = (SettingList(6) And 1) = 1
        ComboBoxEM400.SelectedIndex = If(ComboBox125KHz.SelectedIndex = 2, SettingList(8), SettingList(7))
        CheckMifareEncryptionEnable.Checked = SettingList(21) = 1
        ComboBoxOSDPSpeed.SelectedIndex = SettingList(32)
        ComboBoxOSDPAddress.SelectedIndex = SettingList(33)
        ' Bytes 34 to 36 are shown as two-digit uppercase hex joined by dashes, e.g. 10, 27, 255
        ' gives "0A-1B-FF".
        txtVendorID.Text = String.Format("{0:X2}-{1:X2}-{2:X2}", SettingList(34), SettingList(35), SettingList(36))
        comboOSDPCodeFormat.SelectedIndex = SettingList(37)
        ComboOSDPCardDataReport.SelectedIndex = SettingList(38)
        ComboOSDPReadDirection.SelectedIndex = SettingList(39)
        checkSCBK_D_AlwaysValid.Checked = SettingList(41) = 1
        ComboBoxWiegandMode.SelectedIndex = SettingList(66)
        ComboBoxCardWiegand.SelectedValue = SettingList(64)
        ' The PIN Wiegand byte is set as the combo text in decimal, not as an index.
        ComboBoxPINWiegand.Text = SettingList(65).ToString
        ComboBoxPINLength.SelectedIndex = SettingList(67)
        CheckBoxBuzzer.Checked = (SettingList(68) And 1) = 1
        ComboBuzzerInput.SelectedIndex = SettingList(69)
        ComboLEDInput.SelectedIndex = SettingList(70)
        CheckMifare7to4.Checked = SettingList(71) = 1
        ComboBaudRate.SelectedIndex = SettingList(96)
        ComboHeaderByte.SelectedIndex = SettingList(97)
        ComboDataFormat.SelectedIndex = SettingList(98)
        ComboTerminator.SelectedIndex = SettingList(99)

        Dim nameBytes(15) As Byte
        ' The name is the 16 bytes starting at 128, decoded as ASCII. Unused trailing zero bytes
        ' stay in the text as NUL characters.
        Buffer.BlockCopy(SettingList, 128, nameBytes, 0, 16)
        TxtWS4tName.Text = Encoding.ASCII.GetString(nameBytes)
    End Sub

#End Region

End Class
