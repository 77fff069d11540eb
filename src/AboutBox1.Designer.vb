Namespace MassMailer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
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
        Me.TitoloLabel = New System.Windows.Forms.Label
        Me.VersioneLabel = New System.Windows.Forms.Label
        Me.CopyrightLabel = New System.Windows.Forms.Label
        Me.DescrizioneLabel = New System.Windows.Forms.Label
        Me.OKButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TitoloLabel
        '
        Me.TitoloLabel.AutoSize = True
        Me.TitoloLabel.Location = New System.Drawing.Point(12, 15)
        Me.TitoloLabel.Name = "TitoloLabel"
        Me.TitoloLabel.TabIndex = 0
        '
        'VersioneLabel
        '
        Me.VersioneLabel.AutoSize = True
        Me.VersioneLabel.Location = New System.Drawing.Point(12, 40)
        Me.VersioneLabel.Name = "VersioneLabel"
        Me.VersioneLabel.TabIndex = 1
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.AutoSize = True
        Me.CopyrightLabel.Location = New System.Drawing.Point(12, 65)
        Me.CopyrightLabel.Name = "CopyrightLabel"
        Me.CopyrightLabel.TabIndex = 2
        '
        'DescrizioneLabel
        '
        Me.DescrizioneLabel.AutoSize = True
        Me.DescrizioneLabel.Location = New System.Drawing.Point(12, 90)
        Me.DescrizioneLabel.Name = "DescrizioneLabel"
        Me.DescrizioneLabel.TabIndex = 3
        '
        'OKButton
        '
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKButton.Location = New System.Drawing.Point(257, 120)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 23)
        Me.OKButton.TabIndex = 4
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'AboutBox1
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OKButton
        Me.ClientSize = New System.Drawing.Size(344, 155)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.DescrizioneLabel)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.Controls.Add(Me.VersioneLabel)
        Me.Controls.Add(Me.TitoloLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TitoloLabel As System.Windows.Forms.Label
    Friend WithEvents VersioneLabel As System.Windows.Forms.Label
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents DescrizioneLabel As System.Windows.Forms.Label
    Friend WithEvents OKButton As System.Windows.Forms.Button

End Class
End Namespace
