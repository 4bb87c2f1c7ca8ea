<%@ Page AutoEventWireup="false" Inherits="passwords_shared_editlinkedurl" %>
<%@ Register TagPrefix="telerik" Namespace="Telerik.Web.UI" Assembly="Telerik.Web.UI" %>
<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
    <title>Edit Linked URL</title>
    <asp:Literal ID="litHead" runat="server" />
    <telerik:RadCodeBlock ID="RadCodeBlock2" runat="server">
        <script type="text/javascript">
            function SaveRecord() {
                if (window.opener) window.opener.location.reload();
                window.close();
            }
        </script>
    </telerik:RadCodeBlock>
</head>
<body>
    <form id="form1" runat="server">
        <telerik:RadScriptManager ID="RadScriptManager1" runat="server" />
        <telerik:RadAjaxManager ID="RadAjaxManager1" runat="server" />
        <h3><asp:Image ID="Image2" runat="server" ImageUrl="~/images/blank.gif" /> <asp:Label ID="HeaderLabel" runat="server" Text="Edit Linked URL" /></h3>
        <telerik:RadAjaxPanel ID="MainPanel" runat="server">
            <p><asp:Label ID="Label5" runat="server" AssociatedControlID="URL" Text="URL:" />
            <asp:TextBox ID="URL" runat="server" Columns="60" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="URL" ErrorMessage="Please specify the URL." Text="*" /></p>
            <p><asp:Label ID="Label2" runat="server" AssociatedControlID="WebUser_ID" Text="UserName Field ID:" />
            <asp:TextBox ID="WebUser_ID" runat="server" /></p>
            <p><asp:Label ID="Label1" runat="server" AssociatedControlID="WebPassword_ID" Text="Password Field ID:" />
            <asp:TextBox ID="WebPassword_ID" runat="server" /></p>
            <asp:ValidationSummary ID="ValidationSummary1" runat="server" />
            <asp:LinkButton ID="SaveButton" runat="server" CssClass="stLink2" Text="Save" />
            <asp:LinkButton ID="CancelButton" runat="server" CssClass="stLink2" Text="Cancel" CausesValidation="false" OnClientClick="window.close(); return false;" />
        </telerik:RadAjaxPanel>
    </form>
</body>
</html>
