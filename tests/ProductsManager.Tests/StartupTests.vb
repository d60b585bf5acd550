Imports System.Reflection
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>App.exe's start: the saved language becomes the UI language.</summary>
Public Class StartupTests

    ''' <summary>Raises App.exe's Startup event as the application base does when it runs.</summary>
    Private Shared Sub RaiseStartup()
        ' Drives the Startup handler of the App assembly's My.MyApplication. RaiseStartup creates
        ' that class through its non-public constructor and invokes the base OnStartup with no
        ' command-line arguments, whose True result lets the start go on. The test sets the saved
        ' language before each raise and reads the UI culture afterwards. The culture and the
        ' language are put back in Finally because later tests on the same UI thread share both.
        Dim app = Activator.CreateInstance(System.Type.GetType("My.MyApplication, App", True), True)
        Dim onStartup = GetType(WindowsFormsApplicationBase).GetMethod("OnStartup", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.True(CBool(onStartup.Invoke(app, {New StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New String() {}))})))
    End Sub

    <Fact>
    Public Sub StartupAppliesTheSavedLanguageAndSurvivesABadOne()
        Dim settings = Global.ProductsManager.My.Settings
        Dim savedLanguage = settings.Language
        UI.Run(Sub()
                   Dim savedCulture = Thread.CurrentThread.CurrentUICulture
                   Try
                       settings.Language = "de"
                       RaiseStartup()
                       Assert.Equal("de", Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName)
                       Assert.Empty(UI.Messages)

                       ' A name that is no language only shows the message; the start goes on.
                       settings.Language = "klingon"
                       ' The OK is queued before the raise because the message box is modal and
                       ' only the UI watcher can answer it; the culture keeps the "de" set by the
                       ' first raise.
                       UI.Answer(UI.Click("OK"))
                       RaiseStartup()
                       Assert.Equal("de", Thread.CurrentThread.CurrentUICulture.TwoLetterISOLanguageName)
                       Assert.Single(UI.Messages)
                       Assert.Contains("MyApplication_Startup, Exception:", UI.Messages(0))
                   Finally
                       Thread.CurrentThread.CurrentUICulture = savedCulture
                       settings.Language = savedLanguage
                   End Try
               End Sub)
    End Sub

End Class
