<%@ Page AutoEventWireup="false" Inherits="ePadInkSample.ShowImage" %>
<form id="frmShowImage" runat="server"></form>
