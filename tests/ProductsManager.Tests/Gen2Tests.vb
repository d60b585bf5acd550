Imports System.IO
Imports ProductsManager

''' <summary>The MTPAD GEN2 window without a device: templates, encryption files, defaults and the configuration card dialog.</summary>
Public Class Gen2Tests

    ''' <summary>Opens the product "MTPAD GEN2" through the products window, as the program does.</summary>
    Friend Shared Function OpenGen2() As frmMTPAD_GEN2
        Dim main = Global.ProductsManager.My.MyProject.Forms.frmMain
        main.Show()
        ' Items are DataRowView rows, so the product is found by its Name column; if no row
        ' matches, FindIndex gives -1, which leaves the combo with no selection.
        main.comboProducts.SelectedIndex = main.comboProducts.Items.Cast(Of DataRowView).ToList.FindIndex(Function(r) r("Name").ToString = "MTPAD GEN2")
        main.btnOpen.PerformClick()
        ' The Open click shows the product window, and UI.Opened hands back that frmMTPAD_GEN2
        ' instance for the test to drive.
        Return UI.Opened(Of frmMTPAD_GEN2)()
    End Function

    ''' <summary>The message texts answered so far, without their titles.</summary>
    Private Shared Function Texts() As String()
        ' Each entry is cut after its first ": ", so "Title: Text" becomes "Text"; an entry
        ' without ": " gives IndexOf -1 and loses only its first character.
        Return UI.Messages.Select(Function(m) m.Substring(m.IndexOf(": ") + 2)).ToArray
    End Function

    ''' <summary>
    ''' Runs a dialog's handler after the answering timer's tick has ended: Mono does not fire a timer again while
    ''' its tick runs, so the message boxes that the dialog's own buttons open are answered only this way.
    ''' </summary>
    Private Shared Function Later(body As Action(Of Form)) As Action(Of Form)
        ' BeginInvoke posts body to the dialog's message queue and returns at once, so the
        ' answering callback has ended before body clicks anything.
        Return Sub(f) f.BeginInvoke(New Action(Sub() body(f)))
    End Function

    Private Shared Function EncryptionFile(name As String) As String
        ' The read-back and the Finally clean-up both use this path; for example "test key" gives
        ' EncryptDir\test key.EncryptExtension.
        Return $"{EncryptDir}\{name}.{EncryptExtension}"
    End Function

    <Fact>
    Public Sub TemplatesAreCreatedSavedLoadedAndDeleted()
        ' This is the file a template named "test template" should produce beside the test
        ' assembly. It is built before the run so that Finally can delete it whatever fails.
        Dim file = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Products", "11", "Templates", "test template.template")
        UI.Run(Sub()
                   Try
                       Dim g = OpenGen2()
                       g.TabDeviceConfiguration.SelectedTab = g.TabPageTemplates
                       ' Without a description the user is asked for one first; Yes goes back to it.
                       UI.Answer(UI.Click("Yes"))
                       ' UI.Answer queues its answers before the click that raises the prompts,
                       ' and they are used in the order the prompts appear.
                       g.ButtonTemplateNew.PerformClick()
                       ' Yes went back to the description, so nothing was written.
                       Assert.False(IO.File.Exists(file))
                       g.txtTemplateDesc.Text = "Front door"
                       ' A cancelled name prompt saves nothing.
                       UI.Answer(UI.Click("Cancel"))
                       g.ButtonTemplateNew.PerformClick()
                       ' A cancelled prompt leaves the name empty; this checks that no file called
                       ' just ".template" was written.
                       Assert.False(IO.File.Exists(Path.Combine(Path.GetDirectoryName(file), ".template")))
                       ' Index 7 is what the first save stores; it is overwritten by 9 below.
                       g.ComboBoxOSDPAddress.SelectedIndex = 7
                       ' There are two answer pairs for two clicks under the same name: the first
                       ' save writes the file, and the second meets "already exists", so only that
                       ' one file remains.
                       UI.Answer(UI.Type("test template"), UI.Click("OK"), UI.Type("test template"), UI.Click("OK"))
                       g.ButtonTemplateNew.PerformClick()
                       g.ButtonTemplateNew.PerformClick()
                       Assert.True(IO.File.Exists(file))
                       Assert.Contains("test template", g.ComboBoxTemplates.Items.Cast(Of Object).Select(Function(x) x.ToString))

                       g.ComboBoxTemplates.SelectedItem = "test template"
                       ' Changing the address after selecting the template makes the overwrite
                       ' visible: the load must bring back 9, not 7.
                       g.ComboBoxOSDPAddress.SelectedIndex = 9
                       UI.Answer(UI.Click("Yes"), UI.Click("OK"))
                       g.btnSaveTemplate.PerformClick()
                       ' The address and description are reset so that the load below is the only
                       ' thing that can restore them.
                       g.ComboBoxOSDPAddress.SelectedIndex = 0
                       g.txtTemplateDesc.Clear()
                       g.ComboBoxTemplates.SelectedItem = "test template"
                       UI.Answer(UI.Click("OK"))
                       g.btnLoadTemplate.PerformClick()
                       Assert.Equal(9, g.ComboBoxOSDPAddress.SelectedIndex)
                       Assert.Equal("Front door", g.txtTemplateDesc.Text.Trim)

                       g.ComboBoxTemplates.SelectedItem = "test template"
                       ' Yes confirms the delete and OK answers "Template is deleted.". The third
                       ' OK is for the second delete, which finds no template selected and asks
                       ' for one.
                       UI.Answer(UI.Click("Yes"), UI.Click("OK"), UI.Click("OK"))
                       g.ButtonDeleteTemplate.PerformClick()
                       Assert.False(IO.File.Exists(file))
                       Assert.DoesNotContain("test template", g.ComboBoxTemplates.Items.Cast(Of Object).Select(Function(x) x.ToString))
                       g.ButtonDeleteTemplate.PerformClick()
                       ' The full sequence pins both the wording and the order of every prompt
                       ' raised above.
                       Assert.Equal({"Do you want to add template description?", "Enter template name",
                                     "Template is saved.", "Template with the same name already exists!",
                                     "Overwrite template test template?", "Template is saved.", "Template is loaded.",
                                     "Delete template test template?", "Template is deleted.", "Select template!"}, Texts())
                   Finally
                       ' File.Delete does not throw when the file is already gone, so this also
                       ' runs after a successful delete.
                       IO.File.Delete(file)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub NewEncryptionChecksEachInputInOrderThenSavesAndDeletes()
        UI.Run(Sub()
                   Try
                       Dim g = OpenGen2()
                       g.flpMifareEncryption.Visible = True ' the mode handler keeps this panel hidden
                       Dim outside As String() = Nothing
                       Dim fill As Action(Of Form) =
                           Sub(f)
                               Dim d = DirectCast(f, frmEncryption)
                               ' Save, Cancel, the Generate buttons and the help marks lie inside the dialog.
                               outside = UI.Descendants(d).Where(Function(c) d.RectangleToClient(c.RectangleToScreen(c.ClientRectangle)).Right > d.ClientSize.Width).
                                   Select(Function(c) c.Name).ToArray
                               ' The form starts empty. Each Save below corrects the input the
                               ' previous one was refused for and breaks the next check. The
                               ' messages therefore follow the dialog's validation order: name,
                               ' custom master key length (4 of 32 chars), then empty, zero and
                               ' non-hex application ID, then application key length, and finally
                               ' the save.
                               d.btnSave.PerformClick()
                               d.txtName.Text = "test key"
                               d.rbCustomMasterKey.Checked = True
                               d.txtCustomMasterKey.Text = "1234"
                               d.btnSave.PerformClick()
                               d.txtCustomMasterKey.Text = New String("A"c, 32)
                               d.txtApplicationID.Text = ""
                               d.btnSave.PerformClick()
                               d.txtApplicationID.Text = "000000"
                               d.btnSave.PerformClick()
                               ' G is not a hex digit, so this value passes the empty and zero
                               ' checks and fails only the hex one.
                               d.txtApplicationID.Text = "A1B2G3"
                               d.btnSave.PerformClick()
                               d.txtApplicationID.Text = "A1B2C3"
                               d.txtApplicationKey.Text = "12"
                               d.btnSave.PerformClick()
                               d.txtApplicationKey.Text = New String("5"c, 32)
                               d.btnSave.PerformClick()
                           End Sub
                       ' There are seven OKs, one per message box raised by fill's seven Save
                       ' clicks; the last one answers the saved notice.
                       UI.Answer(Later(fill), UI.Click("OK"), UI.Click("OK"), UI.Click("OK"), UI.Click("OK"), UI.Click("OK"), UI.Click("OK"), UI.Click("OK"))
                       g.btnSaveNewEncryptionParameters.PerformClick()
                       ' An empty array means no control of the dialog runs past its right edge.
                       Assert.Equal(New String() {}, outside)
                       Assert.Equal("test key", g.ComboEncryptions.Text)
                       ' Reading the saved file back checks what was written, not only what the
                       ' window shows.
                       Dim saved As New DesfireEncryption(EncryptionFile("test key"))
                       Assert.False(saved.isCorrupted)
                       ' The custom master key radio was checked, so the default flag must be off.
                       Assert.False(saved.defaultMasterKey)
                       ' The six hex characters "A1B2C3" are stored as the three bytes A1, B2 and
                       ' C3.
                       Assert.Equal({&HA1, &HB2, &HC3}, saved.ApplicationID.Select(Function(b) CInt(b)))

                       ' The same name again is refused.
                       UI.Answer(Later(Sub(f)
                                     Dim d = DirectCast(f, frmEncryption)
                                     d.txtName.Text = "test key"
                                     d.btnSave.PerformClick()
                                     ' Cancel closes the dialog after the refusal, so only one OK
                                     ' is needed, for the "already exists" box.
                                     d.btnCancel.PerformClick()
                                 End Sub), UI.Click("OK"))
                       g.btnSaveNewEncryptionParameters.PerformClick()

                       ' One Yes answers the confirmation; the expected texts show that no notice
                       ' follows a delete.
                       UI.Answer(UI.Click("Yes"))
                       g.btnDeleteSavedEncryption.PerformClick()
                       Assert.False(File.Exists(EncryptionFile("test key")))
                       Assert.DoesNotContain("test key", g.ComboEncryptions.Items.Cast(Of Object).Select(Function(x) x.ToString))
                       Assert.Equal({"Enter Encryption name.", "Custom Master key length is not 32 chars!", "Application ID is empty!",
                                     "Application ID cannot be 0!", "Application ID must be a hexadecimal number (0-9 and A to F)!", "Application key length is not 32 chars!", "Encryption test key is saved.",
                                     "Encryption with the same name already exists.",
                                     $"Delete encryption test key?{vbNewLine}{vbNewLine}This operation cannot be undone!"}, Texts())
                   Finally
                       File.Delete(EncryptionFile("test key"))
                   End Try
               End Sub)
    End Sub

    ''' <summary>Fills a file dialog's file name and presses its button.</summary>
    Private Shared Function ChooseFile(fileName As String, button As String) As Action(Of Form)
        Return Sub(f)
                   ' The exact-type check skips controls derived from ComboBox. The first plain
                   ' editable combo is taken as the file-name box, and First throws if there is
                   ' none.
                   UI.Descendants(f).OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                   UI.Press(f, button)
               End Sub
    End Function

    <Fact>
    Public Sub EncryptionIsExportedWithAPasswordAndImportedOnlyWithIt()
        ' A GUID in "N" form (32 hex digits) keeps each run's export folder apart.
        Dim folder = Path.Combine(Path.GetTempPath, "export-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim exported = Path.Combine(folder, "test moved.encx")
        UI.Run(Sub()
                   Try
                       Dim g = OpenGen2()
                       g.flpMifareEncryption.Visible = True
                       ' Only the name and the application ID are filled; "0A0B0C" is what the
                       ' import later reads back as 10, 11 and 12.
                       UI.Answer(Sub(f)
                                     Dim d = DirectCast(f, frmEncryption)
                                     d.txtName.Text = "test source"
                                     d.txtApplicationID.Text = "0A0B0C"
                                     d.btnSave.PerformClick()
                                 End Sub, UI.Click("OK"))
                       g.btnSaveNewEncryptionParameters.PerformClick()

                       ' The save dialog gets the export path, the password prompt gets "secret",
                       ' and OK answers the "Export OK!" box.
                       UI.Answer(ChooseFile(exported, "Save"), UI.Type("secret"), UI.Click("OK"))
                       g.btnExportEncryption.PerformClick()
                       Assert.True(File.Exists(exported))

                       ' A wrong password must create nothing. The imported name comes from the
                       ' file name, so "test moved" is the encryption it would have made.
                       UI.Answer(ChooseFile(exported, "Open"), UI.Type("wrong"), UI.Click("OK"))
                       g.btnImportEncryption.PerformClick()
                       Assert.False(File.Exists(EncryptionFile("test moved")))
                       UI.Answer(ChooseFile(exported, "Open"), UI.Type("secret"), UI.Click("OK"))
                       g.btnImportEncryption.PerformClick()
                       ' With the right password, the import takes its name from "test moved.encx"
                       ' and selects it.
                       Assert.Equal("test moved", g.ComboEncryptions.Text)
                       Dim imported As New DesfireEncryption(EncryptionFile("test moved"))
                       Assert.False(imported.isCorrupted)
                       Assert.Equal({10, 11, 12}, imported.ApplicationID.Select(Function(b) CInt(b)))
                       ' Importing the same file again is refused on the name, so only the file
                       ' choice and the OK for the "already exists" box are queued.
                       UI.Answer(ChooseFile(exported, "Open"), UI.Click("OK"))
                       g.btnImportEncryption.PerformClick()

                       Assert.Equal({"Encryption test source is saved.", "Export OK!",
                                     $"Import failed.{vbNewLine}{vbNewLine}Check file password.",
                                     "Encryption test moved Is imported.", "Encryption with the same name already exists!"}, Texts())
                   Finally
                       File.Delete(EncryptionFile("test source"))
                       File.Delete(EncryptionFile("test moved"))
                       ' The recursive delete removes the exported file together with its folder.
                       Directory.Delete(folder, True)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DefaultsButtonsSetTheirModeAndValuesAndEachModeShowsOnlyItsPanel()
        UI.Run(Sub()
                   Dim g = OpenGen2()
                   ' The visibilities are read fresh on each call, in the order OSDP, WS4,
                   ' Wiegand.
                   Dim panels = Function() New Boolean() {g.tlpOSDP.Visible, g.flpWS4.Visible, g.tlpWiegand.Visible}
                   ' The mode combo's values are Bytes, so the enum member is converted before it
                   ' is assigned.
                   g.ComboBoxMode.SelectedValue = CByte(frmMTPAD_GEN2.ModesCode.WS4)
                   Assert.Equal({False, True, False}, panels())

                   ' The OSDP values are moved away from their defaults so the button has
                   ' something to restore.
                   g.ComboBoxOSDPSpeed.SelectedIndex = 0
                   g.ComboBoxOSDPAddress.SelectedIndex = 5
                   g.txtVendorID.Text = "01-02-03"
                   ' The OSDP defaults button also switches the mode, which the panel check below
                   ' shows.
                   g.btnDefaultOSDP.PerformClick()
                   Assert.Equal({True, False, False}, panels())
                   Assert.Equal({2, 0}, {g.ComboBoxOSDPSpeed.SelectedIndex, g.ComboBoxOSDPAddress.SelectedIndex})
                   Assert.Equal("E4-1E-0A", g.txtVendorID.Text)

                   ' The Wiegand values are moved off their defaults; the button must bring back
                   ' card length 34, PIN output index 0, PIN length index 4 and the buzzer.
                   CardWiegand(g).Text = "24"
                   g.ComboBoxPINWiegand.SelectedIndex = 5
                   g.ComboBoxPINLength.SelectedIndex = 0
                   g.CheckBoxBuzzer.Checked = False
                   g.btnSetWiegandDefaults.PerformClick()
                   Assert.Equal({False, False, True}, panels())
                   Assert.Equal("34", CardWiegand(g).Text)
                   Assert.Equal({0, 4}, {g.ComboBoxPINWiegand.SelectedIndex, g.ComboBoxPINLength.SelectedIndex})
                   Assert.True(g.CheckBoxBuzzer.Checked)

                   g.TxtWS4tName.Text = "Lobby"
                   g.btnSetWS4Defaults.PerformClick()
                   Assert.Equal({False, True, False}, panels())
                   Assert.Equal("MTPAD GEN2", g.TxtWS4tName.Text)
                   ' None of the three default buttons raises a message box.
                   Assert.Empty(UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub MouseWheelOverAClosedListKeepsTheWindowOpen()
        UI.Run(Sub()
                   Dim g = OpenGen2()
                   ' Mono raises the wheel with a plain MouseEventArgs, not a HandledMouseEventArgs.
                   GetType(Control).GetMethod("OnMouseWheel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                       Invoke(g.ComboBoxMode, {New MouseEventArgs(MouseButtons.None, 0, 5, 5, -120)})
                   ' After a one-notch wheel (delta -120) is sent through the protected
                   ' OnMouseWheel by reflection, the window must still be listed as open.
                   Assert.Contains(g, Application.OpenForms.Cast(Of Form))
               End Sub)
    End Sub

    Friend Shared Function CardWiegand(g As frmMTPAD_GEN2) As ComboBox
        ' The combo is found by Name among all descendants; First throws if no combo has that
        ' name.
        Return UI.Descendants(g).OfType(Of ComboBox).First(Function(c) c.Name = "ComboBoxCardWiegand")
    End Function

    <Fact>
    Public Sub WiegandAndPinLabelsFollowTheChosenOutputs()
        UI.Run(Sub()
                   Dim g = OpenGen2()
                   g.ComboBoxMode.SelectedValue = CByte(frmMTPAD_GEN2.ModesCode.Wiegand)
                   Dim card = CardWiegand(g)
                   ' With 24 bits there are no parity labels, and the data takes all 24 bits.
                   card.Text = "24"
                   Assert.Equal({"", "", "Card data bits 1-24"}, {g.LabelParity1.Text, g.LabelParity2.Text, g.LabelCardData.Text})
                   ' With 26 bits, bits 26 and 1 are parity, so the data is the 24 bits from 2 to
                   ' 25.
                   card.Text = "26"
                   Assert.Equal({"Parity bit 26", "Parity bit 1", "Card data bits 2-25"}, {g.LabelParity1.Text, g.LabelParity2.Text, g.LabelCardData.Text})
                   card.Text = "Auto"
                   Assert.Equal({"", "", "Card data Auto"}, {g.LabelParity1.Text, g.LabelParity2.Text, g.LabelCardData.Text})

                   ' A 6-bit PIN output is labelled as key bits and disables the PIN length combo;
                   ' the longer outputs enable it again.
                   g.ComboBoxPINWiegand.Text = "6"
                   Assert.Equal({"", "Key bits 1-6"}, {g.LabelParity3.Text, g.LabelPINData.Text})
                   Assert.False(g.ComboBoxPINLength.Enabled)
                   g.ComboBoxPINWiegand.Text = "24"
                   Assert.Equal({"", "PIN data bits 1-24"}, {g.LabelParity3.Text, g.LabelPINData.Text})
                   Assert.True(g.ComboBoxPINLength.Enabled)
                   g.ComboBoxPINWiegand.Text = "26"
                   Assert.Equal({"Parity bit 26", "Parity bit 1", "PIN data bits 2-25"}, {g.LabelParity3.Text, g.LabelParity4.Text, g.LabelPINData.Text})

                   ' EWS modes have no card output choice, no PIN output and no "Auto" length.
                   g.ComboBoxPINWiegand.Text = "6"
                   ' Index 1 picks an EWS mode, and returning to index 0 restores the controls and
                   ' "Auto".
                   g.ComboBoxWiegandMode.SelectedIndex = 1
                   Assert.False(g.ComboBoxPINWiegand.Enabled OrElse g.FlowLayoutPanelCardOutput.Visible OrElse g.flpPINOutput.Visible)
                   Assert.True(g.ComboBoxPINLength.Enabled)
                   ' The card combo holds KeyValuePair(String, Byte) items, and the Key is the
                   ' text shown.
                   Assert.DoesNotContain("Auto", card.Items.Cast(Of KeyValuePair(Of String, Byte)).Select(Function(i) i.Key))
                   g.ComboBoxWiegandMode.SelectedIndex = 0
                   Assert.True(g.ComboBoxPINWiegand.Enabled AndAlso g.FlowLayoutPanelCardOutput.Visible AndAlso g.flpPINOutput.Visible)
                   Assert.Contains("Auto", card.Items.Cast(Of KeyValuePair(Of String, Byte)).Select(Function(i) i.Key))
                   Assert.Empty(UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub ConfigurationCardPasswordDialogChecksLengthAndConfirmation()
        UI.Run(Sub()
                   Dim g = OpenGen2()
                   Dim result As DialogResult
                   Dim openAfterMismatch As Boolean
                   ' Each Continue below corrects one refused input and trips the next check: a
                   ' 5-char password, then a 5-char new password, then a mismatched confirmation,
                   ' and finally a valid set.
                   UI.Answer(Later(Sub(f)
                                 Dim d = DirectCast(f, frmChangePasswordGen2Card)
                                 d.txtPassword.Text = "12345"
                                 d.btnContinue.PerformClick()
                                 d.txtPassword.Text = "123456"
                                 d.chkChangePassword.Checked = True
                                 d.txtNewPassword.Text = "abcde"
                                 d.btnContinue.PerformClick()
                                 d.txtNewPassword.Text = "abcdef"
                                 d.txtConfirmPassword.Text = "abcdeg"
                                 d.btnContinue.PerformClick()
                                 ' This is captured right after the mismatch: the dialog must
                                 ' still be showing.
                                 openAfterMismatch = d.Visible
                                 d.txtConfirmPassword.Text = "abcdef"
                                 d.btnContinue.PerformClick()
                                 ' The value is read after the last Continue, to show that valid
                                 ' input closes the dialog with OK.
                                 result = d.DialogResult
                             End Sub), UI.Click("OK"), UI.Click("OK"), UI.Click("OK"), UI.Click("OK"))
                   ' Four OKs answer the three validation messages and the reader-not-found notice
                   ' that follows the dialog.
                   g.btnCreateConfigCard.PerformClick()
                   Assert.True(openAfterMismatch)
                   Assert.Equal(DialogResult.OK, result)
                   ' Without a desktop reader the card is not written.
                   Assert.Equal({"The password must have 6 characters.", "The new password must have 6 characters.",
                                 "The confirmed password does not match the new password.", "Desktop reader not found"}, Texts())
                   ' The create button must be enabled again after the card could not be written.
                   Assert.True(g.btnCreateConfigCard.Enabled)
               End Sub)
    End Sub

End Class
