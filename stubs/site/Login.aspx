<%@ Page AutoEventWireup="false" Inherits="DotNetNuke.LoginPage" %>
<%-- Stands in for DotNetNuke's sign-in page: the page class is DotNetNuke.LoginPage in stubs/DotNetNuke. --%>
<html><body><form runat="server">
User name: <asp:TextBox ID="txtUsername" runat="server" /> <asp:Button ID="cmdLogin" runat="server" Text="Login" />
</form></body></html>
