''' <summary>
''' Answers the modal dialogs that the window opens while a test waits in them, as a user would.
''' </summary>
Module Dialogs

    ''' <summary>Runs answer on the next modal dialog that opens, from a timer.</summary>
    Sub Answer(ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Exit Sub
                                   timer.Stop()
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Types text into the dialog's first editable box, then presses the button captioned caption.</summary>
    Sub Press(ByVal dialog As Form, ByVal caption As String, Optional ByVal text As String = Nothing)
        If text IsNot Nothing Then
            dialog.Controls.Cast(Of Control).First(Function(c) TypeOf c Is TextBox OrElse
                (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = text
        End If
        dialog.Controls.OfType(Of Button).First(Function(b) b.Text = caption).PerformClick()
    End Sub

    ''' <summary>The text of a message box, which Mono draws instead of putting in a control.</summary>
    Function MessageText(ByVal dialog As Form) As String
        Return dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
    End Function

    ''' <summary>Pumps the window's messages until done is true, for at most ten seconds.</summary>
    Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(10)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub
End Module
