Namespace ASP

    ' The application class that the page's ApplicationInstance names.
    Public Class global_asax
        Inherits System.Web.HttpApplication

        ' In the full hospital program sign-in sets the hospital code; here web.config's HoCode does.
        Protected Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
            Session("HoCode") = System.Configuration.ConfigurationManager.AppSettings("HoCode")
        End Sub

    End Class

End Namespace
