' Stand-in for the embedded Gecko browser (Skybound.Gecko): it loads no page and only shows the
' address it is at. A sign-in address that asks for a token (response_type=token with a
' redirect_uri) goes straight on to the redirect with a new token, as a sign-in the user accepted.
Namespace Global.Skybound.Gecko

    Public Class GeckoWebBrowser
        Inherits Control

        Private current As Uri

        Public ReadOnly Property Url() As Uri
            Get
                Return current
            End Get
        End Property

        Public Sub Navigate(ByVal address As String)
            Dim target As New Uri(address)
            Dim query As New Collection
            For Each pair As String In Split(Mid(target.Query, 2), "&")
                Dim parts As String() = Split(pair, "=", 2)
                If UBound(parts) = 1 AndAlso Not query.Contains(parts(0)) Then query.Add(Uri.UnescapeDataString(parts(1)), parts(0))
            Next
            If query.Contains("response_type") AndAlso query("response_type") = "token" AndAlso query.Contains("redirect_uri") Then
                target = New Uri(query("redirect_uri") & "#access_token=" & Guid.NewGuid().ToString("N") & "&expires_in=0")
            End If
            current = target
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If current IsNot Nothing Then e.Graphics.DrawString(current.ToString(), Font, Brushes.Black, ClientRectangle)
        End Sub
    End Class
End Namespace
