Imports ProductsManager

''' <summary>The program's start: the products window and the windows it opens.</summary>
Public Class StartTests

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
                   Dim names = Main.comboProducts.Items.Cast(Of DataRowView).Select(Function(r) r("Name").ToString).ToList
                   Assert.Equal(15, names.Count)
                   For i = 0 To names.Count - 1
                       Main.comboProducts.SelectedIndex = i
                       Main.btnOpen.PerformClick()
                       Dim product = Application.OpenForms.Cast(Of Form).Last
                       Assert.NotSame(Main, product)
                       Assert.Contains(names(i), product.Text)
                       Assert.Equal(Main.comboProducts.Text, names(i))
                       Dim manual = UI.Descendants(product).OfType(Of RichTextBox).FirstOrDefault(Function(t) t.Name = "txtManual")
                       Assert.Equal("Manual", manual.Text.Trim)
                       product.Close()
                   Next
                   Assert.Empty(UI.Messages)
               End Sub)
    End Sub

End Class
