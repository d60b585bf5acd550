Imports ProductsManager

''' <summary>Templates of the ISDE-R1 and OSDP demo windows: new, load, save, delete.</summary>
Public Class TemplateTests

    ''' <summary>Opens the product's window from the products window, as the program does.</summary>
    Private Shared Function Open(Of T As Form)(product As String) As T
        ' Creates, loads, overwrites and deletes configuration templates in the ISDE-R1 and OSDP
        ' demo windows and checks the guards on those buttons by pressing them as an operator
        ' would. Every modal prompt is answered from a queue filled beforehand through Answer, and
        ' Texts returns the answered prompts so each test can compare the whole dialogue in order.
        ' Template files are found by product code and a GUID-based name, read back through
        ' Settings, and deleted in Finally whatever the outcome.
        Dim main = Global.ProductsManager.My.MyProject.Forms.frmMain
        main.Show()
        ' FindStringExact matches the whole shown text; a name not in the list gives -1, which
        ' clears the selection.
        main.comboProducts.SelectedIndex = main.comboProducts.FindStringExact(product)
        main.btnOpen.PerformClick()
        ' Opened takes the last open form of type T, which is the one this click opened even if an
        ' older one of that type is still open.
        Return UI.Opened(Of T)
    End Function

    Private Shared Function TemplateFile(code As Integer, name As String) As String
        ' The path is the program folder, then Products, the product code and Templates; the tests
        ' use code 10 for ISDE-R1 and 78 for the OSDP demo.
        Return IO.Path.Combine(Global.ProductsManager.My.MyProject.Application.Info.DirectoryPath, "Products", code.ToString, "Templates", name & ".template")
    End Function

    ''' <summary>The template's settings line.</summary>
    Private Shared Function Settings(file As String) As String
        Dim lines = IO.File.ReadAllLines(file)
        ' If the marker is missing, IndexOf gives -1 and the file's first line is returned, so a
        ' malformed file shows up as a mismatch rather than an exception.
        Return lines(Array.IndexOf(lines, "<Settings>") + 1)
    End Function

    ''' <summary>Queues answers; one that doesn't fit its window notes it and closes the window, so the test fails instead of hanging.</summary>
    Private Shared Sub Answer(ParamArray answers() As Action(Of Form))
        ' A failed answer is recorded in UI.Messages, where the final Texts comparison shows it,
        ' instead of escaping from the timer callback that runs it.
        UI.Answer(answers.Select(Function(a) New Action(Of Form)(Sub(f)
                                                                     Try
                                                                         a(f)
                                                                     Catch
                                                                         UI.Messages.Add("Unanswerable: " & f.Text)
                                                                         f.Close()
                                                                     End Try
                                                                 End Sub)).ToArray)
    End Sub

    ''' <summary>The texts of the message boxes answered so far, without their titles.</summary>
    Private Shared Function Texts() As String()
        ' Each entry reads "Title: text", so cutting after the first ": " keeps the text; for an
        ' entry with no ": ", IndexOf gives -1 and the cut drops only the first character.
        Return UI.Messages.Select(Function(m) m.Substring(m.IndexOf(": ") + 2)).ToArray
    End Function

    <Fact>
    Public Sub IsdeR1TemplateIsCreatedLoadedSavedAndDeleted()
        ' The 32 hex digits of the GUID keep this file apart from other templates and other runs.
        Dim name = "template-" & Guid.NewGuid.ToString("N")
        Dim file = TemplateFile(10, name)
        UI.Run(Sub()
                   Try
                       Dim w = Open(Of frmISDE_R1)("ISDE-R1")
                       w.TabControl1.SelectedTab = w.tabConfiguration
                       w.TabControlConfiguration.SelectedTab = w.TabPageTemplates
                       ' SelectedItem is set to the Integer 3, so the selection takes only if the
                       ' combo holds Integer items; the load check reads it back the same way.
                       w.ComboBoxDeviceAddress.SelectedItem = 3
                       w.ComboBoxComSpeedIndex.SelectedIndex = 6
                       w.ComboBoxComSpeedParameters.SelectedIndex = 4 ' 8 bit data, 1 Stop, EVEN parity = 10
                       w.TextBoxTemplateDesc.Text = "Door 1"
                       ' Answers are queued before the click because the prompts are modal: the
                       ' typed name fills the name box and OK closes the confirmation that
                       ' follows.
                       Answer(UI.Type(name), UI.Click("OK"))
                       w.ButtonTemplateNew.PerformClick()
                       Assert.Contains(name, w.ComboBoxTemplates.Items.Cast(Of String))
                       ' The settings line holds the address, speed index and parameter byte,
                       ' 3,6,10, then 29 zero fields, 32 values in all.
                       Assert.Equal("3,6,10" & String.Concat(Enumerable.Repeat(",0", 29)), Settings(file))

                       ' Resetting to defaults makes the load below restore the saved values
                       ' rather than find them still set.
                       w.ButtonDefaultConfiguration.PerformClick()
                       Assert.Equal(1, w.ComboBoxDeviceAddress.SelectedItem)
                       Assert.Equal("9600", w.ComboBoxComSpeedIndex.Text)
                       Assert.Equal("8 bit data, 1 Stop, no parity", CType(w.ComboBoxComSpeedParameters.SelectedItem, KeyValuePair(Of String, Byte)).Key)

                       ' With the description cleared, the load must bring back the text, which
                       ' returns with a trailing line break.
                       w.TextBoxTemplateDesc.Clear()
                       w.ComboBoxTemplates.SelectedItem = name
                       Answer(UI.Click("OK"))
                       w.btnLoadTemplate.PerformClick()
                       Assert.Equal(3, w.ComboBoxDeviceAddress.SelectedItem)
                       Assert.Equal(6, w.ComboBoxComSpeedIndex.SelectedIndex)
                       Assert.Equal(CByte(10), CType(w.ComboBoxComSpeedParameters.SelectedItem, KeyValuePair(Of String, Byte)).Value)
                       Assert.Equal("Door 1" & vbNewLine, w.TextBoxTemplateDesc.Text)

                       w.ComboBoxComSpeedIndex.SelectedIndex = 8
                       ' Saving over an existing template asks to overwrite (Yes) and then
                       ' confirms (OK); only the speed index changed, so the line now starts
                       ' 3,8,10.
                       Answer(UI.Click("Yes"), UI.Click("OK"))
                       w.btnSaveTemplate.PerformClick()
                       Assert.StartsWith("3,8,10,", Settings(file))

                       w.ComboBoxTemplates.SelectedItem = name
                       Answer(UI.Click("Yes"), UI.Click("OK"))
                       w.ButtonDeleteTemplate.PerformClick()
                       Assert.False(IO.File.Exists(file))
                       Assert.DoesNotContain(name, w.ComboBoxTemplates.Items.Cast(Of String))
                       ' Create and load give one prompt each, save and delete two each, so any
                       ' extra or missing prompt fails here.
                       Assert.Equal({"Template is saved.", "Template is loaded.", $"Overwrite template {name}?", "Template is saved.",
                                     $"Delete template {name}?", "Template is deleted."}, Texts())
                   Finally
                       ' File.Delete does nothing when the file is already gone, as it is after a
                       ' successful delete.
                       IO.File.Delete(file)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub IsdeR1TemplateButtonsGuardTheirInput()
        Dim name = "template-" & Guid.NewGuid.ToString("N")
        Dim file = TemplateFile(10, name)
        UI.Run(Sub()
                   Try
                       Dim w = Open(Of frmISDE_R1)("ISDE-R1")
                       w.TabControl1.SelectedTab = w.tabConfiguration
                       w.TabControlConfiguration.SelectedTab = w.TabPageTemplates
                       ' Nothing selected.
                       Answer(UI.Click("OK"), UI.Click("OK"), UI.Click("OK"))
                       w.btnLoadTemplate.PerformClick()
                       w.btnSaveTemplate.PerformClick()
                       w.ButtonDeleteTemplate.PerformClick()
                       ' The description still holds its placeholder: Cancel writes nothing.
                       Answer(UI.Click("Cancel"))
                       w.ButtonTemplateNew.PerformClick()
                       ' No saves the placeholder; the same name again is refused.
                       Answer(UI.Click("No"), UI.Type(name), UI.Click("OK"), UI.Click("No"), UI.Type(name), UI.Click("OK"))
                       ' Six answers serve two presses of New: this press takes the first three,
                       ' and the press after the speed change takes the last three, whose OK
                       ' closes the same-name refusal.
                       w.ButtonTemplateNew.PerformClick()
                       Assert.Contains(name, w.ComboBoxTemplates.Items.Cast(Of String))
                       Dim written = IO.File.ReadAllText(file)
                       Assert.Contains("Enter template description here", written)
                       w.ComboBoxComSpeedIndex.SelectedIndex = 0
                       w.ButtonTemplateNew.PerformClick()
                       ' The speed changed before the second press, so an unchanged file shows
                       ' that the refused name wrote nothing.
                       Assert.Equal(written, IO.File.ReadAllText(file))
                       ' No to overwrite or delete keeps the file.
                       w.ComboBoxTemplates.SelectedItem = name
                       ' The first No answers the overwrite question and the second the delete
                       ' question.
                       Answer(UI.Click("No"), UI.Click("No"))
                       w.btnSaveTemplate.PerformClick()
                       w.ButtonDeleteTemplate.PerformClick()
                       Assert.Equal(written, IO.File.ReadAllText(file))
                       ' The typed names do not appear here because only Click records a message;
                       ' Type just fills the box.
                       Assert.Equal({"Select template!", "Select template!", "Select template!", "Do you want to add template description?",
                                     "Do you want to add template description?", "Template is saved.",
                                     "Do you want to add template description?", "Template with the same name already exists!",
                                     $"Overwrite template {name}?", $"Delete template {name}?"}, Texts())
                   Finally
                       IO.File.Delete(file)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub OsdpDemoTemplateIsCreatedLoadedSavedAndDeleted()
        Dim name = "template-" & Guid.NewGuid.ToString("N")
        Dim file = TemplateFile(78, name)
        UI.Run(Sub()
                   Try
                       Dim w = Open(Of frmOSDP_Demo)("OSDP demo")
                       w.TabControl1.SelectedTab = w.tabConfiguration
                       w.TabControlConfiguration.SelectedTab = w.TabPageTemplates
                       w.ComboBoxRedLevel.SelectedIndex = 17
                       w.CheckBoxMifare.Checked = True
                       w.TextBoxTemplateDesc.Text = "Lobby"
                       Answer(UI.Type(name), UI.Click("OK"))
                       w.ButtonTemplateNew.PerformClick()
                       Assert.Contains(name, w.ComboBoxTemplates.Items.Cast(Of String))
                       Dim values = Settings(file).Split(","c)
                       ' The OSDP line holds 1024 fields; the ticked check box shows as 1 in field
                       ' 1 and the red level index as 17 in field 3.
                       Assert.Equal(1024, values.Length)
                       Assert.Equal({"1", "17"}, {values(1), values(3)})
                       ' Both line ends are part of the match, so the code must sit alone on the
                       ' line after its marker.
                       Assert.Contains($"<Device Product Code>{Environment.NewLine}78{Environment.NewLine}", IO.File.ReadAllText(file))

                       ' Both fields move away from the saved values so the load has to restore
                       ' them.
                       w.ComboBoxRedLevel.SelectedIndex = 200
                       w.CheckBoxMifare.Checked = False
                       w.ComboBoxTemplates.SelectedItem = name
                       Answer(UI.Click("OK"))
                       w.btnLoadTemplate.PerformClick()
                       Assert.Equal(17, w.ComboBoxRedLevel.SelectedIndex)
                       Assert.True(w.CheckBoxMifare.Checked)
                       Assert.Equal("Lobby" & vbNewLine, w.TextBoxTemplateDesc.Text)

                       ' Save asks for the name to save under.
                       w.ComboBoxRedLevel.SelectedIndex = 42
                       ' After Yes this window asks for the name to save under, so three answers
                       ' are queued: Yes, the name, then OK.
                       Answer(UI.Click("Yes"), UI.Type(name), UI.Click("OK"))
                       w.btnSaveTemplate.PerformClick()
                       ' Only the red level changed, so field 3 now reads 42.
                       Assert.Equal("42", Settings(file).Split(","c)(3))

                       w.ComboBoxTemplates.SelectedItem = name
                       Answer(UI.Click("Yes"), UI.Click("OK"))
                       w.ButtonDeleteTemplate.PerformClick()
                       Assert.False(IO.File.Exists(file))
                       Assert.DoesNotContain(name, w.ComboBoxTemplates.Items.Cast(Of String))
                       Assert.Equal({"Template is saved.", "Template is loaded.", $"Overwrite template {name}?", "Template is saved.",
                                     $"Delete template {name}?", "Template is deleted."}, Texts())
                   Finally
                       IO.File.Delete(file)
                   End Try
               End Sub)
    End Sub

End Class
