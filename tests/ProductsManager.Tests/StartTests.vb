Imports ProductsManager

''' <summary>The program's start: the products window and the windows it opens.</summary>
Public Class StartTests

    ''' <summary>
    ''' Opens every product listed in the main window in turn and checks each product window's title
    ''' and its manual and revision-history boxes, then checks that the chosen product survives
    ''' closing and reopening through the saved settings. All steps run inside UI.Run, so the forms
    ''' live on its message-loop thread.
    ''' </summary>
    Private Shared ReadOnly Property Main As frmMain
        Get
            Return Global.ProductsManager.My.MyProject.Forms.frmMain
        End Get
    End Property

    <Fact>
    Public Sub ProductsWindowListsEveryProductAndOpensItsWindow()
        UI.Run(Sub()
                   Main.Show()
                   Assert.Equal("Products Manager", Main.Text)
                   ' The combo's items are DataRowView rows, so the shown names are read from each
                   ' row's Name column.
                   Dim names = Main.comboProducts.Items.Cast(Of DataRowView).Select(Function(r) r("Name").ToString).ToList
                   Assert.Equal(15, names.Count)
                   For i = 0 To names.Count - 1
                       Main.comboProducts.SelectedIndex = i
                       Main.btnOpen.PerformClick()
                       ' Application.OpenForms lists forms in the order they opened, so its last
                       ' entry is the window the click just opened; closing it at the end of each
                       ' pass keeps the next pass from finding it.
                       Dim product = Application.OpenForms.Cast(Of Form).Last
                       Assert.NotSame(Main, product)
                       Assert.Contains(names(i), product.Text)
                       Assert.Equal(Main.comboProducts.Text, names(i))
                       Dim manual = UI.Descendants(product).OfType(Of RichTextBox).FirstOrDefault(Function(t) t.Name = "txtManual")
                       Assert.Equal("Manual", manual.Text.Trim)
                       Dim history = UI.Descendants(product).OfType(Of RichTextBox).FirstOrDefault(Function(t) t.Name = "txtHistory")
                       Assert.Equal("Revision history", history.Text.Trim)
                       product.Close()
                   Next
                   Assert.Empty(UI.Messages)

                   ' The chosen product is saved on closing and chosen again at the next start.
                   Global.ProductsManager.My.Settings.Reload()
                   ' Picks an index other than the saved one: with 15 names and a saved value of
                   ' 14, (14 + 1) Mod 15 gives 0, so the check after Close can pass only if
                   ' closing writes the new value.
                   Dim chosen = (Global.ProductsManager.My.Settings.SelectedReader + 1) Mod names.Count
                   Main.comboProducts.SelectedIndex = chosen
                   Main.Close()
                   ' Reload reads the stored values again, so the check sees what closing saved.
                   Global.ProductsManager.My.Settings.Reload()
                   Assert.Equal(chosen, Global.ProductsManager.My.Settings.SelectedReader)
                   Main.Show()
                   Assert.Equal(chosen, Main.comboProducts.SelectedIndex)
               End Sub)
    End Sub

End Class
