''' <summary>
''' A TextBox that marks typed keys other than digits and three control codes as handled, blocking
''' them.
''' </summary>
Public Class TextBoxNumeric
    Inherits TextBox

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        Dim c As Integer = Asc(e.KeyChar)
        ' Only digits and codes 8, 3 and 127 pass.
        e.Handled = Not (c > 47 And c < 58) AndAlso c <> 8 AndAlso c <> 3 AndAlso c <> 127
        ' The base call raises KeyPress, so subscribers see Handled already set.
        MyBase.OnKeyPress(e)
    End Sub
End Class
