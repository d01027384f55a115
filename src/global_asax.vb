Namespace ASP
    ''' <summary>
    ''' The application class that the designer file's ApplicationInstance casts to.
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
