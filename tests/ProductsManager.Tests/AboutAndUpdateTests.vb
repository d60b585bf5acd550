Imports System.Reflection
Imports ProductsManager

''' <summary>The About and software update windows that the products window opens.</summary>
Public Class AboutAndUpdateTests

    ''' <summary>
    ''' Returns the application's default frmMain instance from My.Forms, so the window each test
    ''' shows is the same object whose btnAbout and btnUpdate are clicked.
    ''' </summary>
    Private Shared ReadOnly Property Main As frmMain
        Get
            Return Global.ProductsManager.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>
    ''' The running assembly's version; the About window's version label and the update checks below
    ''' are compared against it.
    ''' </summary>
    Private Shared ReadOnly Property Version As Version
        Get
            Return Global.ProductsManager.My.MyProject.Application.Info.Version
        End Get
    End Property

    ''' <summary>Runs the action with the shell stand-in logging to a fresh file; returns the lines it logged.</summary>
    Private Shared Function WithShellLog(action As Action, expectedLines As Integer) As String()
        ' A fresh temporary file for each call, so lines logged by an earlier action cannot count
        ' toward expectedLines.
        Dim log = IO.Path.GetTempFileName()
        ' The previous value is put back in Finally; when it was unset, saved is Nothing and
        ' setting Nothing removes the variable again.
        Dim saved = Environment.GetEnvironmentVariable("SHELL_OPEN_LOG")
        Environment.SetEnvironmentVariable("SHELL_OPEN_LOG", log)
        Try
            action()
            ' Polls for up to 10 seconds until enough lines are logged. The result is not checked
            ' here, so a shortfall shows up in the caller's comparison of the returned lines.
            UI.WaitFor(Function() IO.File.ReadAllLines(log).Length >= expectedLines, 10)
            Return IO.File.ReadAllLines(log)
        Finally
            Environment.SetEnvironmentVariable("SHELL_OPEN_LOG", saved)
            ' Runs after the variable is restored, so the log file is gone only once nothing
            ' points at it.
            IO.File.Delete(log)
        End Try
    End Function

    <Fact>
    Public Sub AboutShowsInfoTxtAndOpensTheWebAddress()
        ' Filled inside the answer handler with the window title, version label, company label and
        ' web label, in the order the assertion below expects.
        Dim shown As String() = Nothing
        Dim opened As String() = Nothing
        UI.Run(Sub()
                   Main.Show()
                   opened = WithShellLog(Sub()
                                             ' The handler is registered before btnAbout is
                                             ' clicked, because it has to act on the About window
                                             ' as that window opens.
                                             UI.Answer(Sub(f)
                                                           Try
                                                               Dim about = CType(f, frmAbout)
                                                               shown = {about.Text, about.lblVersion.Text, about.lblCompany.Text, about.lblCompanyWeb.Text}
                                                               ' OnClick is protected on Control, so reflection
                                                               ' calls it on the web label to raise Click as a
                                                               ' mouse click would; a label has no PerformClick.
                                                               GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(about.lblCompanyWeb, {EventArgs.Empty})
                                                           Finally
                                                               ' The window is closed in Finally, so a failed cast
                                                               ' or read still closes it instead of leaving the
                                                               ' test waiting on an open dialog.
                                                               f.Close()
                                                           End Try
                                                       End Sub)
                                             Main.btnAbout.PerformClick()
                                         End Sub, 1)
                   ' No message box came up while the About window opened or its link was
                   ' followed.
                   Assert.Empty(UI.Messages)
               End Sub)
        ' The version label must show the full four-part assembly version, and the web label must
        ' show the same address that the click then hands to the shell.
        Assert.Equal({"About Products Manager", Version.ToString, "Products Manager", "http://127.0.0.1:8765/"}, shown)
        ' The click opened exactly one item, the web address.
        Assert.Equal({"http://127.0.0.1:8765/"}, opened)
    End Sub

    ''' <summary>Serves update.txt with this version from a temp folder on info.txt's update port while the action runs.</summary>
    Private Shared Sub WithUpdateServer(serverVersion As String, action As Action)
        ' A GUID in the folder name keeps runs from sharing or overwriting each other's
        ' update.txt.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "update-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim content = $"<Version>{vbLf}{serverVersion}{vbLf}<History>{vbLf}{serverVersion} Newest change.{vbLf}1.0.0.0 First release.{vbLf}<History end>{vbLf}"
        IO.File.WriteAllText(IO.Path.Combine(folder, "update.txt"), content)
        Dim port = New Uri(OEM.UpdateURL).Port
        ' python3's http.server serves the folder's files by path on that port.
        Dim server = Process.Start(New ProcessStartInfo("python3", $"-m http.server --bind 127.0.0.1 --directory ""{folder}"" {port}") With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        Try
            ' Waits until a download returns exactly this content, which shows that this server is
            ' the one answering; any exception while it starts counts as not ready yet.
            Assert.True(UI.WaitFor(Function()
                                       Try
                                           Using client As New Net.WebClient
                                               Return client.DownloadString(OEM.UpdateURL) = content
                                           End Using
                                       Catch
                                           Return False
                                       End Try
                                   End Function), "The update stand-in did not answer.")
            action()
        Finally
            ' Kill followed by WaitForExit frees the port before the next WithUpdateServer call
            ' reuses it, as the test below does twice in a row, and before the folder is deleted.
            If Not server.HasExited Then server.Kill()
            server.WaitForExit()
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the update window and returns its details once the check it runs on Load is done;
    ''' answers the message box that the check shows first when expected (it opens during Load).
    ''' </summary>
    Private Shared Function CheckForUpdate(expectMessage As Boolean, Optional pressDownloadFolder As Boolean = False) As String
        ' Stays Nothing until the polling timer reads the update window's details box.
        Dim details As String = Nothing
        Dim answer = Sub(f As Form)
                         ' Any form other than frmUpdate is the check's message box, which is
                         ' answered with OK.
                         Dim update = TryCast(f, frmUpdate)
                         If update Is Nothing Then UI.Click("OK")(f) : Return
                         ' A WinForms timer polls every 50 ms on the UI thread, and the handler
                         ' returns at once. This lets the window finish its check instead of being
                         ' read too early.
                         Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                         Dim limit = Date.Now.AddSeconds(20)
                         AddHandler timer.Tick, Sub()
                                                    ' The details are ready only when the box has text
                                                    ' and the update window is the last open form,
                                                    ' meaning no message box is still open above it.
                                                    Dim loaded = update.TextBoxUpdteDetails.TextLength > 0 AndAlso Application.OpenForms.Cast(Of Form).Last Is update
                                                    ' After 20 seconds the timer stops waiting and reads
                                                    ' whatever text is there.
                                                    If Not loaded AndAlso Date.Now < limit Then Return
                                                    timer.Dispose()
                                                    details = update.TextBoxUpdteDetails.Text
                                                    If pressDownloadFolder Then update.ButtonOpenDownloadFolder.PerformClick()
                                                    update.btnClose.PerformClick()
                                                End Sub
                         timer.Start()
                     End Sub
        UI.Answer(answer)
        ' The same handler is queued twice when a message box is expected. It sorts forms by type,
        ' so it does not matter which form opens first.
        If expectMessage Then UI.Answer(answer)
        ' details is returned after the click comes back, which happens once the timer has pressed
        ' btnClose.
        Main.btnUpdate.PerformClick()
        Return details
    End Function

    <Fact>
    Public Sub UpdateReportsNewerSameOrNoVersionAndOpensTheDownloadFolder()
        Dim opened As String() = Nothing
        UI.Run(Sub()
                   Main.Show()
                   Dim newer = New Version(Version.Major + 1, 0, 0, 0).ToString
                   WithUpdateServer(newer, Sub()
                                               ' The window shows the history lines with CRLF
                                               ' endings, although the server sends LF.
                                               Assert.Equal($"{newer} Newest change.{vbCrLf}1.0.0.0 First release.{vbCrLf}", CheckForUpdate(True))
                                               ' One message box, the one the check opens during
                                               ' Load, announcing the newer version.
                                               Assert.Single(UI.Messages)
                                               Assert.EndsWith(": New version is available for download!", UI.Messages(0))
                                           End Sub)
                   ' Same version as the running one: the details begin with "You have the latest
                   ' version" and a blank line, and no message box is queued.
                   WithUpdateServer(Version.ToString, Sub()
                                                          ' pressDownloadFolder clicks the download-folder
                                                          ' button, and the shell log records what it opened.
                                                          opened = WithShellLog(Sub()
                                                                                    Assert.Equal($"You have the latest version{vbCrLf}{vbCrLf}{Version} Newest change.{vbCrLf}1.0.0.0 First release.{vbCrLf}", CheckForUpdate(False, True))
                                                                                End Sub, 1)
                                                      End Sub)
                   ' Server down.
                   Assert.Equal("Fail to get update info", CheckForUpdate(False))
                   ' Messages are not cleared between checks, so the count is still one. Neither
                   ' the same-version check nor the failed check opened a message box.
                   Assert.Single(UI.Messages)
               End Sub)
        ' The download folder opened is the update host's downloads/ path.
        Assert.Equal({"http://127.0.0.1:8765/downloads/"}, opened)
    End Sub

End Class
