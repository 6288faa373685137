' Stands in for DotNetNuke's PortalModuleControl, the base of a module's controls, with the actions
' that a module offers its host.
Public Class PortalModuleControl
    Inherits UserControl

    ' Set by the host before the control is added to the page.
    Public Property ModuleId As Integer
    Public ReadOnly Property Actions As New ModuleActionCollection

    Public ReadOnly Property Settings() As Hashtable
        Get
            Return ModuleController.GetModuleSettings(ModuleId)
        End Get
    End Property

    Public Function GetNextActionID() As Integer
        Return Actions.Count + 1
    End Function

    Public Function EditURL(ByVal KeyName As String, ByVal KeyValue As String, ByVal ControlKey As String) As String
        Dim url As String = NavigateURL("") & "&mid=" & ModuleId & "&ctl=" & ControlKey
        If KeyName <> "" Then url &= "&" & KeyName & "=" & KeyValue
        Return url
    End Function

    Public Function NavigateURL(ByVal ControlKey As String) As String
        Dim url As String = ResolveUrl("~/Default.aspx") & "?tabid=" & Request.QueryString("tabid")
        If ControlKey <> "" Then url &= "&ctl=" & ControlKey
        Return url
    End Function
End Class

''' <summary>
''' Only View is declared in this stub, while DotNetNuke's SecurityAccessLevel also has levels such
''' as Edit, Admin and Host.
''' </summary>
Public Enum SecurityAccessLevel
    View
End Enum

Public Class ModuleAction
    Public ID As Integer, Title, CommandName, CommandArgument, Icon, Url As String
    Public UseActionEvent As Boolean, Secure As SecurityAccessLevel, Visible, NewWindow As Boolean
End Class

Public Class ModuleActionCollection
    Inherits List(Of ModuleAction)

    Public Overloads Function Add(ByVal ID As Integer, ByVal Title As String, ByVal CmdName As String, ByVal CmdArg As String, ByVal Icon As String, ByVal Url As String, ByVal UseActionEvent As Boolean, ByVal Secure As SecurityAccessLevel, ByVal Visible As Boolean, ByVal NewWindow As Boolean) As ModuleAction
        Dim action As New ModuleAction With {.ID = ID, .Title = Title, .CommandName = CmdName, .CommandArgument = CmdArg, .Icon = Icon, .Url = Url, .UseActionEvent = UseActionEvent, .Secure = Secure, .Visible = Visible, .NewWindow = NewWindow}
        Add(action)
        Return action
    End Function
End Class
