' Stand-in for the MaterialSkin library, which no package registry here serves: the form that the product windows inherit (a plain Form).
Namespace MaterialSkin.Controls

    Public Class MaterialForm
        Inherits Form
    End Class

End Namespace
