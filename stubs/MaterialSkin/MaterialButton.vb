' Stand-in for the MaterialSkin library, which no package registry here serves: a Button with the look properties the designers set.
Namespace MaterialSkin.Controls

    Public Class MaterialButton
        Inherits Button

        Public Enum MaterialButtonDensity
            [Default]
        End Enum

        Public Enum MaterialButtonType
            Contained
        End Enum

        Public Property Density As MaterialButtonDensity
        Public Property Depth As Integer
        Public Property HighEmphasis As Boolean
        Public Property Icon As Image
        Public Property MouseState As MouseState
        Public Property Type As MaterialButtonType
        Public Property UseAccentColor As Boolean
    End Class

End Namespace
