' Stand-in for the MaterialSkin library, which no package registry here serves: a CheckBox with the look properties the designers set.
Namespace MaterialSkin.Controls

    Public Class MaterialCheckbox
        Inherits CheckBox

        Public Property Depth As Integer
        Public Property MouseLocation As Point
        Public Property MouseState As MouseState
        Public Property Ripple As Boolean
    End Class

End Namespace
