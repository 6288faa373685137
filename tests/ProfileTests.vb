<Collection("Site")>
Public Class ProfileTests
    ' Signs in under the name at the stand-in's login page, which returns to the form.
    Private Shared Function FormSignedInAs(ByVal name As String) As String
        Dim browser As New Browser
        browser.Open("Login.aspx")
        ' Sending the button's name and value is what makes WebForms raise cmdLogin's Click, and
        ' the page returned is the form reached after the redirect.
        Return browser.Post("txtUsername", name, "cmdLogin", "Login")
    End Function

    <Fact>
    Public Sub SignedInUserFillsContactAddressAndPhone()
        Dim html As String = FormSignedInAs("1")
        Assert.Contains("value=""Ann Smith"" name=""Module$txtContactName""", html)
        Assert.Contains("value=""12 Main St Unit 4 Springfield, ON K1A 0B1"" name=""Module$txtCompanyAddress""", html)
        Assert.Contains("value=""555-0100"" name=""Module$txtPhone""", html)
    End Sub

    <Fact>
    Public Sub UnknownUserLeavesFieldsBlank()
        Dim html As String = FormSignedInAs("2")
        Assert.Contains("<input type=""text"" name=""Module$txtContactName""", html)
        Assert.Contains("<input type=""text"" name=""Module$txtCompanyAddress""", html)
        Assert.Contains("<input type=""text"" name=""Module$txtPhone""", html)
        Assert.DoesNotContain("NormalRed", html)
    End Sub

    <Fact>
    Public Sub NonNumericNameShowsLoadError()
        Assert.Contains("<span class=""NormalRed"">Conversion from string &quot;ann&quot; to type &#39;Integer&#39; is not valid.</span>", FormSignedInAs("ann"))
    End Sub
End Class
