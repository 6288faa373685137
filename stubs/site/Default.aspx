<%@ Page AutoEventWireup="false" Inherits="DotNetNuke.DefaultPage" %>
<%-- Stands in for DotNetNuke's Default.aspx: the page class is DotNetNuke.DefaultPage in stubs/DotNetNuke. --%>
<html><body><form runat="server"></form></body></html>
