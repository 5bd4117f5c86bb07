''' <summary>
''' Signs the user in to Facebook and posts messages to their feed, keeping the access token in the
''' per-user settings store under "BRALALIX", section "FB". Authorise drives the embedded Gecko
''' browser `wb` through the OAuth dialog and waits for the redirect. It then takes the token from
''' the URL fragment, saves it, resizes `Parent` and enables `Parent.Timer2`. Post checks the saved
''' FaceBookSettings, reloads the token from storage and sends a form-encoded POST to the Graph feed
''' endpoint. `wb` and `Parent` must be set before Authorise runs, and Post relies on a token that
''' Authorise saved earlier.
''' </summary>
Public Class MyFacebook

    Public access_token As String
    Public AppId As String = "YOUR_FACEBOOK_APP_ID"
    Public Parent As Form1
    Public RedirectURI As String = "http://www.brightspring.example/drink-alarm/?"
    Public wb As Skybound.Gecko.GeckoWebBrowser

    ''' <summary>
    ''' Reads storage on every call, so a token saved by Authorise, in this session or an earlier
    ''' one, is picked up; returns "" when none is stored.
    ''' </summary>
    Public Function GetAccessToken() As String
        access_token = GetSetting("BRALALIX", "FB", "access_token", "")
        Return access_token
    End Function

    Public Sub Post(ByVal msg As String, Optional ByVal fname As String = "")
        Try

            Dim fb As New FaceBookSettings
            fb.load()
            ' Posting is opt-in: with the saved Facebook option off, nothing is read or sent.
            If Not fb.useFB Then
                Exit Sub
            End If

            GetAccessToken()

            msg &= " Powered by the Brightspring Supplies Drink Alarm"

            Dim uploadDataUrl As String = "https://graph.facebook.com/ME/feed"

            Using webClient As New System.Net.WebClient()
                webClient.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
                ' Each value is form-encoded, so an "&" or "+" in the message stays part of it.
                Dim strdata As String = "access_token=" & System.Uri.EscapeDataString(access_token) & "&message=" & System.Uri.EscapeDataString(msg) & "&name=Brightspring%20Supplies%20Drink%20Alarm&link=http://www.brightspring.example/drink-alarm/"
                ' An empty fname adds no picture field; otherwise the escaped name is appended to
                ' a fixed upload path.
                If fname <> "" Then
                    strdata &= "&picture=http://www.brightspring.example/drinkalarm/uploads/" & System.Uri.EscapeDataString(fname)
                End If

                ' ASCII is enough because EscapeDataString percent-encodes every non-ASCII
                ' character in the variable parts.
                Dim bytes = System.Text.Encoding.ASCII.GetBytes(strdata)

                ' Network or HTTP errors throw into the empty catch below, so the caller is never
                ' told whether the post succeeded.
                Dim reply As Byte() = webClient.UploadData(uploadDataUrl, "POST", bytes)
                Debug.Write(System.Text.Encoding.ASCII.GetString(reply))
            End Using

        Catch ex As Exception

        End Try


    End Sub

    Public Sub Authorise(Optional ByVal force As Boolean = False)
        Try
            GetAccessToken()
            ' A stored token skips the dialog unless force is set.
            If access_token = "" Or force Then
                Dim goURL As String = "https://m.facebook.com/dialog/oauth?client_id=" & AppId & "&redirect_uri=" & RedirectURI & "&response_type=token&scope=offline_access,publish_stream"

                wb.Navigate(goURL)
                ' Navigate returns before the page loads, so these loops pump the UI message queue
                ' until the browser reports a URL and then a host.
                While wb.Url Is Nothing
                    My.Application.DoEvents()
                End While
                While wb.Url.Host = ""
                    My.Application.DoEvents()
                End While
                ' Widens the parent form so the login page fits; it is narrowed back to 325 after
                ' a successful sign-in.
                If wb.Url.Host = "m.facebook.com" Then
                    Parent.Width = 640
                End If
                ' Blocks until the dialog redirects to the redirect host, whose URL fragment
                ' carries the token.
                While wb.Url.Host <> "www.brightspring.example"
                    My.Application.DoEvents()
                End While
                ' Example: "#access_token=ab%7C1&expires_in=0" loses its "#" and splits into two
                ' parts (UBound 1). The first part splits on "=" into "access_token" and "ab%7C1",
                ' which unescapes to "ab|1". Any other part count shows the error and saves
                ' nothing.
                Dim hashString As String = wb.Url.Fragment
                hashString = Mid(hashString, 2)
                Dim fragArr() As String = Split(hashString, "&")
                If UBound(fragArr) <> 1 Then
                    MsgBox("There was a problem activating your Facebook account. Please try again or contact Brightspring.example for support")
                    Exit Sub
                End If

                Dim accessTokenString As String = fragArr(0)
                Dim accessArr() As String = Split(accessTokenString, "=")
                If UBound(accessArr) <> 1 Then
                    MsgBox("There was a problem activating your Facebook account. Please try again or contact Brightspring.example for support")
                    Exit Sub
                End If
                access_token = accessArr(1)

                access_token = System.Uri.UnescapeDataString(access_token)
                SaveSetting("BRALALIX", "FB", "access_token", access_token)
                ' Restores the narrow width and starts Parent.Timer2 once the token is saved.
                Parent.Width = 325
                Parent.Timer2.Enabled = True
            End If

        Catch ex As Exception
            MsgBox("There was a problem activating your Facebook account. Please try again or contact Brightspring.example for support")
        End Try
    End Sub
End Class
