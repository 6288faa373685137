Partial Public Class ValteLor

'''<summary>
'''txtToleranceNeeded control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtToleranceNeeded As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''Label1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label2 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label3 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''txtCompanyName control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtCompanyName As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''Label17 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label17 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label4 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''txtCompanyAddress control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtCompanyAddress As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''Label5 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label5 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label6 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label6 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label7 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label7 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label8 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label8 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label9 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label9 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label10 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label10 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label11 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label11 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label12 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label13 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label13 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label14 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label15 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label16 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label18 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label18 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Label19 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Label19 As Global.System.Web.UI.WebControls.Label

'''<summary>
'''TextBox13 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents TextBox13 As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''TextBox14 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents TextBox14 As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''CustomValidator7 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents CustomValidator7 As Global.System.Web.UI.WebControls.CustomValidator

'''<summary>
'''CustomValidator6 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents CustomValidator6 As Global.System.Web.UI.WebControls.CustomValidator

'''<summary>
'''CustomValidator5 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents CustomValidator5 As Global.System.Web.UI.WebControls.CustomValidator

'''<summary>
'''CustomValidator4 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents CustomValidator4 As Global.System.Web.UI.WebControls.CustomValidator

'''<summary>
'''CustomValidator3 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents CustomValidator3 As Global.System.Web.UI.WebControls.CustomValidator

'''<summary>
'''CustomValidator2 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents CustomValidator2 As Global.System.Web.UI.WebControls.CustomValidator

'''<summary>
'''CustomValidator1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents CustomValidator1 As Global.System.Web.UI.WebControls.CustomValidator

'''<summary>
'''RequiredFieldValidator4 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator

'''<summary>
'''RequiredFieldValidator3 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

'''<summary>
'''RequiredFieldValidator2 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

'''<summary>
'''txtContactName control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtContactName As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''txtPhone control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtPhone As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''txtFax control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtFax As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''txtExpStart control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtExpStart As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''txtExpCom control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtExpCom As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''cboDeliveryMode control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents cboDeliveryMode As Global.System.Web.UI.WebControls.DropDownList

'''<summary>
'''cboLaserType control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents cboLaserType As Global.System.Web.UI.WebControls.DropDownList

'''<summary>
'''txtPartName control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtPartName As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''txtPart control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtPart As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''txtQuantity control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtQuantity As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''cboQuantity control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents cboQuantity As Global.System.Web.UI.WebControls.DropDownList

'''<summary>
'''txtMaterialType control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtMaterialType As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''cboMaterialType control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents cboMaterialType As Global.System.Web.UI.WebControls.DropDownList

'''<summary>
'''txtMaterialThickness control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtMaterialThickness As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''cboMaterialThickness control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents cboMaterialThickness As Global.System.Web.UI.WebControls.DropDownList

'''<summary>
'''cboMathData control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents cboMathData As Global.System.Web.UI.WebControls.DropDownList

'''<summary>
'''txtComments control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents txtComments As Global.System.Web.UI.WebControls.TextBox

'''<summary>
'''btnSubmit control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents btnSubmit As Global.System.Web.UI.WebControls.Button

'''<summary>
'''lblError control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents lblError As Global.System.Web.UI.WebControls.Label

'''<summary>
'''pnlForm control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents pnlForm As Global.System.Web.UI.WebControls.Panel

'''<summary>
'''lblLaserType control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents lblLaserType As Global.System.Web.UI.WebControls.Label

'''<summary>
'''Button1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents Button1 As Global.System.Web.UI.WebControls.Button

'''<summary>
'''RequiredFieldValidator1 control.
'''</summary>
'''<remarks>
'''Auto-generated field.
'''To modify move field declaration from designer file to code-behind file.
'''</remarks>
Protected WithEvents RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
End Class
