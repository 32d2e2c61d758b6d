' Stand-in for the licence server: listens on the address it is given (by default the one that
' the shipped Settings.xml names) and refuses every key.
Module Program

    Sub Main(ByVal args() As String)
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add(If(args.Length > 0, args(0), "http://127.0.0.1:8731/"))
        listener.Start()
        Console.WriteLine("Licence server stand-in listening on " & listener.Prefixes.First)
        Do
            Dim context As Net.HttpListenerContext = listener.GetContext()
            Dim answer() As Byte = Text.Encoding.UTF8.GetBytes("<license valid=""false""/>")
            context.Response.ContentType = "text/xml"
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        Loop
    End Sub

End Module
