' Sends one local file to a fixed HTTP endpoint as a single-part multipart/form-data POST and
' returns the server's reply as text. UploadImage only supplies the endpoint URL;
' UploadFilesToRemoteUrl does the work. It builds a boundary, fixes Content-Length in advance, and
' then writes the opening boundary, the part header, the file bytes and the closing boundary in
' that order. Only after closing the request stream does it read the response.
Imports System.IO
Imports System.Net
Imports System.Text

Public Class ImageUpload
    Public Function UploadImage(ByVal fn As String) As String
        Dim cUrl As String = "http://uploads.example/files/fup.php"
        UploadImage = UploadFilesToRemoteUrl(cUrl, fn)
    End Function
    Public Function UploadFilesToRemoteUrl(ByVal url As String, ByVal file As String) As String
        ' The boundary is a run of dashes followed by the current tick count in hex, so it changes
        ' from call to call.
        Dim boundary As String = "----------------------------" & _
   DateTime.Now.Ticks.ToString("x")
        Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        request.ContentType = "multipart/form-data; boundary=" & _
            boundary
        request.Method = "POST"
        request.KeepAlive = True
        request.Credentials = _
        System.Net.CredentialCache.DefaultCredentials

        Dim formdataTemplate As String = _
             "Content-Disposition: form-data; name=""{0}""" + _
             ";filename=""{1}""" + Environment.NewLine + _
             " Content-Type: application/octet-stream" + _
              Environment.NewLine + Environment.NewLine
        Dim header As String = Nothing
        Dim headerbytes As Byte() = Nothing
        ' The form field is named "ufile", and the filename sent is the path exactly as passed in.
        header = String.Format(formdataTemplate, "ufile", file)
        headerbytes = System.Text.Encoding.UTF8.GetBytes(header)

        ' The length must equal the bytes written below. If the opening boundary line is N bytes,
        ' the closing one is N+2 because of its trailing "--", so the total is file + header + 2N
        ' + 2. Any change to what is written must be mirrored here.
        request.ContentLength = New System.IO.FileInfo(file).Length + _
        headerbytes.Length + _
        (System.Text.Encoding.ASCII.GetBytes(Environment.NewLine + _
       "--" + boundary + Environment.NewLine)).Length * 2 + 2

        Dim requestStream As Stream = request.GetRequestStream()
        requestStream.Write(System.Text.Encoding.ASCII.GetBytes( _
                       Environment.NewLine + "--" + boundary + _
                             Environment.NewLine), 0, (System.Text.Encoding.ASCII. _
                       GetBytes(Environment.NewLine + _
                             "--" + boundary + Environment.NewLine)).Length)
        requestStream.Write(headerbytes, 0, headerbytes.Length)

        Dim fileStream As New FileStream(file, FileMode.Open, IO.FileAccess.Read)
        Dim buffer As Byte() = New Byte(4096) {}
        Dim bytesRead As Integer = 0
        ' Reads up to one buffer at a time; the loop ends when Read returns 0 at end of file.
        bytesRead = fileStream.Read(buffer, 0, buffer.Length)
        Do While (Not (bytesRead = 0))
            requestStream.Write(buffer, 0, bytesRead)
            requestStream.Flush()
            bytesRead = fileStream.Read(buffer, 0, buffer.Length)
        Loop
        Dim ascii As Encoding = Encoding.ASCII
        ' The closing boundary carries the extra "--" that ends the multipart body.
        headerbytes = ascii.GetBytes(Environment.NewLine & "--" & boundary & "--" & Environment.NewLine)
        requestStream.Write(headerbytes, 0, headerbytes.Length)
        ' The request stream is closed before GetResponse so that the body is complete when the
        ' response is requested.
        requestStream.Close()
        fileStream.Close()
        Dim webResponse As WebResponse = request.GetResponse()
        Dim stream As Stream = webResponse.GetResponseStream()
        Dim reader As New StreamReader(stream)
        Dim s As String = reader.ReadToEnd()
        webResponse.Close()
        Return (s)
    End Function
End Class
