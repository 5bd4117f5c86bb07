Imports TwitterVB2

Public Class MyTwitter

    Public ConsumerKey As String = "YOUR_TWITTER_CONSUMER_KEY"
    Public ConsumerKeySecret As String = "YOUR_TWITTER_CONSUMER_SECRET"
    Public access_token As String
    Public access_secret As String
    Public RedirectURI As String = "http://www.brightspring.example/drink-alarm/?"
    Public wb As Skybound.Gecko.GeckoWebBrowser
    Public Parent As Form1
    Private tvb As New TwitterOAuth
    Private tv2 As New TwitterAPI

    ''' <summary>
    ''' Loads both the token and its secret, because the API call in Post needs the pair.
    ''' </summary>
    Public Function GetAccessToken() As String
        access_token = GetSetting("BRALALIX", "TW", "access_token", "")
        access_secret = GetSetting("BRALALIX", "TW", "access_secret", "")
        Return access_token
    End Function

    Public Sub Post(ByVal msg As String, Optional ByVal fname As String = "")
        Try
            Dim tw As New TwitterSettings
            tw.load()

            If Not tw.useTW Then
                Exit Sub
            End If
            GetAccessToken()
            ' Appends fixed suffixes; a picture name is added to a link without escaping.
            msg &= " Powered by the Brightspring Supplies Drink Alarm http://tiny.cc/l8hzp"

            If Not fname = "" Then
                msg &= " http://tinyurl.com/3h8ue9w/" & fname
            End If

            ' Reloads the same stored values read a few lines above.
            GetAccessToken()
            ' Authenticates with the application's consumer pair and the user's token pair. Any
            ' failure here falls into the empty catch, so Post returns normally.
            tv2.AuthenticateWith(ConsumerKey, ConsumerKeySecret, access_token, access_secret)
            tv2.Update(msg)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the PIN flow: with the callback "oob", this method only opens the authorisation page
    ''' and, on the expected host, shows GroupBox1. Sign-in completes only when ApplyPIN is later
    ''' called on the same instance, since `tvb` holds the pending request.
    ''' </summary>
    Public Sub Authorise(Optional ByVal force As Boolean = False)
        tvb.ConsumerKey = ConsumerKey
        tvb.ConsumerSecret = ConsumerKeySecret
        tvb.CallbackUrl = "oob"

        Try
            GetAccessToken()
            If access_token = "" Or force Then

                Dim goURL As String = tvb.GetAuthorizationLink()

                wb.Navigate(goURL)
                While wb.Url Is Nothing
                    My.Application.DoEvents()
                End While
                While wb.Url.Host = ""
                    My.Application.DoEvents()
                End While
                If wb.Url.Host = "twitter.com" Then
                    Parent.Width = 640
                    Parent.GroupBox1.Visible = True
                End If
            End If

        Catch ex As Exception
            MsgBox("There was a problem activating your Twitter account. Please try again or contact Brightspring.example for support")
        End Try

    End Sub

    ''' <summary>
    ''' A rejected PIN returns False and stores nothing; on success the token and secret are saved
    ''' and Parent.Timer2 is started.
    ''' </summary>
    Public Function ApplyPIN(ByVal pin As String) As Boolean
        ApplyPIN = tvb.ValidatePIN(pin)
        If Not ApplyPIN Then Exit Function
        access_token = tvb.Token
        access_secret = tvb.TokenSecret
        SaveSetting("BRALALIX", "TW", "access_token", access_token)
        SaveSetting("BRALALIX", "TW", "access_secret", access_secret)
        Parent.Timer2.Enabled = True
    End Function

End Class
