Imports System.Web
Imports Npgsql

Namespace Passwordstate

    ''' <summary>
    ''' Looks up roles in the SecurityAdminRoles table.
    ''' </summary>
    Public Class SecurityAdmin

        ' True when the signed-in user holds the security-admin role.
        Public Shared Function QueryIfSecurityAdminRole(ByVal Role As String) As Boolean
            ' The user is whoever the web server signed in, read from REMOTE_USER; both user and
            ' role must match one row.
            Dim dt As DataTable = Query("SELECT 1 FROM SecurityAdminRoles WHERE UserName = @UserName AND Role = @Role",
                New NpgsqlParameter("UserName", HttpContext.Current.Request.ServerVariables("REMOTE_USER")),
                New NpgsqlParameter("Role", Role))
            ' Any matching row is enough.
            Return dt.Rows.Count > 0
        End Function

    End Class

End Namespace
