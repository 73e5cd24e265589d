Imports Npgsql

Namespace Passwordstate

    Public Class Host

        ' Gives every host of the operating system a heartbeat time at random inside the window from
        ' StartHour:00 up to EndHour:00, which runs past midnight when EndHour is not after StartHour.
        Public Shared Sub RandomizeHeartbeatTimes(ByVal OperatingSystem As String, ByVal StartHour As Integer, ByVal EndHour As Integer)
            Dim WindowSeconds As Integer = ((EndHour - StartHour + 23) Mod 24 + 1) * 3600
            Query("UPDATE Hosts SET HeartbeatTime = time '00:00' + (@StartSeconds + floor(random() * @WindowSeconds)) * interval '1 second' " &
                  "FROM OperatingSystems WHERE Hosts.OperatingSystemID = OperatingSystems.OperatingSystemID AND OperatingSystems.OperatingSystem = @OperatingSystem",
                New NpgsqlParameter("StartSeconds", StartHour * 3600),
                New NpgsqlParameter("WindowSeconds", WindowSeconds),
                New NpgsqlParameter("OperatingSystem", OperatingSystem))
        End Sub

    End Class

End Namespace
