Namespace ASP

    Public Class global_asax
        Inherits HttpApplication

        Protected Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
            ' Read once per new session, so config changes reach only sessions started afterwards.
            Session("PassiveNode") = CBool(ConfigurationManager.AppSettings("PassiveNode"))
        End Sub

    End Class

End Namespace
