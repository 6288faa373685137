''' <summary>
''' Posts a fully filled quote form and reads the mail files that the loopback SMTP server keeps. A
''' valid submit must mail an HTML quote to the address stored in the settings, and a list left on
''' Select... must block both the mail and the thanks. Button1 must mail the quote and then leave
''' for tab 28.
''' </summary>
<Collection("Site")>
Public Class SendTests
    ' A filled form, every list chosen, in the fields' post names; the company's name needs encoding.
    Private Shared ReadOnly Filled As String() = {
        "Module$txtCompanyName", "A & B <Co>", "Module$txtCompanyAddress", "1 Mill Rd", "Module$txtContactName", "Ann Smith",
        "Module$txtPhone", "555-0101", "Module$txtFax", "555-0102", "Module$txtExpStart", "2027-01-04", "Module$txtExpCom", "2027-02-01",
        "Module$cboDeliveryMode", "Customer Truck", "Module$cboLaserType", "3-axis (2Dimensional)", "Module$txtPartName", "Bracket",
        "Module$txtPart", "BR-7", "Module$txtQuantity", "40", "Module$cboQuantity", "Weekly", "Module$txtMaterialType", "Steel",
        "Module$cboMaterialType", "Customer will supply", "Module$txtMaterialThickness", "3", "Module$cboMaterialThickness", "Millimeters",
        "Module$txtToleranceNeeded", "0.1", "Module$cboMathData", "No data, sample part only", "Module$txtComments", "Rush"}

    ' Stores the address in the settings, then posts the filled form with the given fields on top.
    Private Shared Function PostFilledFormFor(ByVal address As String, ByVal ParamArray fields As String()) As Browser
        Dim browser As New Browser
        OptionsTests.SetEmail(browser, address)
        browser.Open("Default.aspx?tabid=1")
        ' Post's dictionary takes the pairs in order, so the extra fields override Filled's
        ' values, and the button's own name and value tell WebForms which button was clicked. The
        ' form must be opened first, since Post reads its hidden fields from the current page.
        browser.Post(Filled.Concat(fields).ToArray())
        Return browser
    End Function

    <Fact>
    Public Sub SubmitMailsEncodedQuoteAndThanks()
        ' Each test uses a fresh address, so MailTo finds exactly this test's message even when
        ' mail from earlier runs is still in mail/new.
        Dim address As String = Guid.NewGuid().ToString("N") & "@example.com"
        Dim browser As Browser = PostFilledFormFor(address, "Module$btnSubmit", "Submit")
        Assert.Contains("Thank you for submitting this report.", browser.Html)
        Assert.DoesNotContain("Module_pnlForm", browser.Html)
        Dim mail As String = Site.MailTo(address)
        Assert.Contains("From: quote@metalworks.example", mail)
        Assert.Contains("Subject: ZENMETIX Website Quote", mail)
        Assert.Contains("Content-Type: text/html", mail)
        Assert.Contains("<b>Company Name:</b> A &amp; B &lt;Co&gt;<br>", mail)
        Assert.Contains("<b>Quantity:</b> 40: Weekly<br>", mail)
    End Sub

    <Fact>
    Public Sub ListLeftOnSelectIsRefusedAndNothingSent()
        Dim address As String = Guid.NewGuid().ToString("N") & "@example.com"
        Dim browser As Browser = PostFilledFormFor(address, "Module$cboMathData", "Select...", "Module$btnSubmit", "Submit")
        ' The exact style, with nothing after color:Red;, means the validator is rendered as shown
        ' rather than hidden.
        Assert.Matches("<span id=""Module_CustomValidator6"" style=""color:Red;"">", browser.Html)
        Assert.Contains("Module_pnlForm", browser.Html)
        Assert.Null(Site.MailTo(address))
    End Sub

    <Fact>
    Public Sub Button1MailsQuoteAndGoesHome()
        Dim address As String = Guid.NewGuid().ToString("N") & "@example.com"
        Dim browser As Browser = PostFilledFormFor(address, "Module$Button1", "Submit and go home")
        Assert.Equal("/Default.aspx?tabid=28", browser.Url.PathAndQuery)
        Assert.Contains("Subject: ZENMETIX Website Quote", Site.MailTo(address))
    End Sub
End Class
