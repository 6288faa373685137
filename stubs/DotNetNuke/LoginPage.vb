' Stands in for DotNetNuke's sign-in: the visitor is signed in under the typed name (DotNetNuke's is the
' numeric user ID), with no password and no check of the name.
Public Class LoginPage
    Inherits Page

    Protected WithEvents txtUsername As TextBox
    Protected WithEvents cmdLogin As Button

    Private Sub cmdLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLogin.Click
        FormsAuthentication.RedirectFromLoginPage(txtUsername.Text, False)
    End Sub
End Class
