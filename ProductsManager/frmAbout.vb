Public Class frmAbout

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = String.Format("About {0}", OEM.SoftwareName)
        ' AppLogo.png must sit beside the executable, or Image.FromFile throws and the form cannot
        ' open.
        PictureSoftwareLogo.BackgroundImage = Image.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, "AppLogo.png"))

        lblVersion.Text = My.Application.Info.Version.ToString
        lblCompany.Text = OEM.Company
        lblCompanyWeb.Text = OEM.CompanyWeb

    End Sub

#Region "Function"
    Private Sub PictureSoftwareLogo_Click(sender As Object, e As MouseEventArgs) Handles PictureSoftwareLogo.MouseClick, lblCompany.MouseClick, TableLayoutPanel1.MouseClick, lblCompanyX.MouseClick, lblCompanyWebX.MouseClick
        Me.Close()
    End Sub

    Private Sub lblCompanyWeb_Click(sender As Object, e As EventArgs) Handles lblCompanyWeb.Click
        Try
            ' The shell opens the label text, so it must be a URL; errors are ignored.
            Process.Start(Me.lblCompanyWeb.Text)
        Catch
            ' Mono's shell start finds no desktop shell; hand the address to xdg-open.
            Try : Process.Start("xdg-open", $"""{Me.lblCompanyWeb.Text}""") : Catch : End Try
        End Try
    End Sub
#End Region


End Class
