Public Class Global_asax
    Inherits System.Web.HttpApplication

    ' Mono sends no charset of its own: every answer says utf-8 so the Spanish texts show right.
    Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        Response.Charset = "utf-8"
    End Sub

End Class
