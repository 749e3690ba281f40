' Describes one entry in a project's navigation menu: a display label, a link path, an icon, a
' link target and a list of child entries of the same type, so menus can nest to any depth. The
' name passed at construction is kept for the read-only DataTable property and cannot be changed
' afterwards. Properties marked Browsable(False) are hidden from a property grid, so the grid
' shows only path, label and icon.
Imports System.ComponentModel

<Serializable()>
Public Class ProjectMenu

    Private _name As String = ""
    Private _label As String = ""
    Private _link As String = ""
    Private _icon As String = ""
    Private _target As String = "_self"
    Private _submenu As New List(Of ProjectMenu)

    Sub New()

    End Sub

    ''' <summary>
    ''' The link starts out equal to the name, so path returns the name until it is set. For
    ''' example, New("orders", "Orders") gives path "orders".
    ''' </summary>
    Sub New(ByVal name As String, ByVal label As String)
        _name = name
        _label = label
        _link = _name
        _submenu = New List(Of ProjectMenu)
    End Sub

    ''' <summary>
    ''' The grid shows the link as "path"; the name is read through DataTable and is fixed at
    ''' construction.
    ''' </summary>
    Public Property path As String
        Set(value As String)
            _link = value
        End Set
        Get
            Return _link
        End Get
    End Property

    Public Property label As String
        Set(value As String)
            _label = value
        End Set
        Get
            Return _label
        End Get
    End Property

    <Editor(GetType(VueRad.IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property icon As String
        Set(value As String)
            _icon = value
        End Set
        Get
            Return _icon
        End Get
    End Property

    ''' <summary>
    ''' The name given at construction, the table name for a table's menu.
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property DataTable As String
        Get
            Return _name
        End Get
    End Property

    <Browsable(False)>
    Public Property target As String
        Set(value As String)
            _target = value
        End Set
        Get
            Return _target
        End Get
    End Property

    ''' <summary>
    ''' The setter stores whatever list it is given, including Nothing, and replaces the existing
    ''' child entries. The getter returns that same list, so adding to it changes this menu
    ''' directly.
    ''' </summary>
    <Browsable(False)>
    Public Property submenu As List(Of ProjectMenu)
        Set(value As List(Of ProjectMenu))
            _submenu = value
        End Set
        Get
            Return _submenu
        End Get
    End Property

End Class
