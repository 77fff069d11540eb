Namespace MassMailer
Module Funzioni

    ''' <summary>
    ''' The error log: a text file beside the program, one line for each mail that failed.
    ''' </summary>
    Private ReadOnly Property ErrorLogFile() As String
        Get
            Return IO.Path.Combine(My.Application.Info.DirectoryPath, "ErrorLog.txt")
        End Get
    End Property

    ''' <summary>
    ''' Turns the RTF of the body into the mail's HTML. Returns "" when the RTF holds no text, so
    ''' that PreparaInvio stops a mail with an empty body.
    ''' </summary>
    Public Function sRTF_To_HTML(ByVal sRTF As String) As String
        Dim html As String = RtfPipe.Rtf.ToHtml(sRTF)
        If Text.RegularExpressions.Regex.Replace(html, "<[^>]*>|&nbsp;|\s", "").Length = 0 Then Return ""
        Return html
    End Function

    ''' <summary>
    ''' Appends a line, with date and time, to the error log. Called from the worker thread.
    ''' </summary>
    Public Sub SaveToErrorLog(ByVal sTesto As String)
        IO.File.AppendAllText(ErrorLogFile, Now.ToString & " " & sTesto & Environment.NewLine)
    End Sub

    Public Sub ExecErrorLog()
        Dim sTesto As String = If(IO.File.Exists(ErrorLogFile), IO.File.ReadAllText(ErrorLogFile), "Nessun errore registrato.")
        MessageBox.Show(sTesto, "Log Degli Errori", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Module
End Namespace
