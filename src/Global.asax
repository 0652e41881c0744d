<%@ Application Inherits="ePadInkSample.Global" %>
