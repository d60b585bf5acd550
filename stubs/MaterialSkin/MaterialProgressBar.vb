' Stand-in for the MaterialSkin library, which no package registry here serves: a ProgressBar with the look properties the designers set.
Namespace MaterialSkin.Controls

    Public Class MaterialProgressBar
        Inherits ProgressBar

        Public Property Depth As Integer
        Public Property MouseState As MouseState
    End Class

End Namespace
