Namespace MassMailer
Public Class AboutBox1

    ''' <summary>
    ''' Fills the caption and all four labels from the assembly's information at load time, so the
    ''' version shown follows the build without any text written into the form.
    ''' </summary>
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Informazioni su " & My.Application.Info.Title
        TitoloLabel.Text = My.Application.Info.Title
        VersioneLabel.Text = "Versione " & My.Application.Info.Version.ToString
        CopyrightLabel.Text = My.Application.Info.Copyright
        DescrizioneLabel.Text = My.Application.Info.Description
    End Sub
End Class
End Namespace
