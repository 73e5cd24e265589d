Namespace ASP
    ' The application class that ASP.NET builds from Global.asax; the site has no application events.
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
