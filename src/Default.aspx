<%@ Page AutoEventWireup="false" Inherits="ePadInkSample._Default" %>
<html>
<head><title>Login</title></head>
<body>
<form id="frmDefault" runat="server">
<asp:Image id="imgLogo" runat="server" ImageUrl="images/blank.gif" Width="200" Height="50" /><br />
<asp:Label id="lblHeader" runat="server" Text="Signature Sample - Login" /><br />
Login name: <asp:TextBox id="txtLoginName" runat="server" /><br />
Password: <asp:TextBox id="txtPassword" runat="server" TextMode="Password" /><br />
<asp:Button id="btnLogin" runat="server" Text="Login" /><br />
<asp:Label id="lblMessage" runat="server" ForeColor="Red" />
</form>
</body>
</html>
