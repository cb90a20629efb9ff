' Stand-in for the site's sign-in, a part of the product that is not here. At Forms authentication's
' loginUrl it signs in the user named in the request ("user"), with no password, and sends the browser
' back to ReturnUrl; without a name it asks for one.
Namespace StandIns

    Public Class SignInModule
        Implements IHttpModule

        Public Sub Init(application As HttpApplication) Implements IHttpModule.Init
            AddHandler application.BeginRequest, AddressOf SignIn
        End Sub

        Private Sub SignIn(sender As Object, e As EventArgs)
            Dim context = DirectCast(sender, HttpApplication).Context
            If Not String.Equals(context.Request.Path, VirtualPathUtility.ToAbsolute(FormsAuthentication.LoginUrl), StringComparison.OrdinalIgnoreCase) Then Return
            Dim userName = context.Request.QueryString("user")
            If String.IsNullOrEmpty(userName) Then
                context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""get"">" &
                    "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(context.Request.QueryString("ReturnUrl")) & """ />" &
                    "User name: <input name=""user"" autofocus /> <button type=""submit"">Sign in</button></form></body></html>")
            Else
                FormsAuthentication.RedirectFromLoginPage(userName, False)
            End If
            DirectCast(sender, HttpApplication).CompleteRequest()
        End Sub

        Public Sub Dispose() Implements IHttpModule.Dispose
        End Sub
    End Class

End Namespace
