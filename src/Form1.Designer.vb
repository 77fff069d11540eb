Namespace MassMailer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ListDestinatari = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.AddRecipientMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AggiungiUnIndirizzoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CorpoText = New RichTextBoxExtended.RichTextBoxExtended
        Me.Label2 = New System.Windows.Forms.Label
        Me.OggettoText = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.AllegatiList = New System.Windows.Forms.ListView
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog
        Me.BG1 = New System.ComponentModel.BackgroundWorker
        Me.PB1 = New System.Windows.Forms.ProgressBar
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpzioniToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InviaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.LeggiLogDegliErroriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.EsciToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.InformazioniSuMassMailerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpzioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.EsciToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.InformazioniSuMassMailerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CreditsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EDITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Status = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.AddRecipientMenuStrip.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListDestinatari
        '
        Me.ListDestinatari.FormattingEnabled = True
        Me.ListDestinatari.Location = New System.Drawing.Point(6, 19)
        Me.ListDestinatari.Name = "ListDestinatari"
        Me.ListDestinatari.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListDestinatari.Size = New System.Drawing.Size(120, 407)
        Me.ListDestinatari.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.ListDestinatari)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 468)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Destinatari"
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(90, 428)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(35, 36)
        Me.Button3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.Button3, "Svuota Elenco Destinatari")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(48, 428)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(35, 36)
        Me.Button2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Button2, "Elimina Destinatario Selezionato")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.ContextMenuStrip = Me.AddRecipientMenuStrip
        Me.Button1.Image = My.Resources.Resources.add24
        Me.Button1.Location = New System.Drawing.Point(6, 428)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(35, 36)
        Me.Button1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Button1, "Apri File Destinatari")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'AddRecipientMenuStrip
        '
        Me.AddRecipientMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiUnIndirizzoToolStripMenuItem, Me.CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem})
        Me.AddRecipientMenuStrip.Name = "ContextMenuStrip1"
        Me.AddRecipientMenuStrip.Size = New System.Drawing.Size(290, 48)
        '
        'AggiungiUnIndirizzoToolStripMenuItem
        '
        Me.AggiungiUnIndirizzoToolStripMenuItem.Image = My.Resources.Resources.add24
        Me.AggiungiUnIndirizzoToolStripMenuItem.Name = "AggiungiUnIndirizzoToolStripMenuItem"
        Me.AggiungiUnIndirizzoToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.AggiungiUnIndirizzoToolStripMenuItem.Text = "Aggiungi un indirizzo"
        '
        'CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem
        '
        Me.CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem.Image = My.Resources.Resources.open24
        Me.CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem.Name = "CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem"
        Me.CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem.Text = "Carica File Di Testo (un indirizzo per riga)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CorpoText)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.OggettoText)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(155, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(541, 354)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Contenuto"
        '
        'CorpoText
        '
        Me.CorpoText.AcceptsTab = False
        Me.CorpoText.AutoWordSelection = False
        Me.CorpoText.BulletIndent = 0
        Me.CorpoText.DefaultFontName = "Arial"
        Me.CorpoText.DefaultFontSize = 12
        Me.CorpoText.DetectUrls = True
        Me.CorpoText.HideSelection = False
        Me.CorpoText.Lines = New String(-1) {}
        Me.CorpoText.Location = New System.Drawing.Point(10, 94)
        Me.CorpoText.Location_AlignToolbar = New System.Drawing.Point(159, 0)
        Me.CorpoText.Location_BoldToolbar = New System.Drawing.Point(3, 0)
        Me.CorpoText.Location_FontToolbar = New System.Drawing.Point(240, 0)
        Me.CorpoText.Name = "CorpoText"
        Me.CorpoText.ReadOnly = False
        Me.CorpoText.RichText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1040{\fonttbl{\f0\fnil\fcharset0 Microsoft Sa" & _
            "ns Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.CorpoText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Both
        Me.CorpoText.ShortcutsEnabled = True
        Me.CorpoText.ShowFormattingToolbar = True
        Me.CorpoText.Size = New System.Drawing.Size(525, 254)
        Me.CorpoText.TabIndex = 3
        Me.CorpoText.WordWrap = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Corpo"
        '
        'OggettoText
        '
        Me.OggettoText.Location = New System.Drawing.Point(10, 37)
        Me.OggettoText.Name = "OggettoText"
        Me.OggettoText.Size = New System.Drawing.Size(525, 20)
        Me.OggettoText.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Oggetto"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.AllegatiList)
        Me.GroupBox3.Location = New System.Drawing.Point(155, 388)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(541, 107)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Allegati"
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(494, 70)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(35, 30)
        Me.Button4.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.Button4, "Svuota Allegati")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(494, 19)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(35, 30)
        Me.Button5.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Button5, "Aggiungi Allegato")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'AllegatiList
        '
        Me.AllegatiList.Location = New System.Drawing.Point(6, 19)
        Me.AllegatiList.MultiSelect = False
        Me.AllegatiList.Name = "AllegatiList"
        Me.AllegatiList.Size = New System.Drawing.Size(482, 81)
        Me.AllegatiList.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.AllegatiList.TabIndex = 0
        Me.AllegatiList.UseCompatibleStateImageBehavior = False
        Me.AllegatiList.View = System.Windows.Forms.View.List
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.send32
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.Location = New System.Drawing.Point(531, 501)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(165, 45)
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "Invia"
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.Gear32
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(12, 501)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(165, 45)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "Opzioni"
        Me.ToolTip1.SetToolTip(Me.Button7, "Apri File Destinatari")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'BG1
        '
        Me.BG1.WorkerReportsProgress = True
        Me.BG1.WorkerSupportsCancellation = True
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(211, 501)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(259, 26)
        Me.PB1.Step = 1
        Me.PB1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB1.TabIndex = 6
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem2, Me.ToolStripMenuItem4})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(708, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem2
        '
        Me.FileToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpzioniToolStripMenuItem1, Me.InviaToolStripMenuItem1, Me.ToolStripMenuItem5, Me.LeggiLogDegliErroriToolStripMenuItem, Me.ToolStripMenuItem6, Me.EsciToolStripMenuItem2})
        Me.FileToolStripMenuItem2.Name = "FileToolStripMenuItem2"
        Me.FileToolStripMenuItem2.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem2.Text = "File"
        '
        'OpzioniToolStripMenuItem1
        '
        Me.OpzioniToolStripMenuItem1.Image = My.Resources.Resources.Gear16
        Me.OpzioniToolStripMenuItem1.Name = "OpzioniToolStripMenuItem1"
        Me.OpzioniToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.OpzioniToolStripMenuItem1.Text = "Opzioni"
        '
        'InviaToolStripMenuItem1
        '
        Me.InviaToolStripMenuItem1.Image = My.Resources.Resources.send16
        Me.InviaToolStripMenuItem1.Name = "InviaToolStripMenuItem1"
        Me.InviaToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.InviaToolStripMenuItem1.Text = "Invia"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(184, 6)
        '
        'LeggiLogDegliErroriToolStripMenuItem
        '
        Me.LeggiLogDegliErroriToolStripMenuItem.Image = My.Resources.Resources.error16
        Me.LeggiLogDegliErroriToolStripMenuItem.Name = "LeggiLogDegliErroriToolStripMenuItem"
        Me.LeggiLogDegliErroriToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.LeggiLogDegliErroriToolStripMenuItem.Text = "Leggi Log Degli Errori"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(184, 6)
        '
        'EsciToolStripMenuItem2
        '
        Me.EsciToolStripMenuItem2.Image = My.Resources.Resources.exit16
        Me.EsciToolStripMenuItem2.Name = "EsciToolStripMenuItem2"
        Me.EsciToolStripMenuItem2.Size = New System.Drawing.Size(187, 22)
        Me.EsciToolStripMenuItem2.Text = "Esci"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformazioniSuMassMailerToolStripMenuItem1})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem4.Text = "?"
        '
        'InformazioniSuMassMailerToolStripMenuItem1
        '
        Me.InformazioniSuMassMailerToolStripMenuItem1.Image = My.Resources.Resources.info16
        Me.InformazioniSuMassMailerToolStripMenuItem1.Name = "InformazioniSuMassMailerToolStripMenuItem1"
        Me.InformazioniSuMassMailerToolStripMenuItem1.Size = New System.Drawing.Size(220, 22)
        Me.InformazioniSuMassMailerToolStripMenuItem1.Text = "Informazioni Su MassMailer"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpzioniToolStripMenuItem, Me.InviaToolStripMenuItem, Me.ToolStripMenuItem3, Me.EsciToolStripMenuItem1})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'OpzioniToolStripMenuItem
        '
        Me.OpzioniToolStripMenuItem.Image = My.Resources.Resources.Gear16
        Me.OpzioniToolStripMenuItem.Name = "OpzioniToolStripMenuItem"
        Me.OpzioniToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.OpzioniToolStripMenuItem.Text = "Opzioni"
        '
        'InviaToolStripMenuItem
        '
        Me.InviaToolStripMenuItem.Image = My.Resources.Resources.send16
        Me.InviaToolStripMenuItem.Name = "InviaToolStripMenuItem"
        Me.InviaToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.InviaToolStripMenuItem.Text = "Invia"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(112, 6)
        '
        'EsciToolStripMenuItem1
        '
        Me.EsciToolStripMenuItem1.Image = My.Resources.Resources.exit16
        Me.EsciToolStripMenuItem1.Name = "EsciToolStripMenuItem1"
        Me.EsciToolStripMenuItem1.Size = New System.Drawing.Size(115, 22)
        Me.EsciToolStripMenuItem1.Text = "Esci"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformazioniSuMassMailerToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem2.Text = "?"
        '
        'InformazioniSuMassMailerToolStripMenuItem
        '
        Me.InformazioniSuMassMailerToolStripMenuItem.Image = My.Resources.Resources.info16
        Me.InformazioniSuMassMailerToolStripMenuItem.Name = "InformazioniSuMassMailerToolStripMenuItem"
        Me.InformazioniSuMassMailerToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.InformazioniSuMassMailerToolStripMenuItem.Text = "Informazioni su MassMailer"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EsciToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.EsciToolStripMenuItem.Text = "Esci"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreditsToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'CreditsToolStripMenuItem
        '
        Me.CreditsToolStripMenuItem.Name = "CreditsToolStripMenuItem"
        Me.CreditsToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.CreditsToolStripMenuItem.Text = "About"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'EDITToolStripMenuItem
        '
        Me.EDITToolStripMenuItem.Name = "EDITToolStripMenuItem"
        Me.EDITToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.EDITToolStripMenuItem.Text = "EDIT"
        '
        'Status
        '
        Me.Status.AutoSize = True
        Me.Status.Location = New System.Drawing.Point(208, 533)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(41, 13)
        Me.Status.TabIndex = 8
        Me.Status.Text = "Pronto."
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(708, 552)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MassMailer"
        Me.GroupBox1.ResumeLayout(False)
        Me.AddRecipientMenuStrip.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListDestinatari As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OggettoText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CorpoText As RichTextBoxExtended.RichTextBoxExtended
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents AllegatiList As System.Windows.Forms.ListView
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BG1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpzioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InviaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniSuMassMailerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EDITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpzioniToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InviaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EsciToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniSuMassMailerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents LeggiLogDegliErroriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddRecipientMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AggiungiUnIndirizzoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaricaFileTXTunIndirizzoPerLineaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
