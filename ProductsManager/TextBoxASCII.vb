''' <summary>
''' Filters typed characters, letting through only ASCII letters, digits, space, backspace (8),
''' Ctrl+C (3) and code 127; any other key is marked handled and dropped.
''' </summary>
Public Class TextBoxASCII
    Inherits TextBox

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        Dim c As Integer = Asc(e.KeyChar)
        e.Handled = Not (c > 47 And c < 58) AndAlso Not (c > &H40 And c < &H5B) AndAlso Not (c > &H60 And c < &H7B) AndAlso c <> 8 AndAlso c <> 3 AndAlso c <> 127 AndAlso c <> 32
        MyBase.OnKeyPress(e)
    End Sub
End Class
