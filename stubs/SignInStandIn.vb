' Stand-in for the larger program's sign-in, which is not part of this page: when a session
' starts it sets Session("HoCode"), the hospital code, from the web.config setting "HoCode".
Public Class SignInStandIn
    Inherits System.Web.HttpApplication

    Protected Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        Session("HoCode") = System.Configuration.ConfigurationManager.AppSettings("HoCode")
    End Sub
End Class
