Namespace ASP

    ' The application class that ASP.NET would compile from Global.asax; the application has no events of its own.
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
