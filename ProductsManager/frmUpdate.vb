''' <summary>
''' Checks for a newer release when the form loads and whenever the check button is pressed.
''' btnCheck_Click gets the update text from DownloadUpdateFileAsync and splits it into lines. It
''' compares the line after "&lt;Version&gt;" with the running assembly version. It then lists the
''' lines between "&lt;History&gt;" and "&lt;History end&gt;" in the details box.
''' </summary>
Public Class frmUpdate

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = "Software update"
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCheck_Click(sender As Object, e As EventArgs) Handles btnCheck.Click
        Cursor = Cursors.WaitCursor
        TextBoxUpdteDetails.Clear()
        Try

            ' This call blocks until the download ends, and Nothing means the download failed.
            Dim s As String = DownloadUpdateFileAsync()
            If s = Nothing Then
                TextBoxUpdteDetails.Text = "Fail to get update info"
            Else
                Dim parts As String() = Split(s, vbLf)

                If My.Application.Info.Version < New Version(parts(Array.FindIndex(parts, Function(s1) s1 = "<Version>") + 1)) Then
                    MsgBox("New version is available for download!")
                Else
                    TextBoxUpdteDetails.Text = "You have the latest version" & vbCrLf & vbCrLf
                End If

                Dim historyStartIndex As Integer = Array.FindIndex(parts, Function(s1) s1 = "<History>") + 1
                ' If "<History end>" is absent, FindIndex returns -1, so the bound is -2 and no
                ' history is shown.
                For i As Integer = historyStartIndex To Array.FindIndex(parts, Function(s1) s1 = "<History end>") - 1
                    TextBoxUpdteDetails.Text += parts(i) & vbCrLf
                Next
            End If

        Catch ex As Exception
            ' A missing or malformed version line also ends up here.
            TextBoxUpdteDetails.Text = "Fail to get update info"
        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Download the update information file
    ''' </summary>
    ''' <returns>Content of the update information file</returns>
    Friend Function DownloadUpdateFileAsync() As String

        Try
            Using client As New System.Net.WebClient()
                ' Any network or URL error is swallowed, and Nothing is returned.
                Return client.DownloadString(modVariabli.OEM.UpdateURL)

            End Using
        Catch ex As Exception
        End Try

        Return Nothing
    End Function

    Private Sub ButtonOpenDownloadFolder_Click(sender As Object, e As EventArgs) Handles ButtonOpenDownloadFolder.Click
        Try
            Process.Start(modVariabli.OEM.DownloadFolder)
        Catch ex As Exception
            ' Mono's shell start finds no desktop shell; hand the folder to xdg-open.
            Try : Process.Start("xdg-open", $"""{modVariabli.OEM.DownloadFolder}""") : Catch : End Try

        End Try

    End Sub

    Private Sub frmUpdate_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The handler ignores its arguments, so passing Nothing is harmless.
        btnCheck_Click(Nothing, Nothing)
    End Sub
End Class
