Namespace Passwordstate
    ' Opens the connection string that the pages' data sources read, through the ADO.NET provider
    ' that its providerName names.
    Friend Module Database

        Friend Function CreateCommand(ByVal sql As String, ByVal ParamArray namesAndValues() As Object) As DbCommand
            Dim setting As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("PasswordstateConnectionString")
            Dim connection As DbConnection = DbProviderFactories.GetFactory(setting.ProviderName).CreateConnection()
            connection.ConnectionString = setting.ConnectionString
            connection.Open()
            Dim command As DbCommand = connection.CreateCommand()
            command.CommandText = sql
            For i As Integer = 0 To namesAndValues.Length - 1 Step 2
                Dim parameter As DbParameter = command.CreateParameter()
                parameter.ParameterName = CStr(namesAndValues(i))
                parameter.Value = namesAndValues(i + 1)
                command.Parameters.Add(parameter)
            Next
            Return command
        End Function

        ''' <summary>
        ''' The signed-in user's name, the key on which GridSettings and SecurityAdminRoles rows are
        ''' matched.
        ''' </summary>
        Friend Function UserName() As String
            Return HttpContext.Current.User.Identity.Name
        End Function

    End Module
End Namespace
