Namespace Passwordstate
    Public Class Common

        ' A request without a signed-in user goes to the sign-in page, which sends it back to path.
        Public Shared Sub QuerySessionStatus(ByVal path As String)
            If Not HttpContext.Current.User.Identity.IsAuthenticated Then
                HttpContext.Current.Response.Redirect(FormsAuthentication.LoginUrl & "?ReturnUrl=" & HttpUtility.UrlEncode(path), True)
            End If
        End Sub

        ' The head markup of the site's colour theme.
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">.BaseColor { background-color: " & ConfigurationManager.AppSettings("BaseColor") & "; color: #ffffff; }</style>"
        End Function

    End Class
End Namespace
