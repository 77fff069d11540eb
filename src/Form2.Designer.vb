Namespace MassMailer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ServerText = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.PortaNumeric = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.UtenteText = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PasswordText = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.EmailText = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.NomeText = New System.Windows.Forms.TextBox
        Me.SSLCheck = New System.Windows.Forms.CheckBox
        Me.OKButton = New System.Windows.Forms.Button
        Me.AnnullaButton = New System.Windows.Forms.Button
        CType(Me.PortaNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Server SMTP"
        '
        'ServerText
        '
        Me.ServerText.Location = New System.Drawing.Point(100, 15)
        Me.ServerText.Name = "ServerText"
        Me.ServerText.Size = New System.Drawing.Size(200, 20)
        Me.ServerText.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Porta"
        '
        'PortaNumeric
        '
        Me.PortaNumeric.Location = New System.Drawing.Point(100, 43)
        Me.PortaNumeric.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.PortaNumeric.Name = "PortaNumeric"
        Me.PortaNumeric.Size = New System.Drawing.Size(80, 20)
        Me.PortaNumeric.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Utente"
        '
        'UtenteText
        '
        Me.UtenteText.Location = New System.Drawing.Point(100, 71)
        Me.UtenteText.Name = "UtenteText"
        Me.UtenteText.Size = New System.Drawing.Size(200, 20)
        Me.UtenteText.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Password"
        '
        'PasswordText
        '
        Me.PasswordText.Location = New System.Drawing.Point(100, 99)
        Me.PasswordText.Name = "PasswordText"
        Me.PasswordText.Size = New System.Drawing.Size(200, 20)
        Me.PasswordText.TabIndex = 7
        Me.PasswordText.UseSystemPasswordChar = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Email"
        '
        'EmailText
        '
        Me.EmailText.Location = New System.Drawing.Point(100, 127)
        Me.EmailText.Name = "EmailText"
        Me.EmailText.Size = New System.Drawing.Size(200, 20)
        Me.EmailText.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Nome"
        '
        'NomeText
        '
        Me.NomeText.Location = New System.Drawing.Point(100, 155)
        Me.NomeText.Name = "NomeText"
        Me.NomeText.Size = New System.Drawing.Size(200, 20)
        Me.NomeText.TabIndex = 11
        '
        'SSLCheck
        '
        Me.SSLCheck.AutoSize = True
        Me.SSLCheck.Location = New System.Drawing.Point(100, 183)
        Me.SSLCheck.Name = "SSLCheck"
        Me.SSLCheck.TabIndex = 12
        Me.SSLCheck.Text = "SSL"
        Me.SSLCheck.UseVisualStyleBackColor = True
        '
        'OKButton
        '
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKButton.Location = New System.Drawing.Point(124, 213)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 13
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'AnnullaButton
        '
        Me.AnnullaButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AnnullaButton.Location = New System.Drawing.Point(205, 213)
        Me.AnnullaButton.Name = "AnnullaButton"
        Me.AnnullaButton.Size = New System.Drawing.Size(75, 23)
        Me.AnnullaButton.TabIndex = 14
        Me.AnnullaButton.Text = "Annulla"
        Me.AnnullaButton.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.AnnullaButton
        Me.ClientSize = New System.Drawing.Size(314, 248)
        Me.Controls.Add(Me.AnnullaButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.SSLCheck)
        Me.Controls.Add(Me.NomeText)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.EmailText)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PasswordText)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.UtenteText)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PortaNumeric)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ServerText)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opzioni"
        CType(Me.PortaNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ServerText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PortaNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UtenteText As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PasswordText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents EmailText As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NomeText As System.Windows.Forms.TextBox
    Friend WithEvents SSLCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents AnnullaButton As System.Windows.Forms.Button

End Class
End Namespace
