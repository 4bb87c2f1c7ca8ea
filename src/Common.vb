Namespace Passwordstate

    Public Class Common

        ' Sends a request whose session has expired (a new session, although the browser sent a session cookie) to the expired page.
        Public Shared Sub QuerySessionStatus(ByVal PagePath As String)
            Dim context As HttpContext = HttpContext.Current
            If context.Session.IsNewSession AndAlso InStr(context.Request.Headers("Cookie"), "ASP.NET_SessionId=") > 0 Then
                context.Response.Redirect("/error/sessionexpired.aspx", True)
            End If
        End Sub

        Public Shared Function ReturnCSSStyling() As String
            Return "<link href=""/styles.css"" rel=""stylesheet"" type=""text/css"" />"
        End Function

    End Class

End Namespace
