Namespace My

    'Starts the program with AlnefenRomToolsGUI as its main form.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DebugPaste.AlnefenRomToolsGUI
        End Sub
    End Class
End Namespace
