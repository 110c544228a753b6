Imports System.ComponentModel
Imports System.Net
Imports System.Text

''' <summary>
''' Main form. The two debug tabs run ctrtool or hactool on a chosen file, echo the output to
''' LogWindow and can upload it. The rebuild tab collects content names and runs makerom to build a
''' cia from them.
''' </summary>
Public Class AlnefenRomToolsGUI

    ''' <summary>
    ''' Argument string for the next external tool run. Both Button13_Click and sendlog overwrite it
    ''' right before they start a process.
    ''' </summary>
    Dim command

    ''' <summary>
    ''' Default names for the header, exefs and romfs pieces and for partition slots 0 to 7.
    ''' </summary>
    Public ncsdheaderfile = "ncsdheader.bin", ncchheaderfile = "ncchheader.bin", exheaderfile = "exheader.bin", exefsheaderfile = "exefsheader.bin"
    Public exefsfolder = "exefs", romfsfolder = "romfs"
    Public exefsfile = "exefs.bin", romfsfile = "romfs.bin", logofile = "logo.bcma.lz", plainfile = "plain.bin"
    Public partition0 = "game.cxi", partition1 = "manual.cfa", partition2 = "dlpchild.cfa", partition3 = "3.cfa", partition4 = "4.cfa", partition5 = "5.cfa", partition6 = "New3DSUpdate.cfa", partition7 = "Old3DSUpdate.cfa"

    ''' <summary>
    ''' True when any of makerom.exe, ctrtool.exe or hactool.exe sits beside the executable. Then no
    ''' embedded copies are extracted at load, and Button13_Click and sendlog run the tools from the
    ''' startup folder.
    ''' </summary>
    Private UseExternalPathCia = False
    ''' <summary>
    ''' Holds one "name:index:index" string per content entry, in the same order as CiaR. Each entry
    ''' becomes one makerom -content argument.
    ''' </summary>
    Private CxiCiaDatabase As New List(Of String)
    ''' <summary>
    ''' Next index to hand out. After RebuildIndex it equals the number of entries.
    ''' </summary>
    Private indextracker As Integer = 0

    ''' <summary>
    ''' Holds the text of the last inspection run. Post uploads this field.
    ''' </summary>
    Dim logtext = ""
    ''' <summary>
    ''' Paste ID left after the pastebin URL prefix is stripped. The copy buttons read it.
    ''' </summary>
    Dim logid = ""

    ''' <summary>
    ''' Set to 1 when Label2 ends with an appended Log ID block, so sendlog knows to strip it.
    ''' logdoneswitch does the same for Label3.
    ''' </summary>
    Dim logdone3ds = 0
    Dim logdoneswitch = 0
    Private Sub AlnefenRomToolsGUI_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Any one of the three tools present beside the executable sets the flag, and the flag
        ' then stops extraction of all three.
        If IO.File.Exists(Application.StartupPath & "\makerom.exe") Then
            UseExternalPathCia = True
        End If
        If IO.File.Exists(Application.StartupPath & "\ctrtool.exe") Then
            UseExternalPathCia = True
        End If

        If IO.File.Exists(Application.StartupPath & "\hactool.exe") Then
            UseExternalPathCia = True
        End If

        ' Extraction overwrites earlier copies in UserAppDataPath. Any I/O failure is swallowed,
        ' and a missing tool shows up later when its process fails to start.
        Try
            If UseExternalPathCia = False Then
                IO.File.WriteAllBytes(Application.UserAppDataPath & "\ctrtool.exe", My.Resources.ctrtool)
            End If

            If UseExternalPathCia = False Then
                IO.File.WriteAllBytes(Application.UserAppDataPath & "\makerom.exe", My.Resources.makerom)
            End If

            If UseExternalPathCia = False Then
                IO.File.WriteAllBytes(Application.UserAppDataPath & "\hactool.exe", My.Resources.hactool)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds a content file by typed name. The file must exist in the folder given in TextBox7 and
    ''' must not already be in the list.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If String.IsNullOrEmpty(TextBox7.Text) Then
            MsgBox("You need to browse to the folder that contains your CXIs!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim includecxi = InputBox("Type the name of the cxi you would like to include." & Environment.NewLine & "Example: game.cxi")
        If String.IsNullOrEmpty(includecxi) Then Exit Sub
        If Not IO.File.Exists(TextBox7.Text & "\" & includecxi) Then
            MsgBox("That cxi was not found in the folder you selected above!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Contains compares whole item strings case-sensitively, so Game.cxi and game.cxi count as
        ' different entries.
        If CiaR.Items.Contains(includecxi) Then
            MsgBox("That item is already added!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Example: with two items already present, adding manual.cfa stores "manual.cfa:2:2".
        CxiCiaDatabase.Add(includecxi & ":" & indextracker & ":" & indextracker)
        indextracker += 1
        CiaR.Items.Add(includecxi)

    End Sub

    ''' <summary>
    ''' When nothing is selected, SelectedIndex is -1 and RemoveAt throws, which leads to the
    ''' prompt. On success RebuildIndex renumbers the remaining entries from zero, so the indexes
    ''' stay contiguous.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Try
            ' The key is rebuilt from the item text and its position, the same form that Button10
            ' and RebuildIndex store.
            CxiCiaDatabase.Remove(CiaR.SelectedItem & ":" & CiaR.SelectedIndex & ":" & CiaR.SelectedIndex)
            CiaR.Items.RemoveAt(CiaR.SelectedIndex)
            indextracker -= 1
            RebuildIndex()
        Catch
            MsgBox("You need to select something first!", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        FolderBrowserDialog1.Description = "Select the folder containing your CXis..."
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox7.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Checks the folder, the output name and the content list, builds the makerom command from
    ''' CxiCiaDatabase, then runs makerom on a background task.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If String.IsNullOrEmpty(TextBox7.Text) Then
            MsgBox("Path cannot be empty!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If String.IsNullOrEmpty(TextBox8.Text) Then
            MsgBox("Output cia name cannot be empty!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If CiaR.Items.Count < 1 Then
            MsgBox("Content cannot be empty!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Quotes are stripped from the output name so it cannot break the quoted -o argument.
        ' Example: example.cia with entries game.cxi:0:0 and manual.cfa:1:1 gives: -f cia -o
        ' "example.cia" -target p -ignoresign -content "game.cxi:0:0" -content "manual.cfa:1:1".
        command = "-f cia -o """ & TextBox8.Text.Replace("""", "") & """ -target p -ignoresign"
        For Each entry In CxiCiaDatabase
            command = command & " -content """ & entry & """"
        Next
        LogWindow.Clear()
        ' The form stays disabled until the task's Invoke callback re-enables it, so the list
        ' cannot be edited while makerom runs.
        Me.Enabled = False
        Dim imageTask = New Task(Sub()

                                     Dim p As New Process()
                                     Dim makerompath As String
                                     If UseExternalPathCia = True Then
                                         makerompath = Application.StartupPath & "\makerom.exe"
                                     Else
                                         makerompath = Application.UserAppDataPath & "\makerom.exe"
                                     End If
                                     ' makerom runs inside the CXI folder. The content names
                                     ' resolve there, and the relative output name is written
                                     ' there too.
                                     p.StartInfo.WorkingDirectory = TextBox7.Text
                                     p.StartInfo.CreateNoWindow = True
                                     p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                                     p.StartInfo.FileName = makerompath
                                     p.StartInfo.Arguments = command

                                     p.StartInfo.UseShellExecute = False
                                     p.StartInfo.RedirectStandardError = True
                                     Dim errortext = ""
                                     Try
                                         p.Start()
                                     Catch ex As Exception
                                         ' makerom fails to start when it is missing from the folder chosen at load.
                                         Me.Invoke(Sub()
                                                       MsgBox(ex.Message, MsgBoxStyle.Critical)
                                                       Me.Enabled = True
                                                   End Sub)
                                         Exit Sub
                                     End Try
                                     Try
                                         ' Only stderr is redirected. Its lines are joined without
                                         ' separators, so the message box shows all error text run
                                         ' together.
                                         For Each line As String In p.StandardError.ReadToEnd.Split(CChar(vbLf))
                                             errortext = errortext & line

                                         Next
                                     Catch
                                     End Try

                                     p.WaitForExit()
                                     ' Any stderr text at all counts as failure, and an empty
                                     ' stream counts as success. Invoke moves the message box and
                                     ' the Enabled change back to the UI thread.
                                     Me.Invoke(Sub()
                                                   If Not String.IsNullOrEmpty(errortext) Then
                                                       MsgBox(errortext, MsgBoxStyle.Critical)
                                                       Me.Enabled = True
                                                   Else
                                                       MsgBox("Done!")
                                                       Me.Enabled = True
                                                   End If
                                               End Sub)
                                 End Sub)
        imageTask.Start()
    End Sub

    ''' <summary>
    ''' Rebuilds CxiCiaDatabase from the current ListBox order so that each entry's index equals its
    ''' position. ToList iterates a copy, because removing items while enumerating the list itself
    ''' would throw. Example: after manual.cfa is moved above game.cxi, the entries become
    ''' manual.cfa:0:0 and game.cxi:1:1.
    ''' </summary>
    Sub RebuildIndex()
        indextracker = 0
        For Each entry In CxiCiaDatabase.ToList
            CxiCiaDatabase.Remove(entry)
        Next
        For Each item In CiaR.Items
            CxiCiaDatabase.Add(item & ":" & indextracker & ":" & indextracker)
            indextracker += 1
        Next
    End Sub

    ''' <summary>
    ''' Move up inserts a copy one slot above and then removes the original, which the insert pushed
    ''' down by one. Example: in [a, b, c] with c selected, c is inserted at 1 giving [a, c, b, c],
    ''' the later c is removed, and [a, c, b] remains with index 1 selected. The first item or no
    ''' selection leaves the order unchanged, but the list is still renumbered.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        If CiaR.SelectedIndex > 0 Then
            Dim i = CiaR.SelectedIndex - 1
            CiaR.Items.Insert(i, CiaR.SelectedItem)
            CiaR.Items.RemoveAt(i + 2)

            CiaR.SelectedIndex = i
        End If
        RebuildIndex()

    End Sub

    ''' <summary>
    ''' Move down inserts the copy two slots ahead, after the next item, so the original keeps its
    ''' index and is removed from there. Example: in [a, b, c] with a selected, a is inserted at 2
    ''' giving [a, b, a, c], index 0 is removed, and [b, a, c] remains with index 1 selected. The
    ''' guard excludes the last item and the no-selection case.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        If CiaR.SelectedIndex >= 0 AndAlso CiaR.SelectedIndex < CiaR.Items.Count - 1 Then
            Dim i = CiaR.SelectedIndex + 2
            CiaR.Items.Insert(i, CiaR.SelectedItem)
            CiaR.Items.RemoveAt(CiaR.SelectedIndex)

            CiaR.SelectedIndex = i - 1
        End If
        RebuildIndex()

    End Sub

    ''' <summary>
    ''' Deletes every top-level file in UserAppDataPath, including the extracted tools, then the
    ''' folder itself. Directory.Delete without recursion fails if anything is left, and every
    ''' failure is ignored.
    ''' </summary>
    Private Sub AlnefenRomToolsGUI_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        For Each file In IO.Directory.GetFiles(Application.UserAppDataPath, "*.*", IO.SearchOption.TopDirectoryOnly)
            Try
                IO.File.Delete(file)
            Catch ex As Exception

            End Try
        Next
        Try
            IO.Directory.Delete(Application.UserAppDataPath)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Both send buttons share this handler. sendlog picks the 3DS or Switch behaviour from the
    ''' selected tab's caption.
    ''' </summary>
    Private Sub SendLogB_Click(sender As Object, e As EventArgs) Handles SendLogB.Click, SendLogB2.Click
        sendlog()
    End Sub

    Const login_url As String = "http://pastebin.com/api/api_login.php"
    ''' <summary>
    ''' Paste service address, the appSettings entry post_url in the program's config file.
    ''' </summary>
    ReadOnly post_url As String = System.Configuration.ConfigurationManager.AppSettings("post_url")
    Const dev_key As String = "YOUR_PASTEBIN_DEV_KEY"

    Dim user_key As String = ""
    ''' <summary>
    ''' Sends a form POST to the paste service's post endpoint, post_url. It returns the response
    ''' body, which on success is the new paste's URL, or an empty string when the body contains
    ''' "Bad API request".
    ''' The paste body is the logtext field, so sendlog must fill it first. Network errors
    ''' from UploadValues are not caught here and reach the caller.
    ''' </summary>
    Public Function Post(ByVal paste_code As String, ByVal paste_name As String, ByVal paste_format As String) As String
        Dim PostData As New Collections.Specialized.NameValueCollection
        PostData.Add("api_dev_key", dev_key)
        PostData.Add("api_option", "paste")
        PostData.Add("api_paste_code", logtext)
        PostData.Add("api_paste_name", paste_name)
        PostData.Add("api_paste_format", "text") 'Incase we want the paste to be formatted so it looks nice...
        PostData.Add("api_paste_private", "1") 'If its a private paste either 0 for public or 1 for unlisted uses the same value as the above
        PostData.Add("api_paste_expire_date", "N") 'If you want the paste to expire API_Paste_Expire_Date: N = never, 10M = 10 Minutes, 1H = 1 hour, 1D = 1 day, 1W = 1 week, , 2W = 2 weeks, 1M = 1 month, 6M = 6 months, 1Y = 1 year
        Dim response As String = ""
        Using objClient As New System.Net.WebClient
            Dim responsebytes As Byte() = objClient.UploadValues(post_url, PostData)
            Dim responsebody = System.Text.Encoding.UTF8.GetString(responsebytes)
            If Not responsebody.Contains("Bad API request") Then
                response = responsebody
                MsgBox("Sent log to Alnefen!", MsgBoxStyle.Information)
            Else
                MsgBox("Error sending log to Alnefen!", MsgBoxStyle.Critical)
            End If
        End Using
        Return response
    End Function

    ''' <summary>
    ''' Copies the last log ID. Clipboard.SetText rejects an empty string, so the empty case clears
    ''' the clipboard instead.
    ''' </summary>
    Private Sub copy1_Click(sender As Object, e As EventArgs) Handles copy1.Click, copy2.Click
        If logid <> String.Empty Then
            Clipboard.SetText(logid)
            Exit Sub
        End If
        Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Resets the current tab, asks for a file, and runs ctrtool for 3DS or hactool for Switch on
    ''' it. Output is echoed to LogWindow while it is collected in logtext. A run stops on
    ''' tool errors; otherwise the user is offered an upload and shown the returned ID.
    ''' </summary>
    Sub sendlog()
        logtext = ""

        ' The branch depends on the exact caption text. Any other caption takes the Switch path.
        If toptabs.SelectedTab.Text = "3DS Debug sending" Then
            copy1.Hide()
            If logdone3ds = 1 Then
                ' Removes the earlier appended two newlines plus "Log ID: ..." by cutting at the
                ' last newline twice. Example: "Info" + NL + NL + "Log ID: abc" becomes "Info" +
                ' NL, then "Info".
                Label2.Text = Label2.Text.Remove(Label2.Text.LastIndexOf(Environment.NewLine))
                Label2.Text = Label2.Text.Remove(Label2.Text.LastIndexOf(Environment.NewLine))
            End If
            logdone3ds = 0
        Else
            copy2.Hide()
            If logdoneswitch = 1 Then
                Label3.Text = Label3.Text.Remove(Label3.Text.LastIndexOf(Environment.NewLine))
                Label3.Text = Label3.Text.Remove(Label3.Text.LastIndexOf(Environment.NewLine))
            End If
            logdoneswitch = 0

        End If
        If OpenDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LogWindow.Clear()
            Me.Enabled = False
            LogWindow.Show()
            Dim toolpath = "Error"
            If toptabs.SelectedTab.Text = "3DS Debug sending" Then
                ' ctrtool receives only the quoted file path.
                command = """" & OpenDialog.FileName & """"
                toolpath = If(UseExternalPathCia, Application.StartupPath, Application.UserAppDataPath) & "\ctrtool.exe"
            Else
                ''''''''''''INTYPE HACTOOL'''''''''''
                command = ""
                If OpenDialog.SafeFileName.EndsWith(".nca") Then
                    ' The extension checks are case-sensitive, and since the extensions differ, at
                    ' most one of them matches.
                    command = " --intype=nca"
                End If
                If OpenDialog.SafeFileName.EndsWith(".xci") Then
                    command = " --intype=xci"
                End If
                If OpenDialog.SafeFileName.EndsWith(".nsp") Then
                    command = " --intype=pfs0"
                End If
                If OpenDialog.SafeFileName.EndsWith(".romfs") Then
                    command = " --intype=romfs"
                End If
                If OpenDialog.SafeFileName.EndsWith(".hfs0") Then
                    command = " --intype=hfs0"
                End If
                If OpenDialog.SafeFileName.EndsWith(".npdm") Then
                    command = " --intype=npdm"
                End If
                If OpenDialog.SafeFileName.EndsWith(".pk11") Then
                    command = " --intype=pk11"
                End If
                If OpenDialog.SafeFileName.EndsWith(".pk21") Then
                    command = " --intype=pk21"
                End If
                If OpenDialog.SafeFileName.EndsWith(".ini1") Then
                    command = " --intype=ini1"
                End If
                If OpenDialog.SafeFileName.EndsWith(".kip1") Then
                    command = " --intype=kip1"
                End If
                If OpenDialog.SafeFileName.EndsWith(".nax0") Then
                    command = " --intype=nax0"
                End If
                If OpenDialog.SafeFileName.EndsWith(".keygen") Then
                    command = " --intype=keygen"
                End If

                ' Example: game.nsp gives --intype=pfs0 "...\game.nsp".
                command = command + " " + Chr(34) + OpenDialog.FileName + Chr(34)
                toolpath = If(UseExternalPathCia, Application.StartupPath, Application.UserAppDataPath) & "\hactool.exe"
            End If
            Dim proc As New Process()
            proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            proc.StartInfo.FileName = toolpath
            proc.StartInfo.Arguments = command
            ' UseShellExecute must be False for stream redirection to work, and it starts the exe
            ' directly.
            proc.StartInfo.UseShellExecute = False
            proc.StartInfo.RedirectStandardOutput = True
            proc.StartInfo.RedirectStandardError = True
            proc.StartInfo.CreateNoWindow = True
            Try
                proc.Start()
            Catch excrash As Exception
                ' This compares the exact English exception text. Any other start failure, such as
                ' a missing tool, takes the second message.
                If excrash.Message = "The directory name is invalid" Then
                    MsgBox("Error: " + excrash.Message, MsgBoxStyle.Critical)
                Else
                    MsgBox("The app was not supposed to do this! Send this error to Alnefen: " & excrash.Message & excrash.StackTrace, MsgBoxStyle.Critical)
                End If
                Me.Enabled = True
                Exit Sub
            End Try

            ' finalerrstring collects stderr lines that start with "error:". finalerrint becomes 1
            ' once a non-Switch marker line appears.
            Dim finalerrstring As String = ""
            Dim finalerrint = 0
            ' Stderr is read alongside stdout, so a tool that fills it cannot block.
            Dim stderrtext = proc.StandardError.ReadToEndAsync()
            Try
                For Each line As String In proc.StandardOutput.ReadToEnd.Split(CChar(vbLf))
                    ' After a marker line, later stdout lines still go into logtext but no
                    ' longer into LogWindow.
                    If finalerrint = 0 Then
                        If Not line.Contains("hactool (c) SciresM.") And Not line.Contains("Invalid NCA header! Are keys correct?") Then
                            LogWindow.LogAdd(line & Environment.NewLine)
                        End If
                    End If

                    ' Blank stdout lines are left out of the uploaded text, but the stderr loop
                    ' below keeps its blank lines.
                    If Not line = "" Then
                        logtext += line & Environment.NewLine
                    End If

                    ' Either marker string, the tool's banner or the NCA key failure, adds a "Not
                    ' a switch file." line to both the log and the upload text.
                    If line.Contains("hactool (c) SciresM.") Then
                        LogWindow.LogAdd("Not a switch file." & Environment.NewLine)
                        logtext += "Not a switch file." & Environment.NewLine
                        finalerrint = 1
                    End If
                    If line.Contains("Invalid NCA header! Are keys correct?") Then
                        LogWindow.LogAdd("Not a switch file." & Environment.NewLine)
                        logtext += "Not a switch file." & Environment.NewLine
                        finalerrint = 1
                    End If
                Next
            Catch
            End Try
            Try
                For Each line As String In stderrtext.Result.Split(CChar(vbLf))
                    LogWindow.LogAdd(line & Environment.NewLine)
                    logtext += line & Environment.NewLine
                    If line.StartsWith("error:") Then
                        finalerrstring = finalerrstring + line
                    End If
                Next
            Catch
            End Try
            Try
                proc.WaitForExit()
            Catch ex As Exception
                MsgBox("The app was not supposed to do this! Send this error to Alnefen: " & ex.Message & ex.StackTrace, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Any "error:" line ends the run before the upload prompt, so a failed run is never
            ' offered for upload.
            If Not String.IsNullOrEmpty(finalerrstring) Then
                If finalerrstring.Contains("error: could not open input file!") Then
                    MsgBox("error: could not open input file!", MsgBoxStyle.Critical)
                    MsgBox("Cant find the cia file you specified, pleae make sure the cia path is correct and you have access to the file.", MsgBoxStyle.Critical)
                    Me.Enabled = True
                    Exit Sub
                Else
                    MsgBox(finalerrstring, MsgBoxStyle.Critical)
                    Me.Enabled = True
                    Exit Sub
                End If
            End If
            If MsgBox("Send log to Alnefen?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' The pastebin URL prefix is stripped, leaving only the ID. A rejected upload
                ' makes Post return "", so logid is empty and the label shows "Log ID: " with
                ' nothing after it.
                Try
                    logid = Post(logtext, "DebugPasteLog-" & Date.Now.ToString("yyyy/MM/dd HH:mm:ss"), "text").Replace("https://pastebin.com/", "").Replace("http://pastebin.com/", "")
                Catch ex As WebException
                    ' The service could not be reached, so there is no Log ID to show.
                    MsgBox("Error sending log to Alnefen! " & ex.Message, MsgBoxStyle.Critical)
                    Me.Enabled = True
                    Exit Sub
                End Try
                If toptabs.SelectedTab.Text = "3DS Debug sending" Then
                    copy1.Show()
                    Label2.Text = Label2.Text & Environment.NewLine & Environment.NewLine & "Log ID: " + logid
                    ' The flag makes the next sendlog on this tab strip the appended ID block
                    ' before a new run.
                    logdone3ds = 1
                Else
                    copy2.Show()
                    Label3.Text = Label3.Text & Environment.NewLine & Environment.NewLine & "Log ID: " + logid
                    logdoneswitch = 1
                End If
            End If
            Me.Enabled = True
        End If
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        MsgBox("Content lists the cxi and cfa files from the folder above that go into the cia, in the order they go in. Add each of them." & Environment.NewLine & Environment.NewLine & "An item's place in the list is its content index: " & partition0 & " first, then " & partition1 & ", then " & partition2 & "." & Environment.NewLine & Environment.NewLine & "Move up and Move down change that order. Rebuild! builds the cia in the folder.", MsgBoxStyle.Information)
    End Sub

    Private Sub AboutButton_Click(sender As Object, e As EventArgs) Handles AboutButton.Click
        MsgBox("DebugPaste" & Environment.NewLine & Environment.NewLine & "Version 2.0 (2019)" & Environment.NewLine & Environment.NewLine & "AlnefenRomToolsGUI Version", MsgBoxStyle.Information)
    End Sub
End Class
