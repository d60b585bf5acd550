'Form to display Counter while reading from device
'It starts count seconds of timer control with defined progressbar. At the end (zero event) the dialog closes.

Public Class DialogCounter
    Private count As Integer
    Public Sub New(ByVal title As String, ByVal infoText As String, ByVal countTime As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.count = countTime
        CountTimer.Start()
        Me.Text = title
        ProgressBar1.Maximum = countTime
        Label1.Text = infoText
        Label2.Text = String.Format("{0} {1} {2}.", My.Resources.PleaseWait, count, My.Resources.Seconds)
        btnCancel.Text = My.Resources.frmLogin_btnCancel_Text
    End Sub

    ''' <summary>
    ''' Each one-second tick counts down by one. The tick after count reaches zero closes the dialog
    ''' with OK, so a countTime of 3 closes after about 4 seconds.
    ''' </summary>
    Private Sub CountTimer_Tick(sender As Object, e As EventArgs) Handles CountTimer.Tick
        If count > 0 Then
            count -= 1
            ' With countTime 5, the first tick sets count to 4 and Value to 1.
            ProgressBar1.Value = ProgressBar1.Maximum - count
            Label2.Text = String.Format("{0} {1} {2}.", My.Resources.PleaseWait, count, My.Resources.Seconds)
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
