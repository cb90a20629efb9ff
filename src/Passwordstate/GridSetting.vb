Namespace Passwordstate
    ' Each user's page size for a grid and screen resolution; 0 shows all records.
    Public Class GridSetting

        ''' <summary>
        ''' When no row is stored for this user, grid and resolution, the grid keeps whatever paging
        ''' it already has. A stored 0 turns paging off; any other value, say 25, turns paging on
        ''' with 25 rows a page.
        ''' </summary>
        Public Shared Sub LoadGridSettings(ByVal gridName As String, ByVal screenResolution As String, ByVal grid As RadGrid)
            ' A null resolution is looked up as "", the same value SaveGridSettings stores for it,
            ' so the two methods meet on one row.
            Using command = CreateCommand("SELECT PageSize FROM GridSettings WHERE UserName = @UserName AND GridName = @GridName AND ScreenResolution = @ScreenResolution",
                                          "@UserName", UserName(), "@GridName", gridName, "@ScreenResolution", If(screenResolution, "")), connection = command.Connection
                Dim pageSize As Object = command.ExecuteScalar()
                If pageSize Is Nothing Then Return
                grid.AllowPaging = CInt(pageSize) <> 0
                If grid.AllowPaging Then grid.PageSize = CInt(pageSize)
            End Using
        End Sub

        Public Shared Sub SaveGridSettings(ByVal gridName As String, ByVal screenResolution As String, ByVal grid As RadGrid, ByVal pageSize As Integer)
            Dim values() As Object = {"@UserName", UserName(), "@GridName", gridName, "@ScreenResolution", If(screenResolution, ""), "@PageSize", pageSize}
            ' The update runs first. Only when it matches no row does the same command, with its
            ' four parameters still attached, run the insert, so an existing row is overwritten
            ' rather than added again.
            Using command = CreateCommand("UPDATE GridSettings SET PageSize = @PageSize WHERE UserName = @UserName AND GridName = @GridName AND ScreenResolution = @ScreenResolution", values), connection = command.Connection
                If command.ExecuteNonQuery() = 0 Then
                    command.CommandText = "INSERT INTO GridSettings (UserName, GridName, ScreenResolution, PageSize) VALUES (@UserName, @GridName, @ScreenResolution, @PageSize)"
                    command.ExecuteNonQuery()
                End If
            End Using
        End Sub

    End Class
End Namespace
