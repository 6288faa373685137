''' <summary>
''' Loads the quote form without signing in and checks its rendered lists, its focus script and its
''' settings link. It also checks the laser-type note, which a postback of the laser list shows or
''' hides.
''' </summary>
<Collection("Site")>
Public Class QuoteFormTests
    <Fact>
    Public Sub FormShowsFilledListsFocusAndOptionsLink()
        Dim html As String = New Browser().Open("Default.aspx?tabid=1")
        ' Turns each list into its name after Module$ and its decoded option texts joined by |, so
        ' &amp; in an option reads as &. Assert.Equal then checks both the order of the lists and
        ' the order of each list's options.
        Dim lists = Regex.Matches(html, "<select name=""Module\$(\w+)""[^>]*>(.*?)</select>", RegexOptions.Singleline).Select(
            Function(m) m.Groups(1).Value & ": " & String.Join("|", Regex.Matches(m.Groups(2).Value, ">([^<]*)</option>").Select(Function(o) WebUtility.HtmlDecode(o.Groups(1).Value))))
        Assert.Equal({
            "cboDeliveryMode: Select...|ZENMETIX Truck|Customer Truck|Outside Trucking Co.|Fed-Ex/UPS (included in ZENMETIX billing)",
            "cboLaserType: Select...|3-axis (2Dimensional)|5-axis (3Dimensional)",
            "cboQuantity: Select...|Total|Weekly|Monthly|Yearly",
            "cboMaterialType: Select...|ZENMETIX will supply|Customer will supply",
            "cboMaterialThickness: Select...|Inches|Millimeters",
            "cboMathData: Select...|I'll upload math data via the website|I'll fax over a print with math data|No data, sample part only"}, lists)
        ' The focus script names the client ID Module_txtCompanyName, the text box inside the
        ' control that the page gives the ID Module.
        Assert.Contains("WebForm_AutoFocus('Module_txtCompanyName')", html)
        ' This is EditURL's form: /Default.aspx?tabid=1 from NavigateURL, then
        ' &mid=1&ctl=Settings, with each & written as &amp; in the href.
        Assert.Matches("<a href=""/Default.aspx\?tabid=1&amp;mid=1&amp;ctl=Settings"">View Options</a>", html)
    End Sub

    <Fact>
    Public Sub FiveAxisShowsLaserNote()
        Dim browser As New Browser
        browser.Open("Default.aspx?tabid=1")
        ' Choosing posts the form back at once.
        Assert.Matches("<select name=""Module\$cboLaserType"" onchange=""[^""]*__doPostBack", browser.Html)
        Assert.DoesNotContain("Module_lblLaserType", browser.Html)
        Assert.Contains("Module_lblLaserType", browser.Post("__EVENTTARGET", "Module$cboLaserType", "Module$cboLaserType", "5-axis (3Dimensional)"))
    End Sub

    <Fact>
    Public Sub OtherLaserTypeHidesLaserNoteAgain()
        Dim browser As New Browser
        browser.Open("Default.aspx?tabid=1")
        browser.Post("__EVENTTARGET", "Module$cboLaserType", "Module$cboLaserType", "5-axis (3Dimensional)")
        Assert.DoesNotContain("Module_lblLaserType", browser.Post("__EVENTTARGET", "Module$cboLaserType", "Module$cboLaserType", "3-axis (2Dimensional)"))
    End Sub
End Class
