' Stand-in for the game service's server, which can't be had here; not the real server.
' Answers ESOUserChecker's user query (GET ?game=N&name=NAME) on 127.0.0.1 from a plain data file,
' read anew on each request: one line per user and game type, comma-separated, under a header
' line that names the fields. A name that the file lacks gets an answer without the fields.
' Arguments: the data file (default stubs/users.csv) and the prefix (default http://127.0.0.1:8080/).
Imports System.Net

Module Program

    Sub Main(args As String())
        Dim DataFile As String = If(args.Length > 0, args(0), "stubs/users.csv")
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add(If(args.Length > 1, args(1), "http://127.0.0.1:8080/"))
        Listener.Start()
        Console.WriteLine("Stand-in server on " & Listener.Prefixes.First() & ", data from " & DataFile)
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim Lines() As String = IO.File.ReadAllLines(DataFile)
            Dim Fields() As String = Lines(0).Split(","c)
            Dim Answer As String = "<user>"
            For Each Line In Lines.Skip(1)
                Dim Values() As String = Line.Split(","c)
                If Values(Array.IndexOf(Fields, "game")) = Context.Request.QueryString("game") AndAlso Values(Array.IndexOf(Fields, "name")) = Context.Request.QueryString("name") Then
                    For i = 0 To Fields.Length - 1
                        If Fields(i) <> "game" Then Answer &= "<" & Fields(i) & ">" & WebUtility.HtmlEncode(Values(i)) & "</" & Fields(i) & ">"
                    Next
                End If
            Next
            Dim Body() As Byte = Text.Encoding.UTF8.GetBytes(Answer & "</user>")
            Context.Response.ContentType = "text/xml; charset=utf-8"
            Context.Response.OutputStream.Write(Body, 0, Body.Length)
            Context.Response.Close()
        Loop
    End Sub

End Module
