' Stand-in for the MaterialSkin library, which no package registry here serves: the mouse state that the designers set on every control.
Namespace MaterialSkin

    Public Enum MouseState
        HOVER
    End Enum

End Namespace
