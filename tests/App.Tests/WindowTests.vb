Imports MassMailer

''' <summary>
''' xUnit builds a new instance for each test and disposes it afterwards. Each test therefore starts
''' with a fresh Form1, its own temporary folder, and no error log.
''' </summary>
Public Class WindowTests
    Implements IDisposable

    Private ReadOnly f As New Form1
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    ''' <summary>
    ''' This is the same file that SaveToErrorLog appends to, as long as the program's assembly sits
    ''' in the test run's base directory.
    ''' </summary>
    Private ReadOnly errorLog As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ErrorLog.txt")

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        ' Deleting the log first lets tests count its lines exactly or check that it is absent.
        ' File.Delete does not throw when the file is missing.
        IO.File.Delete(errorLog)
        f.Show()
        ' Pumps the pending messages so the window has finished showing before a test touches its
        ' controls.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        IO.Directory.Delete(folder, True)
    End Sub

    Private Function NewFile(ByVal name As String, ByVal text As String) As String
        Dim path As String = IO.Path.Combine(folder, name)
        IO.File.WriteAllText(path, text)
        Return path
    End Function

    ''' <summary>The box of the body editor, where the user types.</summary>
    Private Function Body() As RichTextBox
        ' The editor is a composite control, and the user's text lives in the one RichTextBox
        ' among its children.
        Return f.CorpoText.Controls.OfType(Of RichTextBox).First()
    End Function

    <Fact>
    Public Sub StartShowsTitleAndIcon()
        Assert.Equal("MassMailer 1.0", f.Text)
        ' Sizes are compared because two Icon objects do not compare equal by value.
        Assert.Equal(My.Resources.mainico.Size, f.Icon.Size)
    End Sub

    <Fact>
    Public Sub AddOneRecipient()
        ' The answer must be queued before the click, because the click opens a modal dialog and
        ' does not return until it closes. The timer ticks inside that dialog's message loop.
        Answer(Sub(d) Press(d, "OK", "mario@example.com"))
        f.AggiungiUnIndirizzoToolStripMenuItem.PerformClick()
        Assert.Equal({"mario@example.com"}, f.ListDestinatari.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub LoadRecipientsFromTextFile()
        ' The file has a blank line, an address padded with spaces and a trailing newline. Only
        ' three trimmed addresses are expected, and the caption must count 3.
        Dim list As String = NewFile("elenco.txt", "a@example.com" & vbLf & vbLf & "  b@example.com  " & vbLf & "c@example.com" & vbLf)
        ' Press types the file's path into the open dialog's name box before pressing Open.
        Answer(Sub(d) Press(d, "Open", list))
        f.CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem.PerformClick()
        Assert.Equal({"a@example.com", "b@example.com", "c@example.com"}, f.ListDestinatari.Items.Cast(Of String))
        Assert.Equal("Destinatari (3)", f.GroupBox1.Text)
    End Sub

    <Fact>
    Public Sub RemoveSelectedThenClearRecipients()
        f.ListDestinatari.Items.AddRange({"a@example.com", "b@example.com", "c@example.com"})
        f.ListDestinatari.SetSelected(0, True)
        f.ListDestinatari.SetSelected(2, True)
        ' Items 0 and 2 are both selected, so one press must remove both and leave only b, with
        ' the caption updated to 1.
        f.Button2.PerformClick()
        Assert.Equal({"b@example.com"}, f.ListDestinatari.Items.Cast(Of String))
        Assert.Equal("Destinatari (1)", f.GroupBox1.Text)
        f.Button3.PerformClick()
        Assert.Empty(f.ListDestinatari.Items)
        Assert.Equal("Destinatari (0)", f.GroupBox1.Text)
    End Sub

    <Fact>
    Public Sub AddThenClearAttachments()
        Dim path As String = NewFile("relazione.pdf", "%PDF")
        Answer(Sub(d) Press(d, "Open", path))
        f.Button5.PerformClick()
        Dim item As ListViewItem = Assert.Single(f.AllegatiList.Items.Cast(Of ListViewItem))
        Assert.Equal("relazione.pdf", item.Text)
        ' The item shows just the file name, while its Tag keeps the full path used for sending.
        Assert.Equal(path, item.Tag)
        Assert.Equal("Allegati (1)", f.GroupBox3.Text)
        f.Button4.PerformClick()
        Assert.Empty(f.AllegatiList.Items)
        Assert.Equal("Allegati (0)", f.GroupBox3.Text)
    End Sub

    <Fact>
    Public Sub BoldButtonMakesTheSelectedWordBold()
        Body().Text = "Ciao mondo"
        Body().Select(0, 4)
        ' The stub keeps its ToolStrips inside a toolbar panel, so the search goes one level down
        ' through the editor's children to find the "B" button.
        f.CorpoText.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.OfType(Of ToolStrip)) _
            .SelectMany(Function(t) t.Items.OfType(Of ToolStripButton)).First(Function(b) b.Text = "B").PerformClick()
        ' Checks the formatting as it reaches the mail: the bold RTF run must come out as strong
        ' in the HTML from sRTF_To_HTML.
        Dim html As String = sRTF_To_HTML(f.CorpoText.RichText)
        Assert.Contains("<strong>Ciao</strong> mondo", html)
    End Sub

    <Fact>
    Public Sub SendLogsEachMailThatTheLibraryRefuses()
        f.ListDestinatari.Items.AddRange({"a@example.com", "b@example.com"})
        f.OggettoText.Text = "Prova"
        Body().Text = "Ciao"
        ' The item is built the way the window builds one, with the name as text and the full path
        ' in Tag.
        f.AllegatiList.Items.Add(New ListViewItem("nota.txt") With {.Tag = NewFile("nota.txt", "nota")})
        ' Presses OK on the first modal dialog that the send button opens.
        Answer(Sub(d) Press(d, "OK"))
        f.Button6.PerformClick()
        f.Button6.PerformClick() ' pressed again while the first send is running: ignored
        ' The mails go out on a worker thread, so the test pumps messages until the status reports
        ' completion, for at most ten seconds.
        WaitFor(Function() f.Status.Text.StartsWith("Invio di"))
        Assert.Equal("Invio di 2 email completato.", f.Status.Text)
        Dim lines As String() = IO.File.ReadAllLines(errorLog)
        ' The stub refuses every send because UnlockComponent never unlocks, so each recipient
        ' gets one log line. If the second click had started another send, there would be four
        ' lines instead of two.
        Assert.Equal(2, lines.Length)
        ' The lines follow the order of the recipient list.
        Assert.EndsWith(" a@example.com: SendEmail: component is not unlocked.", lines(0))
        Assert.EndsWith(" b@example.com: SendEmail: component is not unlocked.", lines(1))
    End Sub

    <Theory>
    <InlineData("", "Ciao", "Prova", "Nessun destinatario nell'elenco.")>
    <InlineData("a@example.com", "", "Prova", "Il corpo della mail è vuoto.")>
    <InlineData("a@example.com", "Ciao", "", "L'oggetto è vuoto.")>
    Public Sub SendWithSomethingMissingWarnsAndSendsNothing(ByVal address As String, ByVal text As String, ByVal subject As String, ByVal warning As String)
        ' Each row leaves exactly one field empty. An empty address means the list stays empty.
        If address <> "" Then f.ListDestinatari.Items.Add(address)
        ' Plain text with nothing in it gives RTF without text, for which sRTF_To_HTML returns ""
        ' and triggers the empty-body warning.
        Body().Text = text
        f.OggettoText.Text = subject
        Dim shown As String = Nothing
        Answer(Sub(d)
                   ' The warning text is read before OK closes the box.
                   shown = MessageText(d)
                   Press(d, "OK")
               End Sub)
        f.InviaToolStripMenuItem1.PerformClick()
        Assert.Equal(warning, shown)
        ' The status stays at "Pronto." and no log file appears, which shows that no mail was
        ' attempted.
        Assert.Equal("Pronto.", f.Status.Text)
        Assert.False(IO.File.Exists(errorLog))
    End Sub

    <Fact>
    Public Sub OptionsAreKeptForTheNextStartUnlessCancelled()
        Answer(Sub(d)
                   Dim options As Form2 = d
                   options.ServerText.Text = "smtp.example.com"
                   options.PortaNumeric.Value = 2525
                   options.UtenteText.Text = "mario"
                   options.PasswordText.Text = "segreta"
                   options.EmailText.Text = "mario@example.com"
                   options.NomeText.Text = "Mario"
                   options.SSLCheck.Checked = True
                   Press(d, "OK")
               End Sub)
        ' Button7 and the options menu item both open Form2, so this test exercises both paths.
        f.Button7.PerformClick()
        Dim shown As String = Nothing
        Answer(Sub(d)
                   Dim options As Form2 = d
                   ' This captures what the reopened dialog loaded from the settings before the
                   ' field is changed and the dialog cancelled.
                   shown = options.ServerText.Text
                   options.ServerText.Text = "altro.example.com"
                   Press(d, "Annulla")
               End Sub)
        f.OpzioniToolStripMenuItem1.PerformClick()
        Assert.Equal("smtp.example.com", shown)
        f.Close()
        ' Closing the window and reloading reads the settings back from their store. The OK values
        ' must survive there, while the cancelled server name must not.
        My.Settings.Reload()
        Assert.Equal({"smtp.example.com", 2525, "mario", "segreta", "mario@example.com", "Mario", True},
                     {My.Settings.smtpserver, My.Settings.port, My.Settings.username, My.Settings.password, My.Settings.email, My.Settings.nome, My.Settings.SSL})
    End Sub

    <Fact>
    Public Sub ErrorLogShowsTheLoggedLines()
        Dim shown As New List(Of String)
        Dim read As Action(Of Form) = Sub(d)
                                          shown.Add(MessageText(d))
                                          Press(d, "OK")
                                      End Sub
        Answer(read)
        ' The first read happens before anything is logged, and the constructor deleted the file,
        ' so the fallback text must appear.
        f.LeggiLogDegliErroriToolStripMenuItem.PerformClick()
        SaveToErrorLog("a@example.com: rifiutata")
        SaveToErrorLog("b@example.com: rifiutata")
        Answer(read)
        f.LeggiLogDegliErroriToolStripMenuItem.PerformClick()
        Assert.Equal("Nessun errore registrato.", shown(0))
        ' The box must show the whole file unchanged, with the date and time prefix on each line.
        Assert.Equal(IO.File.ReadAllText(errorLog), shown(1))
        Assert.Contains(" b@example.com: rifiutata", shown(1))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Dim version As String = Nothing
        Answer(Sub(d)
                   version = CType(d, AboutBox1).VersioneLabel.Text
                   Press(d, "OK")
               End Sub)
        f.InformazioniSuMassMailerToolStripMenuItem1.PerformClick()
        ' The label is built from the assembly version, here 1.0.0.0.
        Assert.Equal("Versione 1.0.0.0", version)
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowAndSavesTheSettings()
        ' Ticks make this name differ from any value saved by an earlier run, so a stale setting
        ' cannot make the test pass.
        Dim nome As String = "Uscita " & Now.Ticks
        My.Settings.nome = nome
        f.EsciToolStripMenuItem2.PerformClick()
        Application.DoEvents()
        ' Exit closes the window, so the form must no longer be visible.
        Assert.False(f.Visible)
        My.Settings.Reload()
        ' After a reload, the name set just before exit must come back from the saved settings.
        Assert.Equal(nome, My.Settings.nome)
    End Sub
End Class
