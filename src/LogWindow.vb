''' <summary>
''' Shows the output of the last tool run. The main form uses its default instance: Clear before a
''' run, LogAdd for each line, Show to bring it up.
''' </summary>
Public Class LogWindow

    Sub LogAdd(text As String)
        LogText.AppendText(text)
    End Sub

    Sub Clear()
        LogText.Clear()
    End Sub
End Class
