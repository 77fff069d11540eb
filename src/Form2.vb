Namespace MassMailer
Public Class Form2

    ''' <summary>
    ''' Fills the fields from the settings each time the dialog is shown.
    ''' </summary>
    Private Sub Form2_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Hiding the dialog also raises this event. Because the fields are reloaded only on show,
        ' text that was edited and then cancelled is replaced by the stored values the next time
        ' the dialog opens.
        If Not Me.Visible Then Exit Sub
        ServerText.Text = My.Settings.smtpserver
        PortaNumeric.Value = My.Settings.port
        UtenteText.Text = My.Settings.username
        PasswordText.Text = My.Settings.password
        EmailText.Text = My.Settings.email
        NomeText.Text = My.Settings.nome
        SSLCheck.Checked = My.Settings.SSL
    End Sub

    ''' <summary>
    ''' Only this handler writes the fields into the settings, so closing the dialog any other way
    ''' leaves the stored values as they were.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        My.Settings.smtpserver = ServerText.Text
        My.Settings.port = PortaNumeric.Value
        My.Settings.username = UtenteText.Text
        My.Settings.password = PasswordText.Text
        My.Settings.email = EmailText.Text
        My.Settings.nome = NomeText.Text
        My.Settings.SSL = SSLCheck.Checked
    End Sub
End Class
End Namespace
