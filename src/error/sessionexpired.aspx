<%@ Page %>
<!DOCTYPE html>
<html>
<head><title>Session Expired</title></head>
<body>
    <h3>Session Expired</h3>
    <p>Your session has expired. Please close this window and open it again.</p>
</body>
</html>
