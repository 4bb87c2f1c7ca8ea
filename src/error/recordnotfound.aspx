<%@ Page AutoEventWireup="false" Inherits="error_recordnotfound" %>
<!DOCTYPE html>
<html>
<head><title>Record Not Found</title></head>
<body>
    <h3>Record Not Found</h3>
    <p>The record you asked for was not found.</p>
    <p><asp:Label ID="FunctionCall" runat="server" /></p>
</body>
</html>
