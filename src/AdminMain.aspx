<%@ Page AutoEventWireup="false" Inherits="ePadInkSample.AdminMain" %>
<html>
<head><title>Stored records</title></head>
<body>
<form id="frmAdminMain" runat="server">
<asp:Image id="imgLogo" runat="server" ImageUrl="images/blank.gif" Width="200" Height="50" /><br />
<asp:Label id="lblHeader" runat="server" Text="Signature Sample - Stored records" />
<asp:HyperLink id="hypLogout" runat="server" NavigateUrl="Logout.aspx" Text="Logout" />
<asp:Table id="tblRecords" runat="server" BorderWidth="1" GridLines="Both" />
</form>
</body>
</html>
