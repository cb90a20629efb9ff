Namespace Passwordstate
    Public Class HostType

        ' The host types whose names contain each filter; an empty filter narrows nothing.
        Public Shared Function QueryHostTypes(ByVal filters() As String) As DataTable
            ' "WHERE 1 = 1" lets every filter be appended as " AND ...", and with no filters the
            ' query returns all host types. For example, filters {"Win", "10"} give HostType LIKE
            ' @Filter0 AND HostType LIKE @Filter1, with values "%Win%" and "%10%".
            Dim sql As String = "SELECT HostTypeID, HostType, Inbuilt FROM HostTypes WHERE 1 = 1"
            Dim values As New List(Of Object)
            For i As Integer = 0 To filters.Length - 1
                sql &= " AND HostType LIKE @Filter" & i
                ' The filter reaches SQL only as a parameter value, though any % or _ inside it
                ' still acts as a LIKE wildcard.
                values.AddRange({"@Filter" & i, "%" & filters(i) & "%"})
            Next
            Dim hostTypes As New DataTable()
            Using command = CreateCommand(sql & " ORDER BY HostType", values.ToArray()), connection = command.Connection
                hostTypes.Load(command.ExecuteReader())
            End Using
            Return hostTypes
        End Function

        ' Deletes the host type and all of its operating systems.
        Public Shared Sub DeleteHostType(ByVal hostTypeID As Integer)
            ' Operating systems are removed before their host type. The two deletes share a
            ' connection but no transaction, so if the second fails the operating systems are
            ' already gone.
            Using command = CreateCommand("DELETE FROM OperatingSystems WHERE HostTypeID = @HostTypeID", "@HostTypeID", hostTypeID), connection = command.Connection
                command.ExecuteNonQuery()
                command.CommandText = "DELETE FROM HostTypes WHERE HostTypeID = @HostTypeID"
                command.ExecuteNonQuery()
            End Using
        End Sub

    End Class
End Namespace
