<%@ Page AutoEventWireup="false" Inherits="ePadInkSample._Error" %>
<html>
<head><title>Error</title></head>
<body>
<form id="frmError" runat="server">
<asp:Image id="imgLogo" runat="server" ImageUrl="images/blank.gif" Width="200" Height="50" /><br />
<asp:Label id="lblHeader" runat="server" Text="Signature Sample" /><br />
<asp:Image id="imgError" runat="server" ImageUrl="images/blank.gif" Width="32" Height="32" />
<asp:Label id="lblErrorInfo" runat="server" Text="An error has occurred." /><br />
<asp:Label id="lblErrorDetails" runat="server" Text="Details:" />
<asp:Label id="lblMessage" runat="server" /><br />
<asp:LinkButton id="lnkHome" runat="server" />
</form>
</body>
</html>
