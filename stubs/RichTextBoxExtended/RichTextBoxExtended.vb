' Stand-in for the outside RichTextBoxExtended control, which no registry here serves: a
' RichTextBox under a formatting toolbar, with only the members that MassMailer sets and reads.
Imports System.Drawing
Imports System.Windows.Forms

Namespace RichTextBoxExtended

    Public Class RichTextBoxExtended
        Inherits UserControl

        Private ReadOnly box As New RichTextBox With {.Dock = DockStyle.Fill}
        Private ReadOnly toolbar As New Panel With {.Dock = DockStyle.Top, .Height = 25}
        Private ReadOnly boldBar As New ToolStrip With {.Dock = DockStyle.None, .GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly alignBar As New ToolStrip With {.Dock = DockStyle.None, .GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly fontBar As New ToolStrip With {.Dock = DockStyle.None, .GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly fontNames As New ToolStripComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly fontSizes As New ToolStripComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 50}

        Public Sub New()
            boldBar.Items.Add(StyleButton("B", FontStyle.Bold))
            boldBar.Items.Add(StyleButton("I", FontStyle.Italic))
            boldBar.Items.Add(StyleButton("U", FontStyle.Underline))
            alignBar.Items.Add(AlignButton("L", HorizontalAlignment.Left))
            alignBar.Items.Add(AlignButton("C", HorizontalAlignment.Center))
            alignBar.Items.Add(AlignButton("R", HorizontalAlignment.Right))
            For Each family As FontFamily In FontFamily.Families
                fontNames.Items.Add(family.Name)
            Next
            fontSizes.Items.AddRange(New Object() {8, 9, 10, 11, 12, 14, 16, 18, 20, 24, 28, 36})
            AddHandler fontNames.SelectedIndexChanged, AddressOf ApplyFont
            AddHandler fontSizes.SelectedIndexChanged, AddressOf ApplyFont
            fontBar.Items.Add(fontNames)
            fontBar.Items.Add(fontSizes)
            toolbar.Controls.AddRange(New Control() {boldBar, alignBar, fontBar})
            Controls.Add(box)
            Controls.Add(toolbar)
        End Sub

        Private Function StyleButton(ByVal text As String, ByVal style As FontStyle) As ToolStripButton
            Return New ToolStripButton(text, Nothing, Sub()
                                                          Dim current As Font = If(box.SelectionFont, box.Font)
                                                          box.SelectionFont = New Font(current, current.Style Xor style)
                                                      End Sub)
        End Function

        Private Function AlignButton(ByVal text As String, ByVal alignment As HorizontalAlignment) As ToolStripButton
            Return New ToolStripButton(text, Nothing, Sub() box.SelectionAlignment = alignment)
        End Function

        ' Font name and size of the selection, from the font toolbar.
        Private Sub ApplyFont(ByVal sender As Object, ByVal e As EventArgs)
            Dim current As Font = If(box.SelectionFont, box.Font)
            Dim name As String = If(fontNames.SelectedItem, current.FontFamily.Name)
            Dim size As Single = If(fontSizes.SelectedItem, current.Size)
            box.SelectionFont = New Font(name, size, current.Style)
        End Sub

        Public Property RichText() As String
            Get
                Return box.Rtf
            End Get
            Set(ByVal value As String)
                box.Rtf = value
            End Set
        End Property

        Public Property DefaultFontName() As String
            Get
                Return box.Font.Name
            End Get
            Set(ByVal value As String)
                box.Font = New Font(value, box.Font.Size)
            End Set
        End Property

        Public Property DefaultFontSize() As Single
            Get
                Return box.Font.Size
            End Get
            Set(ByVal value As Single)
                box.Font = New Font(box.Font.FontFamily, value)
            End Set
        End Property

        Public Property ShowFormattingToolbar() As Boolean
            Get
                Return toolbar.Visible
            End Get
            Set(ByVal value As Boolean)
                toolbar.Visible = value
            End Set
        End Property

        Public Property AcceptsTab() As Boolean
            Get
                Return box.AcceptsTab
            End Get
            Set(ByVal value As Boolean)
                box.AcceptsTab = value
            End Set
        End Property

        Public Property AutoWordSelection() As Boolean
            Get
                Return box.AutoWordSelection
            End Get
            Set(ByVal value As Boolean)
                box.AutoWordSelection = value
            End Set
        End Property

        Public Property BulletIndent() As Integer
            Get
                Return box.BulletIndent
            End Get
            Set(ByVal value As Integer)
                box.BulletIndent = value
            End Set
        End Property

        Public Property DetectUrls() As Boolean
            Get
                Return box.DetectUrls
            End Get
            Set(ByVal value As Boolean)
                box.DetectUrls = value
            End Set
        End Property

        Public Property HideSelection() As Boolean
            Get
                Return box.HideSelection
            End Get
            Set(ByVal value As Boolean)
                box.HideSelection = value
            End Set
        End Property

        Public Property Lines() As String()
            Get
                Return box.Lines
            End Get
            Set(ByVal value As String())
                box.Lines = value
            End Set
        End Property

        Public Property [ReadOnly]() As Boolean
            Get
                Return box.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                box.ReadOnly = value
            End Set
        End Property

        Public Property ScrollBars() As RichTextBoxScrollBars
            Get
                Return box.ScrollBars
            End Get
            Set(ByVal value As RichTextBoxScrollBars)
                box.ScrollBars = value
            End Set
        End Property

        Public Property ShortcutsEnabled() As Boolean
            Get
                Return box.ShortcutsEnabled
            End Get
            Set(ByVal value As Boolean)
                box.ShortcutsEnabled = value
            End Set
        End Property

        Public Property WordWrap() As Boolean
            Get
                Return box.WordWrap
            End Get
            Set(ByVal value As Boolean)
                box.WordWrap = value
            End Set
        End Property

        Public Property Location_BoldToolbar() As Point
            Get
                Return boldBar.Location
            End Get
            Set(ByVal value As Point)
                boldBar.Location = value
            End Set
        End Property

        Public Property Location_AlignToolbar() As Point
            Get
                Return alignBar.Location
            End Get
            Set(ByVal value As Point)
                alignBar.Location = value
            End Set
        End Property

        Public Property Location_FontToolbar() As Point
            Get
                Return fontBar.Location
            End Get
            Set(ByVal value As Point)
                fontBar.Location = value
            End Set
        End Property

    End Class

End Namespace
