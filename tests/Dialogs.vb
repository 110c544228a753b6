Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that an action opens, one answer each in turn: a timer started before
''' the action ticks inside each dialog's modal loop. A dialog left without an answer is cancelled.
''' </summary>
Module Dialogs

    ''' <summary>Runs action, answers its dialogs and returns the texts of its message boxes.</summary>
    Function Answer(action As Action, ParamArray answers As Action(Of Form)()) As List(Of String)
        Dim messages As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                answered.RemoveWhere(Function(f) Not f.Visible)
                Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If dialog Is Nothing OrElse answered.Contains(dialog) Then Exit Sub
                answered.Add(dialog)
                Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(dialog)
                If text IsNot Nothing Then messages.Add(text)
                If pending.Count > 0 Then pending.Dequeue()(dialog) Else dialog.DialogResult = DialogResult.Cancel
            End Sub
        timer.Start()
        Try
            action()
            ' Rebuild! answers from a background task: wait for its message too.
            Dim deadline = Now.AddSeconds(30)
            While pending.Count > 0 AndAlso Now < deadline
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        Finally
            ' An action that throws leaves no timer to answer the next test's dialogs.
            timer.Stop()
        End Try
        Return messages
    End Function

    ReadOnly Property Ok As Action(Of Form) = Sub(d) d.DialogResult = DialogResult.OK
    ReadOnly Property Cancel As Action(Of Form) = Sub(d) d.DialogResult = DialogResult.Cancel

    ''' <summary>Types the text into the dialog's box (the file name, InputBox's answer) and presses its OK or Open button.</summary>
    Function Type(text As String) As Action(Of Form)
        Return Sub(d)
                   Controls(d).First(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso DirectCast(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = text
                   Press(d)
               End Sub
    End Function

    ''' <summary>Presses the dialog's OK or Open button.</summary>
    Sub Press(d As Form)
        DirectCast(Controls(d).First(Function(c) TypeOf c Is Button AndAlso (c.Text = "OK" OrElse c.Text = "Open")), Button).PerformClick()
    End Sub

    Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function
End Module
