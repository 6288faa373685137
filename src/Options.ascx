<%@ Control AutoEventWireup="false" Inherits="Caltano.DNN.Modules.ValteLor.ValteLorOptions" %>
<asp:Label ID="Label1" runat="server" AssociatedControlID="txtEmail" Text="Send quotes to (e-mail address):" />
<asp:TextBox ID="txtEmail" runat="server" />
<asp:RegularExpressionValidator ID="RegularExpressionValidator1" runat="server" ControlToValidate="txtEmail"
    ValidationExpression="[^@\s]+@[^@\s]+\.[^@\s]+" ErrorMessage="Enter a valid e-mail address." /><br />
<asp:LinkButton ID="cmdUpdateOptions" runat="server" Text="Update" />
<asp:LinkButton ID="cmdCancelOptions" runat="server" Text="Cancel" CausesValidation="false" />
