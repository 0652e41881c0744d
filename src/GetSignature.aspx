<%@ Page AutoEventWireup="false" Inherits="ePadInkSample.GetSignature" %>
<html>
<head><title>Signature</title>
<script type="text/javascript" src="SignaturePad.js"></script>
</head>
<body>
<form id="frmGetSignature" runat="server">
<asp:Image id="imgLogo" runat="server" ImageUrl="images/blank.gif" Width="200" Height="50" /><br />
<asp:Label id="lblHeader" runat="server" Text="Signature Sample - Please sign below" /><br />
<asp:Label id="lblName" runat="server" /><br />
<canvas id="cnvSignature" width="400" height="150" style="border:1px solid black"></canvas><br />
<input type="hidden" id="hdnSignature" runat="server" />
<asp:Label id="lblMessage" runat="server" ForeColor="Red" /><br />
<asp:Button id="btnBack" runat="server" Text="Back" />
<asp:Button id="btnSave" runat="server" Text="Save" />
</form>
</body>
</html>
