Namespace Passwordstate
    Public Class SecurityAdmin

        Public Shared Function QueryIfSecurityAdminRole(ByVal roleName As String) As Boolean
            Using command = CreateCommand("SELECT COUNT(*) FROM SecurityAdminRoles WHERE UserName = @UserName AND RoleName = @RoleName",
                                          "@UserName", UserName(), "@RoleName", roleName), connection = command.Connection
                ' COUNT(*) always yields one row, so the scalar is never Nothing; any row pairing
                ' this user with roleName gives True.
                Return CInt(command.ExecuteScalar()) > 0
            End Using
        End Function

    End Class
End Namespace
