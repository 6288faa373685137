' Stands in for DotNetNuke's Globals and Exceptions: the host's mail, focus and error helpers.
Public Module Globals
    ' The host's order: sender first, recipient second. Returns "" or the failure's text.
    Public Function SendNotification(ByVal MailFrom As String, ByVal MailTo As String, ByVal Bcc As String, ByVal Subject As String, ByVal Body As String, ByVal Attachment As String, ByVal BodyType As String, ByVal SMTPServer As String) As String
        Try
            Dim objMail As New MailMessage(MailFrom, MailTo, Subject, Body)
            If Bcc <> "" Then objMail.Bcc.Add(Bcc)
            If Attachment <> "" Then objMail.Attachments.Add(New Attachment(Attachment))
            objMail.IsBodyHtml = (LCase(BodyType) = "html")
            ' An empty server takes the SMTP host of web.config.
            Dim objSmtp As SmtpClient = If(SMTPServer = "", New SmtpClient, New SmtpClient(SMTPServer))
            objSmtp.Send(objMail)
            Return ""
        Catch exc As Exception
            Return exc.Message
        End Try
    End Function

    Public Sub SetFormFocus(ByVal control As Control)
        control.Page.SetFocus(control)
    End Sub
End Module

Public Module Exceptions
    ' The module shows the error instead of failing the page.
    Public Sub ProcessModuleLoadException(ByVal ctrl As Control, ByVal exc As Exception)
        ctrl.Controls.Add(New Label With {.Text = HttpUtility.HtmlEncode(exc.Message), .CssClass = "NormalRed"})
    End Sub
End Module
