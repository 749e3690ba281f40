''' <summary>
''' Holds one permission entry: a page name, an optional action on that page, and a flag saying
''' whether it is granted. Every value can be read and written, and the class is marked
''' serializable.
''' </summary>
<Serializable()>
Public Class TablePermissions
    Private _pagename As String = ""
    Private _pageaction As String = ""
    Private _perm As Boolean = False
    ''' <summary>
    ''' Only the page name is required. Any omitted argument leaves the action as an empty string
    ''' and the permission as False.
    ''' </summary>
    Sub New(pagename As String, Optional pageaction As String = "", Optional perm As Boolean = False)
        _pagename = pagename
        _pageaction = pageaction
        _perm = perm
    End Sub
    Public Property PageName As String
        Set(ByVal val As String)
            _pagename = val
        End Set
        Get
            Return _pagename
        End Get
    End Property
    Public Property PageAction As String
        Set(ByVal val As String)
            _pageaction = val
        End Set
        Get
            Return _pageaction
        End Get
    End Property
    Public Property Permision As Boolean
        Set(ByVal v As Boolean)
            _perm = v
        End Set
        Get
            Return _perm
        End Get
    End Property
End Class
