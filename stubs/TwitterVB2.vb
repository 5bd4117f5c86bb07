' Stand-in for the TwitterVB2 library and the Twitter service, which can't be had here. Tokens
' are new random strings; a posted status is appended as one line to twitter-timeline.txt in the
' working folder, so a run can read what was posted.
Namespace Global.TwitterVB2

    Public Class TwitterOAuth
        Public ConsumerKey As String
        Public ConsumerSecret As String
        Public CallbackUrl As String
        Public Token As String = ""
        Public TokenSecret As String = ""

        Public Function GetAuthorizationLink() As String
            Return "https://twitter.com/oauth/authorize?oauth_token=" & Guid.NewGuid().ToString("N")
        End Function

        Public Function ValidatePIN(ByVal pin As String) As Boolean
            If pin = "" OrElse pin Like "*[!0-9]*" Then Return False
            Token = Guid.NewGuid().ToString("N")
            TokenSecret = Guid.NewGuid().ToString("N")
            Return True
        End Function
    End Class

    Public Class TwitterAPI
        Public Const TimelineFile As String = "twitter-timeline.txt"
        Private token As String
        Private tokenSecret As String

        Public Sub AuthenticateWith(ByVal consumerKey As String, ByVal consumerSecret As String, ByVal token As String, ByVal tokenSecret As String)
            Me.token = token
            Me.tokenSecret = tokenSecret
        End Sub

        Public Sub Update(ByVal status As String)
            If token = "" OrElse tokenSecret = "" Then Throw New InvalidOperationException("Not authenticated")
            IO.File.AppendAllText(TimelineFile, status & Environment.NewLine)
        End Sub
    End Class
End Namespace
