Namespace ASP
    ' The site's HttpApplication class, as ASP.NET compiles it from global.asax.
    Public Class global_asax
        Inherits System.Web.HttpApplication

        ' A site that runs as the passive node of a pair shows its pages read-only.
        Protected Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
            Session("PassiveNode") = (ConfigurationManager.AppSettings("PassiveNode") = "True")
        End Sub
    End Class
End Namespace
