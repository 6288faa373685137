''' <summary>
''' Checks, over HTTP, that the settings control's Update stores the e-mail address and its Cancel
''' keeps the old one, with both returning to the tab page. Stored settings stay in the running site
''' from one test to the next.
''' </summary>
<Collection("Site")>
Public Class OptionsTests
    ' Stores the address through the settings control, as its user does.
    Public Shared Sub SetEmail(ByVal browser As Browser, ByVal address As String)
        browser.Open("Default.aspx?tabid=1&mid=1&ctl=Settings")
        browser.Post("__EVENTTARGET", "Module$cmdUpdateOptions", "Module$txtEmail", address)
    End Sub

    <Fact>
    Public Sub UpdateStoresAddressAndReturnsToForm()
        Dim browser As New Browser
        browser.Open("Default.aspx?tabid=1")
        ' Follows the View Options action link to reach the settings as a user would, decoding the
        ' link's &amp; entities first.
        browser.Open(WebUtility.HtmlDecode(Regex.Match(browser.Html, "<a href=""([^""]*)"">View Options</a>").Groups(1).Value))
        browser.Post("__EVENTTARGET", "Module$cmdUpdateOptions", "Module$txtEmail", "sales@example.com")
        Assert.Equal("/Default.aspx?tabid=1", browser.Url.PathAndQuery)
        Assert.Contains("Module_txtCompanyName", browser.Html)
        Assert.Contains("value=""sales@example.com""", browser.Open("Default.aspx?tabid=1&mid=1&ctl=Settings"))
    End Sub

    <Fact>
    Public Sub CancelReturnsAndKeepsOldAddress()
        Dim browser As New Browser
        SetEmail(browser, "kept@example.com")
        browser.Open("Default.aspx?tabid=1&mid=1&ctl=Settings")
        ' Cancel posts a different address, so reopening the settings must still show the stored
        ' one.
        browser.Post("__EVENTTARGET", "Module$cmdCancelOptions", "Module$txtEmail", "typed@example.com")
        Assert.Equal("/Default.aspx?tabid=1", browser.Url.PathAndQuery)
        Assert.Contains("value=""kept@example.com""", browser.Open("Default.aspx?tabid=1&mid=1&ctl=Settings"))
    End Sub
End Class
