''' <summary>
''' Starts the program with ctrtool beside it and no other tool, so it extracts none and runs the
''' tools from beside itself.
''' </summary>
Public Class ToolsBesideTheProgramTests
    Inherits FormTests

    Sub New()
        MyBase.New("ctrtool.exe")
    End Sub

    <Fact>
    Sub ThreeDsRunUsesCtrtoolBesideTheProgram()
        Assert.Equal({"Send log to Alnefen?"}, SendLog(form.TabPage6, Sample("game.3ds", &H400, &H100, "NCSD"), Cancel))
        Assert.Contains("Magic: NCSD", Log)
    End Sub

    <Fact>
    Sub RebuildWithoutMakeromShowsTheStartFailure()
        form.toptabs.SelectedTab = form.TabPage5
        AddAll("game.cxi")
        Assert.Contains("makerom", Assert.Single(Answer(AddressOf form.Button13.PerformClick, Ok)))
        Assert.True(form.Enabled)
    End Sub
End Class
