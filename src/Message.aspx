<%@ Page AutoEventWireup="false" Inherits="ePadInkSample.Message" %>
<html>
<head><title>Message</title></head>
<body>
<form id="frmMessage" runat="server">
<asp:Image id="imgLogo" runat="server" ImageUrl="images/blank.gif" Width="200" Height="50" /><br />
<asp:Label id="lblHeader" runat="server" Text="Signature Sample" /><br />
<asp:Label id="lblMessageHeader" runat="server" Text="Message" /><br />
<asp:Label id="lblMessage" runat="server" /><br />
<asp:LinkButton id="lnkHome" runat="server" />
</form>
</body>
</html>
