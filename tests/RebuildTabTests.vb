' Tests the rebuild tab, where content files are listed, ordered and passed to makerom to build a
' cia in the chosen folder. The form's private CxiCiaDatabase is read by reflection, so tests can
' check that each add, remove and move keeps the entries numbered from 0 in list order. AddAll
' writes each file with the first four characters of its name as its content. That makes the order
' of the written cia checkable by its text.
Imports System.Reflection

Public Class RebuildTabTests
    Inherits FormTests

    Sub New()
        ' This runs after FormTests' constructor, which has already shown the form.
        form.toptabs.SelectedTab = form.TabPage5
    End Sub

    ''' <summary>The makerom -content entries, "name:index:index" in list order.</summary>
    ReadOnly Property Contents As List(Of String)
        Get
            ' GetValue returns an object, which the property converts to List(Of String) for
            ' sequence comparisons.
            Return GetType(DebugPaste.AlnefenRomToolsGUI).GetField("CxiCiaDatabase", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
        End Get
    End Property

    <Fact>
    Sub BrowseSetsTheFolder()
        form.FolderBrowserDialog1.SelectedPath = folder
        ' Press clicks OK on the folder dialog, so the SelectedPath set just before becomes
        ' TextBox7's text.
        Answer(AddressOf form.Button12.PerformClick, AddressOf Press)
        Assert.Equal(folder, form.TextBox7.Text)
    End Sub

    <Fact>
    Sub AddChecksFolderNameAndDuplicates()
        ' TextBox7 is still empty. Answer cancels any dialog that gets no answer.
        Assert.Equal({"You need to browse to the folder that contains your CXIs!"}, Answer(AddressOf form.Button10.PerformClick))
        form.TextBox7.Text = folder
        ' The name is looked up in TextBox7's folder, where game.cxi has not been written yet.
        Assert.Equal({"That cxi was not found in the folder you selected above!"}, Add("game.cxi"))
        Sample("game.cxi", 4)
        ' An empty list means the file was added with no message box.
        Assert.Empty(Add("game.cxi"))
        Assert.Equal({"That item is already added!"}, Add("game.cxi"))
        ' Each entry is the name followed by its index twice: game.cxi at index 0 gives
        ' game.cxi:0:0.
        Assert.Equal({"game.cxi:0:0"}, Contents)
    End Sub

    <Fact>
    Sub RemoveNeedsASelectionAndRenumbers()
        AddAll("game.cxi", "manual.cfa")
        Assert.Equal({"You need to select something first!"}, Answer(AddressOf form.Button11.PerformClick))
        ' AddAll sets the folder again and appends, so dlpchild.cfa takes index 2.
        AddAll("dlpchild.cfa")
        Assert.Equal({"game.cxi:0:0", "manual.cfa:1:1", "dlpchild.cfa:2:2"}, Contents)
        form.CiaR.SelectedIndex = 0
        form.Button11.PerformClick()
        ' Removing index 0 renumbers the rest: manual.cfa goes from 1 to 0 and dlpchild.cfa from 2
        ' to 1.
        Assert.Equal({"manual.cfa:0:0", "dlpchild.cfa:1:1"}, Contents)
    End Sub

    <Fact>
    Sub MoveUpAndDownRenumber()
        AddAll("game.cxi", "manual.cfa", "dlpchild.cfa")
        form.CiaR.SelectedIndex = 2
        ' Button14 swaps the selected entry with the one above it, and both entries take their new
        ' indices.
        form.Button14.PerformClick()
        Assert.Equal({"game.cxi:0:0", "dlpchild.cfa:1:1", "manual.cfa:2:2"}, Contents)
        form.CiaR.SelectedIndex = 0
        ' Button15 swaps index 0 with index 1. The selection follows game.cxi to 1.
        form.Button15.PerformClick()
        Assert.Equal({"dlpchild.cfa:0:0", "game.cxi:1:1", "manual.cfa:2:2"}, Contents)
        Assert.Equal(1, form.CiaR.SelectedIndex)
    End Sub

    <Fact>
    Sub RebuildChecksFolderNameAndContent()
        ' The checks come in order: folder, then output name, then content, each stopping the
        ' rebuild with its own message.
        Assert.Equal({"Path cannot be empty!"}, Answer(AddressOf form.Button13.PerformClick))
        form.TextBox7.Text = folder
        form.TextBox8.Text = ""
        Assert.Equal({"Output cia name cannot be empty!"}, Answer(AddressOf form.Button13.PerformClick))
        ' TextBox8 is only set here. The later rebuild tests read example.cia without setting it,
        ' so they rely on the box's starting text.
        form.TextBox8.Text = "example.cia"
        Assert.Equal({"Content cannot be empty!"}, Answer(AddressOf form.Button13.PerformClick))
    End Sub

    <Fact>
    Sub RebuildWritesTheCiaFromTheListInOrder()
        AddAll("game.cxi", "manual.cfa")
        form.CiaR.SelectedIndex = 1
        ' Moving manual.cfa up puts it first, and makerom copies contents in argument order:
        ' "manu" then "game" gives "manugame".
        form.Button14.PerformClick()
        Assert.Equal({"Done!"}, Answer(AddressOf form.Button13.PerformClick, Ok))
        Assert.Equal("manugame", IO.File.ReadAllText(IO.Path.Combine(folder, "example.cia")))
        Assert.True(form.Enabled)
    End Sub

    <Fact>
    Sub RebuildShowsMakeromErrors()
        AddAll("game.cxi")
        ' makerom checks that every content exists before it creates the output. A missing
        ' game.cxi therefore fails the rebuild and leaves no example.cia.
        IO.File.Delete(IO.Path.Combine(folder, "game.cxi"))
        Assert.Contains("game.cxi", Assert.Single(Answer(AddressOf form.Button13.PerformClick, Ok)))
        Assert.False(IO.File.Exists(IO.Path.Combine(folder, "example.cia")))
        Assert.True(form.Enabled)
    End Sub

    <Fact>
    Sub HelpExplainsTheContentList()
        Assert.Contains("content index: game.cxi first", Assert.Single(Answer(AddressOf form.Button16.PerformClick)))
    End Sub
End Class
