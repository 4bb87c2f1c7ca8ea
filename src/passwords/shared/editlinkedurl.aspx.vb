Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HTMLControls
Imports System.Data.SqlClient
Imports Telerik.Web.UI
Imports Passwordstate

Partial Class passwords_shared_editlinkedurl
    Inherits System.Web.UI.Page

#Region " Page Load "
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Runs only on the first request, because a postback must keep the user's edited values
        ' instead of reloading them from the stored record.
        If Page.IsPostBack = False Then

            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = System.Environment.NewLine + Common.ReturnCSSStyling

            PopulateFields()
            URL.Focus()

            ' When the session marks a passive node, saving is blocked by disabling the button,
            ' clearing its client click script and switching it to the disabled style.
            If Session("PassiveNode") = True Then
                SaveButton.Enabled = False
                SaveButton.OnClientClick = Nothing
                SaveButton.CssClass = "stLink2_Disabled"
            End If
        End If
    End Sub
#End Region

#Region " Populate Record "
    Public Sub PopulateFields()

        Dim dt As DataTable

        dt = Password.QueryLinkedURL(Request.QueryString("LinkedURLID"))

        If dt.Rows.Count = 0 Then
            ' Records the page path and this method's name in the session before leaving for the
            ' not-found page.
            System.Web.HttpContext.Current.Session("FunctionCall") = "Page = " + Page.Request.Url.AbsolutePath + ", Method = " + System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Passing False does not end the response, so execution continues to the Dispose call
            ' below.
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else

            ' If several rows come back, the last row's values are the ones left in the fields.
            For Each dr As DataRow In dt.Rows
                URL.Text = dr("URL").ToString
                WebUser_ID.Text = dr("WebUser_ID").ToString
                WebPassword_ID.Text = dr("WebPassword_ID").ToString
            Next

        End If

        dt.Dispose()

    End Sub
#End Region

#Region " Save Button Click "
    Protected Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        ' CInt throws if LinkedURLID is missing or not numeric, so nothing is updated in that
        ' case.
        Password.UpdateLinkedURL(CInt(Request.QueryString("LinkedURLID")), URL.Text, WebUser_ID.Text, WebPassword_ID.Text)

        ' Once the update returns, the browser is told to run SaveRecord when the page loads
        ' again.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "SaveRecordScript", "SaveRecord();", True)

    End Sub
#End Region

End Class
