' Stand-in for the maker's REST server, which serves the updater its update and its licence.
' Usage: mono RestServer.exe PORT FOLDER
' A GET of a file name serves that file from FOLDER; every request under /licence is refused
' with 403 Forbidden, always, as this stands in for a licence server.
Module RestServer

    Sub Main(args As String())
        Dim folder As String = IO.Path.GetFullPath(args(1))
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Serving " & folder & " at http://127.0.0.1:" & args(0) & "/")
        Do
            Dim context As Net.HttpListenerContext = listener.GetContext()
            Dim name As String = context.Request.Url.AbsolutePath.TrimStart("/"c)
            Dim path As String = IO.Path.Combine(folder, name)
            Dim response As Net.HttpListenerResponse = context.Response
            If name.StartsWith("licence", StringComparison.OrdinalIgnoreCase) Then
                response.StatusCode = 403
            ElseIf name = IO.Path.GetFileName(name) AndAlso IO.File.Exists(path) Then
                Dim data As Byte() = IO.File.ReadAllBytes(path)
                response.ContentLength64 = data.Length
                response.OutputStream.Write(data, 0, data.Length)
            Else
                response.StatusCode = 404
            End If
            response.Close()
        Loop
    End Sub

End Module
