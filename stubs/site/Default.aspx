<%@ Page AutoEventWireup="false" Inherits="DotNetNuke.DefaultPage" %>
<%-- Stands in for DotNetNuke's Default.aspx: the page class is DotNetNuke.DefaultPage in stubs/DotNetNuke. --%>
<html><head><meta charset="utf-8" /></head><body><form runat="server"></form></body></html>
