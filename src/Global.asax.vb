Namespace ASP

    ''' <summary>
    ''' The application class.
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class

End Namespace
