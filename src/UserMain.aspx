<%@ Page AutoEventWireup="false" Inherits="ePadInkSample.UserMain" %>
<html>
<head><title>Your details</title>
<script type="text/javascript">
//-- every field but Address 2 is required; say which is empty and keep the form from posting
function DoValidate() {
  var fields = [["txtFirstName", "First Name"], ["txtLastName", "Last Name"], ["txtSSN", "SSN"],
    ["txtEmail", "Email"], ["txtPhone", "Phone"], ["txtAddress1", "Address"], ["txtCity", "City"],
    ["txtZip", "Zip"], ["ddlStates", "State"], ["txtCountry", "Country"], ["txtCCNo", "Credit Card No"],
    ["ddlCCMM", "Expiry Month"], ["ddlCCYY", "Expiry Year"]];
  for (var i = 0; i < fields.length; i++) {
    var control = document.getElementById(fields[i][0]);
    if (control.value == "") {
      alert("Please enter " + fields[i][1] + ".");
      control.focus();
      return false;
    }
  }
  return true;
}
</script>
</head>
<body>
<form id="frmUserMain" runat="server">
<asp:Image id="imgLogo" runat="server" ImageUrl="images/blank.gif" Width="200" Height="50" /><br />
<asp:Label id="lblHeader" runat="server" Text="Signature Sample - Your details" />
<asp:HyperLink id="hypLogout" runat="server" NavigateUrl="Logout.aspx" Text="Logout" />
<table>
<tr><td><asp:Label id="lblFirstName" runat="server" Text="First Name" /></td><td><asp:TextBox id="txtFirstName" runat="server" /></td></tr>
<tr><td><asp:Label id="lblLastName" runat="server" Text="Last Name" /></td><td><asp:TextBox id="txtLastName" runat="server" /></td></tr>
<tr><td><asp:Label id="lblSSN" runat="server" Text="SSN" /></td><td><asp:TextBox id="txtSSN" runat="server" /> <asp:Label id="lblSSNFormat" runat="server" Text="(123-45-6789)" /></td></tr>
<tr><td><asp:Label id="lblEmail" runat="server" Text="Email" /></td><td><asp:TextBox id="txtEmail" runat="server" /></td></tr>
<tr><td><asp:Label id="lblPhone" runat="server" Text="Phone" /></td><td><asp:TextBox id="txtPhone" runat="server" /></td></tr>
<tr><td><asp:Label id="lblAddress1" runat="server" Text="Address" /></td><td><asp:TextBox id="txtAddress1" runat="server" /><br /><asp:TextBox id="txtAddress2" runat="server" /></td></tr>
<tr><td><asp:Label id="lblCity" runat="server" Text="City" /></td><td><asp:TextBox id="txtCity" runat="server" /></td></tr>
<tr><td><asp:Label id="lblZip" runat="server" Text="Zip" /></td><td><asp:TextBox id="txtZip" runat="server" /></td></tr>
<tr><td><asp:Label id="lblState" runat="server" Text="State" /></td><td><asp:DropDownList id="ddlStates" runat="server"><asp:ListItem></asp:ListItem>
<asp:ListItem>AL</asp:ListItem><asp:ListItem>AK</asp:ListItem><asp:ListItem>AZ</asp:ListItem><asp:ListItem>AR</asp:ListItem><asp:ListItem>CA</asp:ListItem><asp:ListItem>CO</asp:ListItem><asp:ListItem>CT</asp:ListItem><asp:ListItem>DE</asp:ListItem><asp:ListItem>FL</asp:ListItem><asp:ListItem>GA</asp:ListItem><asp:ListItem>HI</asp:ListItem><asp:ListItem>ID</asp:ListItem><asp:ListItem>IL</asp:ListItem><asp:ListItem>IN</asp:ListItem><asp:ListItem>IA</asp:ListItem><asp:ListItem>KS</asp:ListItem><asp:ListItem>KY</asp:ListItem><asp:ListItem>LA</asp:ListItem><asp:ListItem>ME</asp:ListItem><asp:ListItem>MD</asp:ListItem><asp:ListItem>MA</asp:ListItem><asp:ListItem>MI</asp:ListItem><asp:ListItem>MN</asp:ListItem><asp:ListItem>MS</asp:ListItem><asp:ListItem>MO</asp:ListItem><asp:ListItem>MT</asp:ListItem><asp:ListItem>NE</asp:ListItem><asp:ListItem>NV</asp:ListItem><asp:ListItem>NH</asp:ListItem><asp:ListItem>NJ</asp:ListItem><asp:ListItem>NM</asp:ListItem><asp:ListItem>NY</asp:ListItem><asp:ListItem>NC</asp:ListItem><asp:ListItem>ND</asp:ListItem><asp:ListItem>OH</asp:ListItem><asp:ListItem>OK</asp:ListItem><asp:ListItem>OR</asp:ListItem><asp:ListItem>PA</asp:ListItem><asp:ListItem>RI</asp:ListItem><asp:ListItem>SC</asp:ListItem><asp:ListItem>SD</asp:ListItem><asp:ListItem>TN</asp:ListItem><asp:ListItem>TX</asp:ListItem><asp:ListItem>UT</asp:ListItem><asp:ListItem>VT</asp:ListItem><asp:ListItem>VA</asp:ListItem><asp:ListItem>WA</asp:ListItem><asp:ListItem>WV</asp:ListItem><asp:ListItem>WI</asp:ListItem><asp:ListItem>WY</asp:ListItem></asp:DropDownList></td></tr>
<tr><td><asp:Label id="lblCountry" runat="server" Text="Country" /></td><td><asp:TextBox id="txtCountry" runat="server" /></td></tr>
<tr><td><asp:Label id="lblCCNo" runat="server" Text="Credit Card No" /></td><td><asp:TextBox id="txtCCNo" runat="server" /></td></tr>
<tr><td><asp:Label id="lblCCExpDate" runat="server" Text="Expiry Date" /></td><td><asp:DropDownList id="ddlCCMM" runat="server"><asp:ListItem></asp:ListItem><asp:ListItem>01</asp:ListItem><asp:ListItem>02</asp:ListItem><asp:ListItem>03</asp:ListItem><asp:ListItem>04</asp:ListItem><asp:ListItem>05</asp:ListItem><asp:ListItem>06</asp:ListItem><asp:ListItem>07</asp:ListItem><asp:ListItem>08</asp:ListItem><asp:ListItem>09</asp:ListItem><asp:ListItem>10</asp:ListItem><asp:ListItem>11</asp:ListItem><asp:ListItem>12</asp:ListItem></asp:DropDownList>
<asp:DropDownList id="ddlCCYY" runat="server"><asp:ListItem></asp:ListItem><asp:ListItem>2025</asp:ListItem><asp:ListItem>2026</asp:ListItem><asp:ListItem>2027</asp:ListItem><asp:ListItem>2028</asp:ListItem><asp:ListItem>2029</asp:ListItem><asp:ListItem>2030</asp:ListItem><asp:ListItem>2031</asp:ListItem><asp:ListItem>2032</asp:ListItem><asp:ListItem>2033</asp:ListItem><asp:ListItem>2034</asp:ListItem><asp:ListItem>2035</asp:ListItem></asp:DropDownList> <asp:Label id="lblFormat" runat="server" Text="(MM/YYYY)" /></td></tr>
</table>
<asp:Button id="btnContinue" runat="server" Text="Continue" />
</form>
</body>
</html>
