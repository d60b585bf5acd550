' Exception type that also shows its message box on creation.
Imports System

Public Class BootloaderException : Inherits ApplicationException
    Public Sub New(ByVal message As String)
        MyBase.New(message)
        MsgBox(message)
    End Sub
End Class
