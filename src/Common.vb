Namespace Passwordstate

    Public Class Common

        ' Sends a session without a signed-in user to the login page, to come back to this path.
        Public Shared Sub QuerySessionStatus(path As String)
            Dim context As HttpContext = HttpContext.Current
            If String.IsNullOrEmpty(CStr(context.Session("UserID"))) Then
                context.Response.Redirect("/login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(path), True)
            End If
        End Sub

        ' The site's own styling, from the setting CSSStyling, for the page's head.
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">" & ConfigurationManager.AppSettings("CSSStyling") & "</style>"
        End Function

    End Class

End Namespace
