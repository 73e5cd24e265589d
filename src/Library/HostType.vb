Imports Npgsql

Namespace Passwordstate

    Public Class HostType

        ' The host types whose names are given, ordered by name; an empty name matches any.
        Public Shared Function QueryHostTypes(ByVal HostTypes() As String) As DataTable
            Return Query("SELECT HostTypeID, HostType FROM HostTypes WHERE '' = ANY(@HostTypes) OR HostType = ANY(@HostTypes) ORDER BY HostType",
                New NpgsqlParameter("HostTypes", HostTypes))
        End Function

    End Class

End Namespace
