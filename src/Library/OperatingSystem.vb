Imports Npgsql

Namespace Passwordstate

    ''' <summary>
    ''' Reads and writes rows of the OperatingSystems table through the library's Query, passing
    ''' every value as a parameter.
    ''' </summary>
    Public Class OperatingSystem

        ' An empty name matches any name; an unknown or missing ID gives no rows.
        Public Shared Function QueryOperatingSystems(ByVal OperatingSystem As String, ByVal OperatingSystemID As String) As DataTable
            ' The ID is compared as text against the cast column, so it must be written as
            ' PostgreSQL prints it: "7" finds record 7, but "07" finds nothing; Nothing is turned
            ' into an empty string first.
            Return Query("SELECT OperatingSystemID, HostTypeID, OperatingSystem, ADAttribute, HeartbeatStartHour, HeartbeatEndHour, Inbuilt " &
                         "FROM OperatingSystems WHERE (@OperatingSystem = '' OR OperatingSystem = @OperatingSystem) " &
                         "AND CAST(OperatingSystemID AS text) = @OperatingSystemID",
                New NpgsqlParameter("OperatingSystem", OperatingSystem),
                New NpgsqlParameter("OperatingSystemID", If(OperatingSystemID, "")))
        End Function

        ''' <summary>
        ''' Overwrites each editable column of the record; Inbuilt is left as it is, the hours get
        ''' no range check, and an unknown ID changes nothing and raises no error.
        ''' </summary>
        Public Shared Sub UpdateOperatingSystem(ByVal OperatingSystemID As Integer, ByVal HostTypeID As Integer, ByVal OperatingSystem As String, ByVal ADAttribute As String, ByVal HeartbeatStartHour As Integer, ByVal HeartbeatEndHour As Integer)
            ' Hosts' heartbeat times are not touched here; Host.RandomizeHeartbeatTimes resets
            ' them separately.
            Query("UPDATE OperatingSystems SET HostTypeID = @HostTypeID, OperatingSystem = @OperatingSystem, ADAttribute = @ADAttribute, " &
                  "HeartbeatStartHour = @HeartbeatStartHour, HeartbeatEndHour = @HeartbeatEndHour WHERE OperatingSystemID = @OperatingSystemID",
                New NpgsqlParameter("HostTypeID", HostTypeID),
                New NpgsqlParameter("OperatingSystem", OperatingSystem),
                New NpgsqlParameter("ADAttribute", ADAttribute),
                New NpgsqlParameter("HeartbeatStartHour", HeartbeatStartHour),
                New NpgsqlParameter("HeartbeatEndHour", HeartbeatEndHour),
                New NpgsqlParameter("OperatingSystemID", OperatingSystemID))
        End Sub

    End Class

End Namespace
