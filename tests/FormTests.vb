<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the main form as the program does before each test, with a folder for the test's files,
''' and closes it after.
''' </summary>
Public MustInherit Class FormTests
    Implements IDisposable

    Protected ReadOnly form As New DebugPaste.AlnefenRomToolsGUI()
    Protected ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "DebugPaste.Tests")
    ReadOnly besideProgram As String()

    ''' <summary>Writes the named tools beside the program (the test host) before it starts.</summary>
    Sub New(ParamArray besideProgram As String())
        Me.besideProgram = besideProgram
        For Each tool In besideProgram
            IO.File.WriteAllBytes(IO.Path.Combine(Application.StartupPath, tool), DebugPaste.My.Resources.ctrtool)
        Next
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        ' The file dialog opens in this folder, not wherever it was used last.
        form.OpenDialog.InitialDirectory = folder
        form.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        For Each tool In besideProgram
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, tool))
        Next
    End Sub

    ''' <summary>Writes a file of size bytes with magic at offset and returns its path.</summary>
    Protected Function Sample(name As String, size As Integer, Optional offset As Integer = 0, Optional magic As String = "") As String
        Dim data(size - 1) As Byte
        Text.Encoding.ASCII.GetBytes(magic).CopyTo(data, offset)
        IO.File.WriteAllBytes(IO.Path.Combine(folder, name), data)
        Return IO.Path.Combine(folder, name)
    End Function

    ''' <summary>Adds a content file by name on the rebuild tab, with the answer to Add's input box.</summary>
    Protected Function Add(name As String) As List(Of String)
        Return Answer(AddressOf form.Button10.PerformClick, Type(name))
    End Function

    ''' <summary>Sets the rebuild tab's folder to the test folder and adds each file, written there first.</summary>
    Protected Sub AddAll(ParamArray names As String())
        form.TextBox7.Text = folder
        For Each name In names
            Sample(name, 4, 0, name.Substring(0, 4))
            Add(name)
        Next
    End Sub

    ''' <summary>Sends a log from the given tab for the chosen file, with the answers to its later dialogs.</summary>
    Protected Function SendLog(tab As TabPage, file As String, ParamArray answers As Action(Of Form)()) As List(Of String)
        form.toptabs.SelectedTab = tab
        Dim button = If(tab Is form.TabPage6, form.SendLogB, form.SendLogB2)
        Return Answer(AddressOf button.PerformClick, {Type(file)}.Concat(answers).ToArray())
    End Function

    Protected ReadOnly Property Log As String
        Get
            Return DebugPaste.My.MyProject.Forms.LogWindow.LogText.Text
        End Get
    End Property
End Class
