''' <summary>
''' Accepts only the hexadecimal digits 0-9, A-F and a-f, plus backspace, Ctrl+C and code 127;
''' marking any other key as handled drops it.
''' </summary>
Public Class TextBoxHex
    Inherits TextBox

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        Dim c As Integer = Asc(e.KeyChar)
        e.Handled = Not (c > 47 And c < 58) AndAlso Not (c > &H40 And c < &H47) AndAlso Not (c > &H60 And c < &H67) AndAlso c <> 8 AndAlso c <> 3 AndAlso c <> 127
        MyBase.OnKeyPress(e)
    End Sub
End Class
