' Stand-in for SQL Server, whose place SQLite takes here. Mono maps the provider name
' System.Data.SqlClient to its own SqlClient whatever web.config says, so before a page binds, each of
' its SqlDataSources that names System.Data.SqlClient is pointed at the provider of its connection string.
Namespace StandIns

    Public Class SqlDataSourceProviderModule
        Implements IHttpModule

        Public Sub Init(application As HttpApplication) Implements IHttpModule.Init
            AddHandler application.PreRequestHandlerExecute,
                Sub(sender, e)
                    Dim page = TryCast(application.Context.Handler, Page)
                    If page IsNot Nothing Then AddHandler page.PreLoad, Sub() PointAtProvider(page)
                End Sub
        End Sub

        Private Shared Sub PointAtProvider(parent As Control)
            For Each control As Control In parent.Controls
                Dim source = TryCast(control, SqlDataSource)
                If source IsNot Nothing AndAlso source.ProviderName = "System.Data.SqlClient" Then
                    For Each setting As ConnectionStringSettings In ConfigurationManager.ConnectionStrings
                        If setting.ConnectionString = source.ConnectionString Then source.ProviderName = setting.ProviderName
                    Next
                End If
                PointAtProvider(control)
            Next
        End Sub

        Public Sub Dispose() Implements IHttpModule.Dispose
        End Sub
    End Class

End Namespace
