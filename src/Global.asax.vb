Public Class Global_asax
    Inherits HttpApplication

    ' The signed-in user, as the web server hands it on, and the installation's passive node setting.
    Sub Session_Start(sender As Object, e As EventArgs)
        Session("UserID") = Request.ServerVariables("REMOTE_USER")
        Session("PassiveNode") = CBool(ConfigurationManager.AppSettings("PassiveNode"))
    End Sub

End Class
