<%@ Page Inherits="ErrorPage" %>
<!DOCTYPE html>
<html>
<head><title>Error</title></head>
<body>
    <h3>An error occurred</h3>
    <p><asp:Literal ID="uxErrorId" runat="server" /></p>
    <p><a href="MoneyNetTransfer.aspx">Back to International Wire Transfer</a></p>
</body>
</html>
