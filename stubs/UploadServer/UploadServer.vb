' Stand-in for the maker's upload server (http://uploads.example/files/fup.php), which can't be
' had: a console program on a local port. It takes the multipart form field "ufile" that
' ImageUpload sends, stores the file's bytes under a new name in its folder and answers with that
' name as plain text. A request with no file part is refused. The program reaches it through
' http_proxy, so its fixed address stays as it is.
' Usage: UploadServer.exe [port, 8099] [folder, the working folder]
Public Module UploadServer
    Private ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8099)
        Dim folder As String = If(args.Length > 1, args(1), Environment.CurrentDirectory)
        Start(port, folder)
        Console.WriteLine("Upload stand-in on port " & port & ", storing in " & folder)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Serves on the port, in the background, until the listener is stopped.
    ''' </summary>
    Public Function Start(ByVal port As Integer, ByVal folder As String) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Dim worker As New Threading.Thread(Sub() Serve(listener, folder))
        worker.IsBackground = True
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As HttpListener, ByVal folder As String)
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit Sub
            End Try
            Dim body As New IO.MemoryStream
            context.Request.InputStream.CopyTo(body)
            Dim file As Byte() = FilePart(body.ToArray(), context.Request.ContentType)
            Dim answer As String
            If file Is Nothing Then
                context.Response.StatusCode = 400
                answer = "No file part named ufile"
            Else
                answer = Guid.NewGuid().ToString("N") & ".jpg"
                IO.File.WriteAllBytes(IO.Path.Combine(folder, answer), file)
            End If
            Dim reply As Byte() = Text.Encoding.UTF8.GetBytes(answer)
            context.Response.ContentType = "text/plain"
            context.Response.OutputStream.Write(reply, 0, reply.Length)
            context.Response.Close()
        End While
    End Sub

    ''' <summary>
    ''' The content of the form part named "ufile" that carries a file name, or Nothing.
    ''' </summary>
    Private Function FilePart(ByVal body As Byte(), ByVal contentType As String) As Byte()
        Dim at As Integer = InStr(contentType & "", "boundary=")
        If at = 0 Then Return Nothing
        Dim text As String = Latin1.GetString(body)
        For Each part As String In Split(text, "--" & Mid(contentType, at + 9).Trim(""""c))
            ' Lines end in CRLF, or in LF alone where the sender's new line is LF.
            Dim lineEnd As String = If(part.StartsWith(vbCrLf), vbCrLf, vbLf)
            Dim headEnd As Integer = part.IndexOf(lineEnd & lineEnd)
            If headEnd >= 0 AndAlso part.Substring(0, headEnd).Contains("name=""ufile""") AndAlso part.Substring(0, headEnd).Contains("filename=") Then
                Dim content As String = part.Substring(headEnd + 2 * lineEnd.Length)
                If content.EndsWith(lineEnd) Then content = content.Substring(0, content.Length - lineEnd.Length)
                Return Latin1.GetBytes(content)
            End If
        Next
        Return Nothing
    End Function
End Module
