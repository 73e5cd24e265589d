Imports System.Web

Namespace Passwordstate

    Public Class Common

        ' A request that carries no signed-in user has no session to go on: it is sent to the
        ' session-expired page with the page's path, and the response ends.
        Public Shared Sub QuerySessionStatus(ByVal PagePath As String)
            Dim context As HttpContext = HttpContext.Current
            If String.IsNullOrEmpty(context.Request.ServerVariables("REMOTE_USER")) Then
                context.Response.Redirect("/error/sessionexpired.aspx?Page=" & HttpUtility.UrlEncode(PagePath), True)
            End If
        End Sub

        ' The site's styling, as a style element for the page's head.
        Public Shared Function ReturnCSSStyling() As String
            Dim dt As DataTable = Query("SELECT CSS FROM Styling")
            If dt.Rows.Count = 0 Then Return ""
            Return "<style type=""text/css"">" & dt.Rows(0)("CSS").ToString() & "</style>"
        End Function

    End Class

End Namespace
