''' <summary>
''' Starts the paste-service stand-in on the port of post_url in the tests' config, keeping the
''' pastes in its own folder.
''' </summary>
Public Class PasteService
    Implements IDisposable

    ReadOnly service As Process
    ''' <summary>
    ''' The folder is created with the fixture. The files in it are named by paste ID and are not
    ''' removed here.
    ''' </summary>
    ReadOnly Property Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "DebugPaste.Pastes")).FullName

    Sub New()
        ' The service takes its port from post_url, so the form's own Post reaches it.
        Dim port = New Uri(Configuration.ConfigurationManager.AppSettings("post_url")).Port
        service = Process.Start(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PasteService.exe"), port & " """ & Folder & """")
        Dim deadline = Now.AddSeconds(20)
        Do
            ' A TCP connect succeeds once the listener has started. Failures are retried every 100
            ' ms until 20 seconds have passed, after which the Catch filter is false and the
            ' socket error fails the fixture.
            Try
                Using New Net.Sockets.TcpClient("localhost", port)
                End Using
                Exit Do
            Catch When Now < deadline
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' The service loops forever, so Kill is the only way it stops.
        service.Kill()
    End Sub
End Class

''' <summary>
''' IClassFixture shares one service across the class, while FormTests still gives each test its own
''' form.
''' </summary>
Public Class SendLogTests
    Inherits FormTests
    Implements IClassFixture(Of PasteService)

    ReadOnly pastes As PasteService

    Sub New(pastes As PasteService)
        Me.pastes = pastes
    End Sub

    ''' <summary>Sends a log from the tab, answered OK, and checks that the paste holds the output, the Log ID under the label and Copy.</summary>
    Sub SendAndCopy(tab As TabPage, label As Label, copy As Button, file As String, output As String)
        Dim before = label.Text
        ' Type answers the file dialog. The first Ok confirms the send and the second dismisses
        ' the confirmation.
        Assert.Equal({"Send log to Alnefen?", "Sent log to Alnefen!"}, SendLog(tab, file, Ok, Ok))
        Assert.StartsWith(before & Environment.NewLine & Environment.NewLine & "Log ID: ", label.Text)
        ' The ID comes after the last space, after "Log ID: ". The service names the paste's file
        ' by that ID in its folder.
        Dim id = label.Text.Substring(label.Text.LastIndexOf(" ") + 1)
        Assert.Contains(output, IO.File.ReadAllText(IO.Path.Combine(pastes.Folder, id)))
        Assert.True(copy.Visible)
        copy.PerformClick()
        Assert.Equal(id, Clipboard.GetText())
        ' The next run strips the Log ID before it starts.
        SendLog(tab, file, Cancel)
        Assert.Equal(before, label.Text)
        Assert.False(copy.Visible)
    End Sub

    <Fact>
    Sub ThreeDsLogIsSentAndItsIdCopied()
        SendAndCopy(form.TabPage6, form.Label2, form.copy1, Sample("game.3ds", &H400, &H100, "NCSD"), "Magic: NCSD")
    End Sub

    <Fact>
    Sub SwitchLogIsSentAndItsIdCopied()
        ' A 16-byte xci passes because only the nca type checks a header.
        SendAndCopy(form.TabPage1, form.Label3, form.copy2, Sample("game.xci", 16), "Type:  xci")
    End Sub

    <Fact>
    Sub UnreachableServiceShowsTheErrorAndReenablesTheForm()
        ' post_url is private, so it is replaced by reflection with localhost port 1, where the
        ' service does not listen.
        GetType(DebugPaste.AlnefenRomToolsGUI).GetField("post_url", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, "http://localhost:1/api/api_post.php")
        Dim messages = SendLog(form.TabPage6, Sample("game.3ds", &H400, &H100, "NCSD"), Ok, Ok)
        Assert.StartsWith("Error sending log to Alnefen!", messages.Last())
        Assert.True(form.Enabled)
        Assert.False(form.copy1.Visible)
    End Sub

    <Fact>
    Sub PostWithNoLogIsRefused()
        Dim response = ""
        ' The service refuses an empty api_paste_code. The test expects Post to show the error box
        ' and return an empty string.
        Assert.Equal({"Error sending log to Alnefen!"}, Answer(Sub() response = form.Post("", "DebugPasteLog", "text")))
        Assert.Equal("", response)
    End Sub
End Class
