#Region "Namespaces"

Imports System.Web.UI.WebControls
Imports DotNetNuke

#End Region

''' <summary>
''' Settings control holding the module's single "email" setting.
''' </summary>
Public Class ValteLorOptions
    Inherits DotNetNuke.PortalModuleControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents cmdUpdateOptions As LinkButton
    Protected WithEvents cmdCancelOptions As LinkButton
    Protected WithEvents Label1 As Label
    Protected WithEvents txtEmail As TextBox
    Protected WithEvents RegularExpressionValidator1 As RegularExpressionValidator

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

#End Region

#Region "Event Handlers"

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        '
        ' CODEGEN: The following call is required by the ASP.NET Web Form Designer
        ' Do not modify it using the code editor.
        '
        InitializeComponent()
    End Sub


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Page_Load runs when this control is loaded.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Load runs before the button click handlers, so the stored address is only filled in
            ' on first display; on a postback, refilling it would overwrite what the user typed
            ' before Save reads it.
            If Not Page.IsPostBack Then
                'module options:
                txtEmail.Text = CType(Settings("email"), String)
            End If
        Catch exc As Exception     'Module failed to load
            DotNetNuke.Exceptions.ProcessModuleLoadException(Me, exc)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Update the configurable options.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub cmdUpdateOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateOptions.Click
        Try
            'module options:
            Dim objModules As New DotNetNuke.ModuleController
            ' The key "email" must match the one read in Page_Load, or the saved address will not
            ' be shown next time.
            objModules.UpdateModuleSetting(Me.ModuleId, "email", txtEmail.Text)
            ' Passing True ends the current request, so nothing after the redirect runs.
            Response.Redirect(NavigateURL(""), True)
        Catch exc As Exception     'Module failed to load
            DotNetNuke.Exceptions.ProcessModuleLoadException(Me, exc)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Cancel editing of the settings.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub cmdCancelOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelOptions.Click
        Try
            ' Nothing is stored here; the typed address is discarded.
            Response.Redirect(NavigateURL(""), True)
        Catch exc As Exception     'Module failed to load
            DotNetNuke.Exceptions.ProcessModuleLoadException(Me, exc)
        End Try
    End Sub

#End Region

End Class
