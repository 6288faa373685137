' Renders a quote request form for laser-cut parts as a DotNetNuke module and e-mails the entries
' as HTML to an address taken from the module's settings. On the first request it fills each
' dropdown with a leading "Select..." entry, then fills the contact fields from the signed-in
' user's profile. On every request it reloads the recipient address. Six server validators reject
' any dropdown that is still on "Select...". When the page is valid, either submit button builds
' and sends the message. One button then swaps the form for a thank-you text, and the other
' redirects to another page.
Imports System.Web
Imports System.Web.UI.WebControls
Imports DotNetNuke

Public Class ValteLor
    Inherits DotNetNuke.PortalModuleControl



    ''' <summary>
    ''' Set in Page_Load on every request, including postbacks, so it is already filled when the
    ''' click handlers, which run after Load, call SendMail.
    ''' </summary>
    Private EMailAddress As String


#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    Private designerPlaceholderDeclaration As System.Object

    ''' <summary>
    ''' Adds one module action, "View Options", whose URL is the module's "Settings" edit URL, and
    ''' registers it at View access level.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()

        'Add any Security Actions
        'Allow View Options only.
        Me.Actions.Add(GetNextActionID, "View Options", "", "", "", EditURL("", "", "Settings"), False, SecurityAccessLevel.View, True, False)
    End Sub

#End Region

    ''' <summary>
    ''' Any exception thrown while loading, including a failed profile lookup, goes to
    ''' ProcessModuleLoadException and is not rethrown.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here
        Try

            ' Obtain PortalSettings from Current Context
            Dim _portalSettings As PortalSettings = CType(HttpContext.Current.Items("PortalSettings"), PortalSettings)

            ' Items.Add appends, so filling the lists again on a postback would add copies next to
            ' the items restored from view state, and prefilling would overwrite what the user
            ' typed.
            If Not Page.IsPostBack Then
                ' Only populate dropdowns when page is first loaded
                PopulateDropdowns()

                ' Set Focus
                DotNetNuke.Globals.SetFormFocus(Me.txtCompanyName)

                ' If user is logged in load in their user profile information
                If Request.IsAuthenticated Then
                    Dim userId As Integer
                    ' The identity name is taken as the numeric user ID; a name that is not
                    ' numeric makes CInt throw, which lands in the Catch below.
                    userId = CInt(Context.User.Identity.Name)
                    Dim userCtrl As New UserController
                    Dim objUser As UserInfo = userCtrl.GetUser(_portalSettings.PortalId, userId)

                    If Not objUser Is Nothing Then
                        ' Found User
                        Me.txtContactName.Text = objUser.FullName
                        ' Empty profile parts still leave their separators, e.g. Street "1 Main",
                        ' Unit "", City "Town", Region "ST", PostalCode "12345" gives "1 Main
                        ' Town, ST 12345" with a double space.
                        Me.txtCompanyAddress.Text = objUser.Street & " " & objUser.Unit & " " & objUser.City & ", " & objUser.Region & " " & objUser.PostalCode
                        Me.txtPhone.Text = objUser.Telephone
                    End If
                End If
            End If

            ' Load email address for form
            EMailAddress = CType(Settings("email"), String)

        Catch exc As Exception           'Module failed to load
            ProcessModuleLoadException(Me, exc)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the body one labelled line at a time and ends each line with an HTML break. body
    ''' starts as Nothing, which VB string concatenation treats as empty. Every user value is
    ''' HtmlEncoded, so typed text such as "&lt;b&gt;" shows literally instead of changing the
    ''' mail's markup.
    ''' </summary>
    Private Sub SendMail()

        Dim fromMail As String = "quote@metalworks.example"
        Dim subject As String = "ZENMETIX Website Quote"
        Dim body As String


        body += "<b>Company Name:</b> " & HttpUtility.HtmlEncode(txtCompanyName.Text) & "<br>"
        body += "<b>Company Address:</b> " & HttpUtility.HtmlEncode(txtCompanyAddress.Text) & "<br>"

        body += "<b>Contact Name:</b> " & HttpUtility.HtmlEncode(txtContactName.Text) & "<br>"
        body += "<b>Phone #:</b> " & HttpUtility.HtmlEncode(Me.txtPhone.Text) & "<br>"
        body += "<b>Fax #:</b> " & HttpUtility.HtmlEncode(Me.txtFax.Text) & "<br>"

        body += "<b>Expected Start Date:</b> " & HttpUtility.HtmlEncode(Me.txtExpStart.Text) & "<br>"
        body += "<b>Expected Completion Date:</b> " & HttpUtility.HtmlEncode(Me.txtExpCom.Text) & "<br>"
        ' SelectedItem is read for each dropdown; both callers call this method only when
        ' Page.IsValid is true, and the validators have already ruled out the "Select..."
        ' placeholder.
        body += "<b>Delivery Mode:</b> " & HttpUtility.HtmlEncode(Me.cboDeliveryMode.SelectedItem.Text) & "<br>"
        body += "<b>Laser Type:</b> " & HttpUtility.HtmlEncode(Me.cboLaserType.SelectedItem.Text) & "<br>"
        body += "<b>Part Name:</b> " & HttpUtility.HtmlEncode(Me.txtPartName.Text) & "<br>"
        body += "<b>Part #:</b> " & HttpUtility.HtmlEncode(Me.txtPart.Text) & "<br>"
        ' Joins the typed amount with the dropdown's unit, e.g. "500" and "Monthly" give "500:
        ' Monthly"; the material type and thickness lines follow the same pattern.
        body += "<b>Quantity:</b> " & HttpUtility.HtmlEncode(Me.txtQuantity.Text) & ": " & HttpUtility.HtmlEncode(Me.cboQuantity.SelectedItem.Text) & "<br>"
        body += "<b>Material Type:</b> " & HttpUtility.HtmlEncode(Me.txtMaterialType.Text) & ": " & HttpUtility.HtmlEncode(Me.cboMaterialType.SelectedItem.Text) & "<br>"
        body += "<b>Material Thickness:</b> " & HttpUtility.HtmlEncode(Me.txtMaterialThickness.Text) & ": " & HttpUtility.HtmlEncode(Me.cboMaterialThickness.SelectedItem.Text) & "<br>"
        body += "<b>Tolerance Needed:</b> " & HttpUtility.HtmlEncode(Me.txtToleranceNeeded.Text) & "<br>"
        body += "<b>Math Data:</b> " & HttpUtility.HtmlEncode(Me.cboMathData.SelectedItem.Text) & "<br>"
        body += "<b>Additional Comments:</b> " & HttpUtility.HtmlEncode(Me.txtComments.Text) & "<br>"

        ' Sends from the fixed sender address in this method to EMailAddress and marks the body as
        ' "html" so the tags above render.
        DotNetNuke.Globals.SendNotification(fromMail, EMailAddress, "", subject, body, "", "html", "")

        ' lblError is reused as the confirmation message and its CSS class is changed to "Normal",
        ' and hiding pnlForm stops the same quote from being sent again from this page.
        Me.lblError.Text = "Thank you for submitting this report.  It has been forwarded to our Customer Service department and will be addressed in the manner stipulated in your Association’s Bylaws.  You will receive a copy of any related correspondence."
        Me.lblError.CssClass = "Normal"
        Me.pnlForm.Visible = False
    End Sub

    ''' <summary>
    ''' Each list starts with "Select..." as the "nothing chosen" entry that the validators check
    ''' for. ListItem(text) uses the text as the value too, so all comparisons in this class are
    ''' done on display text.
    ''' </summary>
    Private Sub PopulateDropdowns()
        ' Populate Dropdowns
        Me.cboDeliveryMode.Items.Add(New ListItem("Select..."))
        Me.cboDeliveryMode.Items.Add(New ListItem("ZENMETIX Truck"))
        Me.cboDeliveryMode.Items.Add(New ListItem("Customer Truck"))
        Me.cboDeliveryMode.Items.Add(New ListItem("Outside Trucking Co."))
        Me.cboDeliveryMode.Items.Add(New ListItem("Fed-Ex/UPS (included in ZENMETIX billing)"))

        Me.cboLaserType.Items.Add(New ListItem("Select..."))
        Me.cboLaserType.Items.Add(New ListItem("3-axis (2Dimensional)"))
        Me.cboLaserType.Items.Add(New ListItem("5-axis (3Dimensional)"))

        Me.cboQuantity.Items.Add(New ListItem("Select..."))
        Me.cboQuantity.Items.Add(New ListItem("Total"))
        Me.cboQuantity.Items.Add(New ListItem("Weekly"))
        Me.cboQuantity.Items.Add(New ListItem("Monthly"))
        Me.cboQuantity.Items.Add(New ListItem("Yearly"))

        Me.cboMaterialType.Items.Add(New ListItem("Select..."))
        Me.cboMaterialType.Items.Add(New ListItem("ZENMETIX will supply"))
        Me.cboMaterialType.Items.Add(New ListItem("Customer will supply"))

        Me.cboMaterialThickness.Items.Add(New ListItem("Select..."))
        Me.cboMaterialThickness.Items.Add(New ListItem("Inches"))
        Me.cboMaterialThickness.Items.Add(New ListItem("Millimeters"))


        Me.cboMathData.Items.Add(New ListItem("Select..."))
        Me.cboMathData.Items.Add(New ListItem("I'll upload math data via the website"))
        Me.cboMathData.Items.Add(New ListItem("I'll fax over a print with math data"))
        Me.cboMathData.Items.Add(New ListItem("No data, sample part only"))
    End Sub

    ''' <summary>
    ''' Page.IsValid includes the six custom validators below, so an unchosen dropdown blocks
    ''' sending.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        If Page.IsValid Then
            ' Form to smtp server
            SendMail()
        End If
    End Sub

    Private Sub cboLaserType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLaserType.SelectedIndexChanged

        ' Shows lblLaserType only when the selected text is exactly "5-axis (3Dimensional)";
        ' renaming that item in PopulateDropdowns silently breaks this test.
        If Me.cboLaserType.SelectedItem.Text = "5-axis (3Dimensional)" Then
            Me.lblLaserType.Visible = True
        Else
            Me.lblLaserType.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Sends the same mail as btnSubmit, then redirects. Response.Redirect with True ends the
    ''' response, so the thank-you text SendMail sets is never shown.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Page.IsValid Then
            ' Only process if no validation errors
            ' Send mail to quote email address
            SendMail()

            ' Redirect to home page
            Response.Redirect("~/Default.aspx?tabid=28", True)

        End If
    End Sub

    ''' <summary>
    ''' Each validator only ever sets IsValid to False and relies on the args starting out valid; a
    ''' dropdown fails only while its placeholder is selected.
    ''' </summary>
    Private Sub CustomValidator1_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles CustomValidator1.ServerValidate
        If Me.cboDeliveryMode.SelectedItem.Text = "Select..." Then
            args.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Fails while the laser type is still on its placeholder.
    ''' </summary>
    Private Sub CustomValidator2_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles CustomValidator2.ServerValidate
        If Me.cboLaserType.SelectedItem.Text = "Select..." Then
            args.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Fails while the quantity unit is still on its placeholder, even if a quantity number was
    ''' typed.
    ''' </summary>
    Private Sub CustomValidator3_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles CustomValidator3.ServerValidate
        If Me.cboQuantity.SelectedItem.Text = "Select..." Then
            args.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Fails while the material supply choice is still on its placeholder.
    ''' </summary>
    Private Sub CustomValidator4_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles CustomValidator4.ServerValidate
        If Me.cboMaterialType.SelectedItem.Text = "Select..." Then
            args.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Fails while the thickness unit is still on its placeholder.
    ''' </summary>
    Private Sub CustomValidator5_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles CustomValidator5.ServerValidate
        If Me.cboMaterialThickness.SelectedItem.Text = "Select..." Then
            args.IsValid = False
        End If
    End Sub

    ''' <summary>
    ''' Fails while the math data choice is still on its placeholder; like the others, it matches
    ''' the exact "Select..." text added in PopulateDropdowns.
    ''' </summary>
    Private Sub CustomValidator6_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles CustomValidator6.ServerValidate
        If Me.cboMathData.SelectedItem.Text = "Select..." Then
            args.IsValid = False
        End If
    End Sub
End Class
