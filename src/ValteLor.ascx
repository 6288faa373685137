<%@ Control AutoEventWireup="false" Inherits="Caltano.DNN.Modules.ValteLor.ValteLor" %>
<asp:Panel ID="pnlForm" runat="server">
Company Name: <asp:TextBox ID="txtCompanyName" runat="server" /><br />
Company Address: <asp:TextBox ID="txtCompanyAddress" runat="server" /><br />
Contact Name: <asp:TextBox ID="txtContactName" runat="server" /><br />
Phone #: <asp:TextBox ID="txtPhone" runat="server" /><br />
Fax #: <asp:TextBox ID="txtFax" runat="server" /><br />
Expected Start Date: <asp:TextBox ID="txtExpStart" runat="server" /><br />
Expected Completion Date: <asp:TextBox ID="txtExpCom" runat="server" /><br />
Delivery Mode: <asp:DropDownList ID="cboDeliveryMode" runat="server" />
<asp:CustomValidator ID="CustomValidator1" runat="server" ErrorMessage="Choose a delivery mode." /><br />
Laser Type: <asp:DropDownList ID="cboLaserType" runat="server" AutoPostBack="true" />
<asp:CustomValidator ID="CustomValidator2" runat="server" ErrorMessage="Choose a laser type." />
<asp:Label ID="lblLaserType" runat="server" Visible="false" Text="5-axis work needs 3-dimensional math data of the part." /><br />
Part Name: <asp:TextBox ID="txtPartName" runat="server" /><br />
Part #: <asp:TextBox ID="txtPart" runat="server" /><br />
Quantity: <asp:TextBox ID="txtQuantity" runat="server" /> <asp:DropDownList ID="cboQuantity" runat="server" />
<asp:CustomValidator ID="CustomValidator3" runat="server" ErrorMessage="Choose a quantity period." /><br />
Material Type: <asp:TextBox ID="txtMaterialType" runat="server" /> <asp:DropDownList ID="cboMaterialType" runat="server" />
<asp:CustomValidator ID="CustomValidator4" runat="server" ErrorMessage="Choose who supplies the material." /><br />
Material Thickness: <asp:TextBox ID="txtMaterialThickness" runat="server" /> <asp:DropDownList ID="cboMaterialThickness" runat="server" />
<asp:CustomValidator ID="CustomValidator5" runat="server" ErrorMessage="Choose the material thickness unit." /><br />
Tolerance Needed: <asp:TextBox ID="txtToleranceNeeded" runat="server" /><br />
Math Data: <asp:DropDownList ID="cboMathData" runat="server" />
<asp:CustomValidator ID="CustomValidator6" runat="server" ErrorMessage="Choose how the math data comes." /><br />
Additional Comments: <asp:TextBox ID="txtComments" runat="server" TextMode="MultiLine" /><br />
<asp:Button ID="btnSubmit" runat="server" Text="Submit" /> <asp:Button ID="Button1" runat="server" Text="Submit and go home" />
</asp:Panel>
<asp:Label ID="lblError" runat="server" />
