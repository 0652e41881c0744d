<%@ Page AutoEventWireup="false" Inherits="ePadInkSample.Logout" %>
<html>
<head><title>Logout</title></head>
<body>
<form id="frmLogout" runat="server">
<asp:Image id="imgLogo" runat="server" ImageUrl="images/blank.gif" Width="200" Height="50" /><br />
<asp:Label id="lblHeader" runat="server" Text="Signature Sample" /><br />
<asp:Label id="lblLogoutMsg1" runat="server" Text="You have been logged out." /><br />
<asp:HyperLink id="hypCreateUser" runat="server" NavigateUrl="Default.aspx" Text="Log in again" />
</form>
</body>
</html>
