' Stands in for DotNetNuke's ModuleController: each module's settings, kept in the running site's
' memory instead of the host's database.
Public Class ModuleController
    Private Shared ReadOnly ModuleSettings As New Dictionary(Of Integer, Hashtable)

    Public Sub UpdateModuleSetting(ByVal ModuleId As Integer, ByVal SettingName As String, ByVal SettingValue As String)
        GetModuleSettings(ModuleId)(SettingName) = SettingValue
    End Sub

    Friend Shared Function GetModuleSettings(ByVal ModuleId As Integer) As Hashtable
        SyncLock ModuleSettings
            If Not ModuleSettings.ContainsKey(ModuleId) Then ModuleSettings(ModuleId) = New Hashtable
            Return ModuleSettings(ModuleId)
        End SyncLock
    End Function
End Class
