' Builds and sends one HTML email per recipient from a form that holds a recipient list, a
' subject, a rich-text body and a list of files to attach. PreparaInvio is reached from the send
' button or the menu. It copies the list contents, the subject and the body converted to HTML into
' fields, checks them, and starts BG1. BG1_DoWork sends each message in its own SMTP session built
' from My.Settings, writes failures to the error log and reports progress after each send, which
' BG1_ProgressChanged turns into the Status counter. BG1_RunWorkerCompleted resets the progress
' bar and counter and shows the outcome, and settings are saved when the form closes.
Imports System.Net.Mail
Imports System.Text
Imports RichTextBoxExtended
Imports System.ComponentModel
Imports System.IO

Namespace MassMailer
Public Class Form1

    ''' <summary>
    ''' PreparaInvio fills these with the recipient list and the attachment items, and BG1_DoWork
    ''' loops over them instead of the form's list controls.
    ''' </summary>
    Private iDestinatari As New ArrayList
    Private iAllegati As New ArrayList

    ''' <summary>
    ''' PreparaInvio fills these with the HTML body and the subject for BG1_DoWork; both start
    ''' empty, which PreparaInvio's checks reject.
    ''' </summary>
    Private iBody As String = ""
    Private iOggetto As String = ""

    ''' <summary>
    ''' Number of the message being sent, shown in Status. It starts at 1, and BG1_ProgressChanged
    ''' advances it after each send but the last, so three recipients show 1/3, then 2/3, then 3/3.
    ''' </summary>
    Private part As Integer = 1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the add-recipient menu at the cursor, converting the cursor's screen position to
        ' coordinates relative to Button1.
        AddRecipientMenuStrip.Show(Button1, Button1.PointToClient(Cursor.Position))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i As Integer
        ' Removes selected items from the last index down, because SelectedItems shrinks after
        ' each removal; with three selected the loop takes indexes 2, 1, 0, and each index is
        ' still valid when used.
        For i = ListDestinatari.SelectedItems.Count - 1 To 0 Step -1
            ListDestinatari.Items.Remove(ListDestinatari.SelectedItems(i))
        Next
        ' Keeps the caption count in step with the list, as each handler that changes the list
        ' does.
        GroupBox1.Text = "Destinatari (" & ListDestinatari.Items.Count & ")"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ListDestinatari.Items.Clear()
        GroupBox1.Text = "Destinatari (" & ListDestinatari.Items.Count & ")"
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim iLVI As ListViewItem
        Dim iFI As IO.FileInfo

        OFD1.Filter = "Qualunque File|*.*"
        OFD1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        If OFD1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        iFI = New IO.FileInfo(OFD1.FileName)
        iLVI = New ListViewItem(iFI.Name)
        ' Tag holds the full path, which the sending code passes to the attachment calls; the
        ' item's text shows only the file name.
        iLVI.Tag = iFI.FullName
        AllegatiList.Items.Add(iLVI)
        GroupBox3.Text = "Allegati (" & AllegatiList.Items.Count & ")"
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        AllegatiList.Items.Clear()
        GroupBox3.Text = "Allegati (" & AllegatiList.Items.Count & ")"
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Form2.ShowDialog(Me)
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
    End Sub

    Private Sub InviaPosta()
        ' Sends on the calling thread with a new SmtpClient per recipient; an exception for one
        ' recipient is shown in a message box and the loop goes on to the next.
        Dim iItem, iAllegato As Object
        Dim iMail As System.Net.Mail.MailMessage
        Dim smtp As System.Net.Mail.SmtpClient
        For Each iItem In ListDestinatari.Items
            smtp = New SmtpClient
            smtp.Credentials = New System.Net.NetworkCredential(My.Settings.username, My.Settings.password)
            smtp.Port = My.Settings.port
            smtp.Host = My.Settings.smtpserver
            smtp.EnableSsl = My.Settings.SSL
            iMail = New System.Net.Mail.MailMessage
            Try
                iMail.From = New System.Net.Mail.MailAddress(My.Settings.email, My.Settings.nome, System.Text.Encoding.UTF8)
                iMail.To.Add(iItem)
                iMail.Subject = Me.OggettoText.Text
                iMail.IsBodyHtml = True
                iMail.Body = sRTF_To_HTML(Me.CorpoText.RichText)
                For Each iAllegato In Me.AllegatiList.Items
                    ' iAllegato is late bound, so tag resolves at run time to the Tag path set in
                    ' Button5_Click.
                    iMail.Attachments.Add(New System.Net.Mail.Attachment(iAllegato.tag))
                Next
                smtp.Send(iMail)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call PreparaInvio()
    End Sub

    ''' <summary>
    ''' Copies the form contents into fields, checks them, then starts the worker. Each check exits
    ''' before RunWorkerAsync, so nothing is sent if the recipient list, body or subject is empty.
    ''' While the worker is still sending, a new press does nothing.
    ''' </summary>
    Private Sub PreparaInvio()
        If BG1.IsBusy Then Exit Sub
        ' Clearing first means a batch holds only what is on the form now, with no leftovers from
        ' an earlier batch.
        iDestinatari.Clear()
        iAllegati.Clear()

        Dim iItem, iAllegato As Object

        For Each iItem In ListDestinatari.Items
            iDestinatari.Add(iItem)
        Next

        ' The empty-body check below runs on this converted HTML, not on the raw rich text.
        iBody = sRTF_To_HTML(Me.CorpoText.RichText)
        iOggetto = Me.OggettoText.Text

        For Each iAllegato In AllegatiList.Items
            iAllegati.Add(iAllegato)
        Next

        If iDestinatari.Count < 1 Then
            MessageBox.Show("Nessun destinatario nell'elenco.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If iBody.Length < 1 Then
            MessageBox.Show("Il corpo della mail è vuoto.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If iOggetto.Length < 1 Then
            MessageBox.Show("L'oggetto è vuoto.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        Status.Text = "Invio 1/" & iDestinatari.Count
        part = 1
        ' Marquee style animates without a value; PB1 goes back to Blocks with value 0 when the
        ' worker completes.
        PB1.Style = ProgressBarStyle.Marquee

        BG1.RunWorkerAsync()

    End Sub

    Private Sub BG1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BG1.DoWork

        Dim iMailMan As Chilkat.MailMan
        Dim iResult As Boolean
        Dim iMail As Chilkat.Email
        Dim iItem As Object
        Dim iAllegato As Object

        ' Runs on the worker thread and reads recipients, subject, body and attachments from the
        ' fields filled by PreparaInvio rather than from the controls.
        For Each iItem In iDestinatari

            ' A new MailMan, unlock call and SMTP settings are set up for each recipient, and the
            ' connection is closed after each send, so every message goes out in its own session.
            iMailMan = New Chilkat.MailMan()
            iResult = iMailMan.UnlockComponent("CHILKAT_UNLOCK_CODE")
            iMailMan.SmtpHost = My.Settings.smtpserver
            iMailMan.SmtpUsername = My.Settings.username
            iMailMan.SmtpPassword = My.Settings.password
            iMailMan.SmtpPort = My.Settings.port
            iMailMan.SmtpSsl = My.Settings.SSL

            iMail = New Chilkat.Email()
            iMail.Subject = iOggetto
            iMail.SetHtmlBody(iBody)
            iMail.From = My.Settings.nome & "<" & My.Settings.email & ">"
            ' The address serves as both the display name and the address.
            iMail.AddTo(iItem, iItem)
            For Each iAllegato In iAllegati
                iMail.AddFileAttachment(iAllegato.tag)
            Next

            Dim success As Boolean
            success = iMailMan.SendEmail(iMail)
            ' A failed send does not throw; it is written to the error log with the recipient and
            ' the component's error text, and the loop continues, so BG1_RunWorkerCompleted still
            ' reports completion.
            If Not success Then
                SaveToErrorLog(iItem + ": " + iMailMan.LastErrorText)
            End If
            iMailMan.CloseSmtpConnection()

            ' Reported once per recipient whether or not the send succeeded; BG1_ProgressChanged
            ' does not read the value 1.
            BG1.ReportProgress(1)
        Next

    End Sub

    Private Sub BG1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BG1.ProgressChanged
        If part < iDestinatari.Count Then part += 1
        Status.Text = "Invio " & part & "/" & iDestinatari.Count
    End Sub

    Private Sub BG1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BG1.RunWorkerCompleted
        ' This completion text is replaced by the error message when e.Error is set, which happens
        ' when DoWork throws, not when a single send fails.
        Status.Text = "Invio di " & iDestinatari.Count & " email completato."
        part = 1
        PB1.Style = ProgressBarStyle.Blocks
        PB1.Value = 0
        If e.Error IsNot Nothing Then
            Status.Text = e.Error.Message
            MessageBox.Show(e.Error.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            MessageBox.Show("Invio completato.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.mainico
        Me.Text &= " " & My.Application.Info.Version.ToString.Substring(0, 3)
    End Sub

    Private Sub OpzioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpzioniToolStripMenuItem1.Click
        Form2.ShowDialog(Me)
    End Sub

    Private Sub InviaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InviaToolStripMenuItem1.Click
        Call PreparaInvio()
    End Sub

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem2.Click
        Application.Exit()
    End Sub

    Private Sub InformazioniSuMassMailerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniSuMassMailerToolStripMenuItem1.Click
        AboutBox1.ShowDialog(Me)
    End Sub

    Private Sub LeggiLogDegliErroriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeggiLogDegliErroriToolStripMenuItem.Click
        ExecErrorLog()
    End Sub

    Private Sub CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem.Click
        Call LoadTXTFile()
    End Sub

    Private Sub LoadTXTFile()
        OFD1.Filter = "File TXT|*.txt"
        OFD1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        If OFD1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim sr As New StreamReader(OFD1.FileName)
        Dim inputText As String = ""
        ' Peek returns -1 at end of file; each line is trimmed and blank lines are skipped, while
        ' a repeated address is added again.
        While sr.Peek <> -1
            inputText = sr.ReadLine.Trim()

            If inputText.Length > 0 Then
                ListDestinatari.Items.Add(inputText)
            End If
        End While
        sr.Close()
        GroupBox1.Text = "Destinatari (" & ListDestinatari.Items.Count & ")"
    End Sub

    Private Sub AggiungiUnIndirizzoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiungiUnIndirizzoToolStripMenuItem.Click
        Dim iIndirizzo As String = InputBox("Inserisci indirizzo email", Me.Text)
        ' InputBox returns an empty string on cancel, so nothing is added then; any other text is
        ' added as typed.
        If iIndirizzo.Length > 0 Then ListDestinatari.Items.Add(iIndirizzo)
        GroupBox1.Text = "Destinatari (" & ListDestinatari.Items.Count & ")"
    End Sub
End Class
End Namespace
