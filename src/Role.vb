''' <summary>
''' Names a role and holds its table permissions. The constructor replaces the initial empty list
''' with the caller's list, which is stored by reference rather than copied.
''' </summary>
<Serializable> Public Class Role
    Private _roleid As String = ""

    Public Property RoleID As String
        Get
            Return _roleid
        End Get
        Set(ByVal value As String)
            _roleid = value
        End Set
    End Property
    Public Permissions As New List(Of TablePermissions)
    Public Sub New(ByVal _name As String, ByVal _perm As List(Of TablePermissions))
        _roleid = _name
        Permissions = _perm
    End Sub
End Class
