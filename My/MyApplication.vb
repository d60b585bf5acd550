' At startup, applies the language saved in settings as the UI culture, and shows a message box if
' that fails.
Namespace My
Partial Friend Class MyApplication

    Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
        Try
            ' If the saved name is not a valid culture, this throws, and startup continues with
            ' the current UI culture.
            Call My.Application.ChangeUICulture(Global.ProductsManager.My.Settings.Language)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name + ", Exception:  ," + ex.Message)
        End Try
    End Sub
End Class
End Namespace
