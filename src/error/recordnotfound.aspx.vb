''' <summary>
''' Shows the session's FunctionCall text on its label, for example a page and method.
''' </summary>
Public Class error_recordnotfound
    Inherits System.Web.UI.Page

    Protected WithEvents FunctionCall As Global.System.Web.UI.WebControls.Label

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FunctionCall.Text = Session("FunctionCall")
    End Sub

End Class
