' Stand-in for ctrtool, hactool and makerom, the Windows tools that DebugPaste embeds and runs.
' No registry serves them, so this one program takes their part, picked by the name it was started
' under. Everything it prints or writes is computed from its input; real use puts the real tools in
' its place.
Imports System.IO
Imports System.Text

Module Tools
    ReadOnly HacTypes As String() = {"nca", "xci", "pfs0", "romfs", "hfs0", "npdm", "pk11", "pk21", "ini1", "kip1", "nax0", "keygen"}

    Function Main(args As String()) As Integer
        Select Case Path.GetFileNameWithoutExtension(Environment.GetCommandLineArgs()(0)).ToLowerInvariant()
            Case "ctrtool" : Return CtrTool(args)
            Case "hactool" : Return HacTool(args)
            Case "makerom" : Return MakeRom(args)
        End Select
        Console.Error.WriteLine("error: start this program as ctrtool, hactool or makerom")
        Return 1
    End Function

    ''' <summary>
    ''' Reads up to count bytes from the start of the file and its size, or says on stderr that the
    ''' file cannot be opened and returns Nothing.
    ''' </summary>
    Function ReadHead(file As String, count As Integer, ByRef size As Long) As Byte()
        Try
            Using s = IO.File.OpenRead(file)
                size = s.Length
                Dim head(CInt(Math.Min(count, size)) - 1) As Byte
                s.Read(head, 0, head.Length)
                Return head
            End Using
        Catch
            Console.Error.WriteLine("error: could not open input file!")
            Return Nothing
        End Try
    End Function

    ''' <summary>ctrtool "FILE": the file's name, size and the magic at 0x100 (NCSD, NCCH).</summary>
    Function CtrTool(args As String()) As Integer
        If args.Length <> 1 Then
            Console.Error.WriteLine("error: usage: ctrtool FILE")
            Return 1
        End If
        Dim size As Long
        Dim head = ReadHead(args(0), &H104, size)
        If head Is Nothing Then Return 1
        If head.Length < &H104 Then
            Console.Error.WriteLine("error: file is too short to hold a header!")
            Return 1
        End If
        Console.WriteLine("File:  " & Path.GetFileName(args(0)))
        Console.WriteLine("Size:  " & size & " bytes")
        Console.WriteLine("Magic: " & Encoding.ASCII.GetString(head, &H100, 4))
        Return 0
    End Function

    ''' <summary>
    ''' hactool [--intype=TYPE] "FILE", TYPE nca by default: an nca must hold NCA3 at 0x200; any
    ''' file of another type gets its type, size and first four bytes.
    ''' </summary>
    Function HacTool(args As String()) As Integer
        Dim type = "nca"
        Dim files As New List(Of String)
        For Each a In args
            If a.StartsWith("--intype=") Then type = a.Substring(9) Else files.Add(a)
        Next
        If files.Count <> 1 OrElse Not HacTypes.Contains(type) Then
            Console.WriteLine("hactool (c) SciresM.")
            Console.WriteLine("Usage: hactool [--intype=TYPE] FILE")
            Console.WriteLine("TYPE is one of " & String.Join(", ", HacTypes) & "; nca when left out.")
            Return 1
        End If
        Dim size As Long
        Dim head = ReadHead(files(0), &H204, size)
        If head Is Nothing Then Return 1
        If type = "nca" AndAlso (head.Length < &H204 OrElse Encoding.ASCII.GetString(head, &H200, 4) <> "NCA3") Then
            Console.WriteLine("Invalid NCA header! Are keys correct?")
            Return 1
        End If
        Console.WriteLine("Type:  " & type)
        Console.WriteLine("Size:  " & size & " bytes")
        Console.WriteLine("First bytes: " & BitConverter.ToString(head, 0, Math.Min(4, head.Length)))
        Return 0
    End Function

    ''' <summary>
    ''' makerom -o "OUT" -content "NAME:INDEX:ID" ..., run in the content folder: writes OUT from
    ''' the content files one after another in argument order.
    ''' </summary>
    Function MakeRom(args As String()) As Integer
        Dim output = ""
        Dim contents As New List(Of String)
        For i = 0 To args.Length - 2
            If args(i) = "-o" Then output = args(i + 1)
            If args(i) = "-content" Then contents.Add(args(i + 1).Split(":"c)(0))
        Next
        For Each c In contents
            If Not File.Exists(c) Then
                Console.Error.WriteLine("[MAKEROM ERROR] Failed to open content: " & c)
                Return 1
            End If
        Next
        Using o = File.Create(output)
            For Each c In contents
                Using i = File.OpenRead(c)
                    i.CopyTo(o)
                End Using
            Next
        End Using
        Return 0
    End Function
End Module
