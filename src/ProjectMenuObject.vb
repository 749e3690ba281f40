''' <summary>
''' Groups a list of project menus under a key, with flags for whether the group belongs to the
''' project and whether it is included. The constructor sets the key, list and inclusion flag
''' through the properties, and IsProjectMenu always starts True because it is not a parameter. The
''' list is stored by reference, so later changes the caller makes to it show here.
''' </summary>
<Serializable>
Public Class ProjectMenuObject
    Private _Key As String
    Private _MenuList As List(Of ProjectMenu)
    Private _IsProjectMenu As Boolean = True
    Private _Include As Boolean = True

    Public Sub New(ByVal key As String, ByVal menu As List(Of ProjectMenu), Optional incl As Boolean = True)
        Me.Key = key
        Me.MenuList = menu
        Me.Include = incl
    End Sub

    Public Property Key() As String
        Get
            Return _Key
        End Get
        Set(ByVal value As String)
            _Key = value
        End Set
    End Property

    Public Property MenuList() As List(Of ProjectMenu)
        Get
            Return _MenuList
        End Get
        Set(ByVal value As List(Of ProjectMenu))
            _MenuList = value
        End Set
    End Property

    Public Property IsProjectMenu As Boolean
        Get
            Return _IsProjectMenu
        End Get
        Set(ByVal value As Boolean)
            _IsProjectMenu = value
        End Set
    End Property
    Public Property Include As Boolean
        Get
            Return _Include
        End Get
        Set(ByVal value As Boolean)
            _Include = value
        End Set
    End Property

End Class
