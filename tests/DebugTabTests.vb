''' <summary>
''' Tests the main form's two debug tabs, along with its tool setup and About box, against the tools
''' started under the names ctrtool and hactool. Each test gets a new form from FormTests, and
''' Answer handles the dialogs. A returned message list therefore holds the message boxes in the
''' order they opened. Each run's result follows from the magic that Sample writes into the file.
''' </summary>
Public Class DebugTabTests
    Inherits FormTests

    <Fact>
    Sub StartShowsTabsAndLabelsAndExtractsTools()
        Assert.Equal({"3DS Debug sending", "Switch Debug sending", "Cia rebuild testing"}, form.toptabs.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        Assert.Contains("ctrtool", form.Label2.Text)
        Assert.Contains("hactool", form.Label3.Text)
        ' FormTests' default constructor puts no tool beside the program, so the form has to
        ' extract all three into UserAppDataPath.
        For Each tool In {"ctrtool", "makerom", "hactool"}
            Assert.True(IO.File.Exists(IO.Path.Combine(Application.UserAppDataPath, tool & ".exe")), tool)
        Next
    End Sub

    <Fact>
    Sub ClosingDeletesExtractedTools()
        form.Close()
        Assert.False(IO.File.Exists(IO.Path.Combine(Application.UserAppDataPath, "ctrtool.exe")))
    End Sub

    <Fact>
    Sub AboutShowsVersion()
        Dim messages = Answer(AddressOf form.AboutButton.PerformClick, Ok)
        Assert.Contains("Version 2.0", Assert.Single(messages))
    End Sub

    <Fact>
    Sub ThreeDsRunLogsCtrtoolOutputAndAsksToSend()
        ' ctrtool reads its magic from a 0x104-byte head at offset 0x100, which is where Sample
        ' places NCSD. Cancel declines the send, so nothing is posted.
        Dim messages = SendLog(form.TabPage6, Sample("game.3ds", &H400, &H100, "NCSD"), Cancel)
        Assert.Contains("Magic: NCSD", Log)
        Assert.Equal({"Send log to Alnefen?"}, messages)
        Assert.True(form.Enabled)
        ' Copy stays hidden here. SendLogTests shows it appearing only after a log has been sent.
        Assert.False(form.copy1.Visible)
    End Sub

    <Fact>
    Sub ThreeDsErrorLineStopsTheRunWithItsMessage()
        ' A 16-byte file is shorter than ctrtool's 0x104-byte header, so the tool's stderr line
        ' becomes the only message and no send question follows.
        Assert.Equal({"error: file is too short to hold a header!"}, SendLog(form.TabPage6, Sample("short.3ds", 16)))
        Dim gone = Sample("gone.3ds", &H400)
        ' The file goes away between the choice and the run.
        Dim messages = Answer(AddressOf form.SendLogB.PerformClick,
                              Sub(d)
                                  ' The dialog gets the name while the file still exists. The
                                  ' deletion comes after, so it is ReadHead in ctrtool that fails
                                  ' to open it.
                                  Type(gone)(d)
                                  IO.File.Delete(gone)
                              End Sub)
        Assert.Equal("error: could not open input file!", messages(0))
        Assert.StartsWith("Cant find the cia file", messages(1))
        Assert.True(form.Enabled)
    End Sub

    <Fact>
    Sub SwitchRunPassesTheIntypeOfTheExtensionOnly()
        ' A 16-byte .nsp passes because only the nca type needs 0x204 bytes. The output shows the
        ' --intype the form chose.
        SendLog(form.TabPage1, Sample("game.nsp", 16), Cancel)
        Assert.Contains("Type:  pfs0", Log)
        ' A name without a known extension runs as the default type, with nothing left from the run before.
        SendLog(form.TabPage1, Sample("game.bin", &H400, &H200, "NCA3"), Cancel)
        ' With no --intype, hactool checks for nca and needs NCA3 at 0x200, which this sample
        ' holds.
        Assert.Contains("Type:  nca", Log)
    End Sub

    <Fact>
    Sub SwitchNcaHeaderFailureAddsNotASwitchFile()
        ' bad.nca is 0x400 zero bytes, so hactool rejects the header. The send question is still
        ' asked.
        Dim messages = SendLog(form.TabPage1, Sample("bad.nca", &H400), Cancel)
        Assert.StartsWith("Not a switch file.", Log)
        Assert.Equal({"Send log to Alnefen?"}, messages)
    End Sub
End Class
