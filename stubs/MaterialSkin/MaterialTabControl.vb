' Stand-in for the MaterialSkin library, which no package registry here serves: a TabControl that a MaterialTabSelector drives.
Namespace MaterialSkin.Controls

    Public Class MaterialTabControl
        Inherits TabControl

        Public Property Depth As Integer
        Public Property MouseState As MouseState
    End Class

End Namespace
