' Stands in for DotNetNuke's Default.aspx: any tab is a page holding the one module that
' DesktopModules/ValteLor/ValteLor.dnn installs, shown with the control of the request's ctl key.
Public Class DefaultPage
    Inherits Page

    Protected Overrides Sub OnInit(ByVal e As EventArgs)
        MyBase.OnInit(e)
        Context.Items("PortalSettings") = New PortalSettings
        Const folder As String = "~/DesktopModules/ValteLor/"
        Dim manifest As XElement = XElement.Load(Server.MapPath(folder & "ValteLor.dnn"))
        Dim control As XElement = manifest...<control>.First(Function(c) c.<key>.Value & "" = Request.QueryString("ctl") & "")
        Dim objModule As PortalModuleControl = CType(LoadControl(folder & control.<src>.Value), PortalModuleControl)
        objModule.ID = "Module"
        objModule.ModuleId = 1
        Form.Controls.Add(objModule)
        For Each action As ModuleAction In objModule.Actions
            If action.Visible Then Form.Controls.Add(New HyperLink With {.Text = action.Title, .NavigateUrl = action.Url})
        Next
    End Sub
End Class
