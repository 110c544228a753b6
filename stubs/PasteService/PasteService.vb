' Stand-in for the paste service that Post uploads logs to, which this machine cannot reach.
' Started as: PasteService PORT FOLDER. It listens on localhost:PORT; a POST of Post's form fields
' to /api/api_post.php keeps api_paste_code as a file named by a new random ID in FOLDER and is
' answered with the paste's address, whose prefix sendlog strips to leave the ID.
Imports System.Net
Imports System.Web

Module PasteService
    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://localhost:" & args(0) & "/")
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim form As Specialized.NameValueCollection
            Using reader As New IO.StreamReader(context.Request.InputStream)
                form = HttpUtility.ParseQueryString(reader.ReadToEnd())
            End Using
            Dim answer As String
            If String.IsNullOrEmpty(form("api_dev_key")) Then
                answer = "Bad API request, invalid api_dev_key"
            ElseIf form("api_option") <> "paste" Then
                answer = "Bad API request, invalid api_option"
            ElseIf String.IsNullOrEmpty(form("api_paste_code")) Then
                answer = "Bad API request, api_paste_code was empty"
            Else
                Dim id = Guid.NewGuid().ToString("N").Substring(0, 8)
                IO.File.WriteAllText(IO.Path.Combine(args(1), id), form("api_paste_code"))
                answer = "https://pastebin.com/" & id
            End If
            Dim bytes = Text.Encoding.UTF8.GetBytes(answer)
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
