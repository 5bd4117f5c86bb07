''' <summary>
''' Sharing the graph: the upload, the Twitter share from the graph, and what Facebook is sent.
''' </summary>
Public Class ShareTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance, and with it a new empty upload directory.
    ''' </summary>
    Private ReadOnly uploads As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    Private ReadOnly server As HttpListener

    Public Sub New()
        FreshStart()
        ' The port is drawn from 20000 to 39999.
        Dim port As Integer = New Random().Next(20000, 40000)
        server = Stubs.UploadServer.Start(port, uploads)
        ' As http_proxy does for the program: its fixed upload address reaches the stand-in.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port & "/")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Stop()
        ' Clearing the proxy keeps later tests from sending requests to a stopped listener.
        WebRequest.DefaultWebProxy = Nothing
    End Sub

    <Fact>
    Public Sub AnUploadIsStoredUnderTheNameItAnswers()
        Dim picture As String = IO.Path.GetTempFileName()
        ' A VB array bound of 5000 gives 5001 bytes, and the fixed seed 7 makes them the same on
        ' every run.
        Dim bytes(5000) As Byte
        Call New Random(7).NextBytes(bytes)
        IO.File.WriteAllBytes(picture, bytes)
        Dim name As String = New ImageUpload().UploadImage(picture)
        ' The returned name must match a file under uploads whose bytes are identical to those
        ' sent.
        Assert.Equal(bytes, IO.File.ReadAllBytes(IO.Path.Combine(uploads, name)))
    End Sub

    <Fact>
    Public Sub TheGraphsTwitterLogoPostsTheUploadedPicture()
        ' Twitter is switched on and tokens are stored before the main window starts, so the
        ' graph's logo has an account to post with.
        Dim tw As New TwitterSettings With {.useTW = True}
        tw.persist()
        SaveSetting("BRALALIX", "TW", "access_token", "token")
        SaveSetting("BRALALIX", "TW", "access_secret", "secret")
        RunOnUI(Sub()
                    Dim main As Form1 = StartMain()
                    ' cmdGraph opens the graph modally. The answer clicks its Twitter logo and
                    ' then closes it so the click returns.
                    Answering(Sub(graph)
                                  ' Once the window is on the screen, where the capture takes it from.
                                  Wait(500)
                                  ClickOn(CType(graph, Graph).pbTwitter)
                                  graph.Close()
                              End Sub, Sub() Click(main.cmdGraph))
                    CloseMain()
                End Sub)
        ' Single also fails the test if the share uploaded nothing or more than one file.
        Dim stored As String = IO.Directory.GetFiles(uploads).Single()
        Assert.Equal("My Graph Powered by the Brightspring Supplies Drink Alarm http://tiny.cc/l8hzp http://tinyurl.com/3h8ue9w/" & IO.Path.GetFileName(stored), Timeline().TrimEnd())
        Dim captured As String = IO.Path.Combine(Global.RalviNor.My.MyProject.Application.Info.DirectoryPath, "graph.jpg")
        ' The upload must be exactly the picture captured beside the program.
        Assert.Equal(IO.File.ReadAllBytes(captured), IO.File.ReadAllBytes(stored))
    End Sub

    <Fact>
    Public Sub FacebookIsSentTheMessageAndPictureOnlyWhenInUse()
        ' Every request to this prefix is created by GraphStandIn, so nothing leaves the machine.
        WebRequest.RegisterPrefix("https://graph.facebook.com/", New GraphStandIn)
        SaveSetting("BRALALIX", "FB", "access_token", "abc")
        ' Sent is Shared, so it is reset to tell this test's requests apart from earlier ones.
        GraphStandIn.Sent = Nothing
        Dim facebook As New MyFacebook
        facebook.Post("My Graph", "pic.jpg")
        ' With useFB not yet saved, Post must send nothing at all.
        Assert.Null(GraphStandIn.Sent)
        Dim fb As New FaceBookSettings With {.useFB = True}
        fb.persist()
        facebook.Post("My Graph", "pic.jpg")
        Assert.Equal("access_token=abc&message=My%20Graph%20Powered%20by%20the%20Brightspring%20Supplies%20Drink%20Alarm" &
                     "&name=Brightspring%20Supplies%20Drink%20Alarm&link=http://www.brightspring.example/drink-alarm/" &
                     "&picture=http://www.brightspring.example/drinkalarm/uploads/pic.jpg", GraphStandIn.Sent)
        Assert.Equal("POST https://graph.facebook.com/ME/feed", GraphStandIn.Request)
        facebook.Post("Salt & ice + water")
        ' The & and + are percent-encoded, so they cannot split or change the form fields.
        Assert.StartsWith("access_token=abc&message=Salt%20%26%20ice%20%2B%20water%20Powered", GraphStandIn.Sent)
    End Sub
End Class

''' <summary>
''' Takes the place of Facebook's Graph API address: keeps what is sent and answers "{}".
''' </summary>
Public Class GraphStandIn
    Inherits WebRequest
    Implements IWebRequestCreate

    ''' <summary>
    ''' Sent and Request hold only the most recent request, shared by every instance.
    ''' </summary>
    Public Shared Sent As String
    Public Shared Request As String
    Private target As Uri
    Private verb As String
    Private headerList As New WebHeaderCollection
    Private body As New IO.MemoryStream

    ''' <summary>
    ''' Each request gets its own instance, which keeps its Uri, verb, headers and body apart from
    ''' other requests.
    ''' </summary>
    Public Function CreateRequest(ByVal uri As Uri) As WebRequest Implements IWebRequestCreate.Create
        Return New GraphStandIn With {.target = uri}
    End Function

    Public Overrides Property Method As String
        Get
            Return verb
        End Get
        Set(ByVal value As String)
            verb = value
        End Set
    End Property

    Public Overrides Property Headers As WebHeaderCollection
        Get
            Return headerList
        End Get
        Set(ByVal value As WebHeaderCollection)
            headerList = value
        End Set
    End Property

    ''' <summary>
    ''' These properties only hold whatever the caller sets and change nothing.
    ''' </summary>
    Public Overrides Property ContentLength As Long
    Public Overrides Property ContentType As String
    Public Overrides Property Credentials As ICredentials
    Public Overrides Property Proxy As IWebProxy

    Public Overrides ReadOnly Property RequestUri As Uri
        Get
            Return target
        End Get
    End Property

    Public Overrides Function GetRequestStream() As IO.Stream
        ' The same MemoryStream is returned each time. Its ToArray still works after the caller
        ' closes it.
        Return body
    End Function

    Public Overrides Function GetResponse() As WebResponse
        ' Recording happens only when a response is asked for, so a request that is never
        ' completed leaves Sent unchanged.
        Sent = Text.Encoding.ASCII.GetString(body.ToArray())
        Request = verb & " " & target.ToString()
        Return New GraphAnswer
    End Function

    Private Class GraphAnswer
        Inherits WebResponse

        Public Overrides Function GetResponseStream() As IO.Stream
            Return New IO.MemoryStream(Text.Encoding.ASCII.GetBytes("{}"))
        End Function

        ''' <summary>
        ''' Matches the two bytes of "{}" returned by GetResponseStream.
        ''' </summary>
        Public Overrides Property ContentLength As Long = 2
    End Class
End Class
