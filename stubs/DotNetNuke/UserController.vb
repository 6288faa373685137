' Stands in for DotNetNuke's portal settings and users: the site's users are read from its
' App_Data/Users.xml instead of the host's database.
Public Class PortalSettings
    Public PortalId As Integer
End Class

Public Class UserInfo
    Public FullName, Street, Unit, City, Region, PostalCode, Telephone As String
End Class

Public Class UserController
    Public Function GetUser(ByVal PortalId As Integer, ByVal UserId As Integer) As UserInfo
        For Each user As XElement In XElement.Load(HttpContext.Current.Server.MapPath("~/App_Data/Users.xml")).<User>
            If CInt(user.@PortalId) = PortalId AndAlso CInt(user.@UserId) = UserId Then
                Return New UserInfo With {.FullName = user.@FullName, .Street = user.@Street, .Unit = user.@Unit, .City = user.@City, .Region = user.@Region, .PostalCode = user.@PostalCode, .Telephone = user.@Telephone}
            End If
        Next
        Return Nothing
    End Function
End Class
