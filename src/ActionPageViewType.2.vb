' Holds the settings for a page that views records: display type, PHP actions to run before and
' after viewing, and which edit, delete and export buttons appear. The constructor ties it to its
' ActionPage, captures the page's table and builds a view table template that is given this
' object. DisplayType starts as the literal "Tabular List" rather than an app setting, and
' assigning it asks FormHome to refresh its view display options.
Imports System.ComponentModel
Imports System.Drawing.Design

<Serializable> Public Class ActionPageViewType
    Private _customhtml As String = ""
    Private _tabletemplate As ActionPageTableViewTemplate
    Private _tb As DBTable
    Private _displaytype As String = "Tabular List"
    Private _pagesettings As PaginationSettings
    Private Parent As ActionPage
    Private _Join As New List(Of JoinTableModel)
    Private _ActionAfterView As String = ""
    Private _ActionBeforeView As String = ""
    Private _EditButton As Boolean = True
    Private _DeleteButton As Boolean = True
    ''' <summary>
    ''' The export button default follows the app setting, while the edit and delete buttons start
    ''' enabled.
    ''' </summary>
    Private _ExportButton As Boolean = FormHome.AppSettings.ExportButton
    Private _PaginationSettings As PaginationSettings = New PaginationSettings

    Public Sub New(ByVal ActPage As ActionPage)
        ' Parent has to be set before Parent.Table is read. The table reference is captured once
        ' and is not refreshed later.
        Parent = ActPage
        _tb = Parent.Table
        Me._pagesettings = New PaginationSettings
        Me._tabletemplate = New ActionPageTableViewTemplate(Me)
    End Sub

    Public Property PageTitle As String
        Get
            Return Parent.PageTitle
        End Get
        Set(ByVal value As String)
            Parent.PageTitle = value
        End Set
    End Property
    <Browsable(True)>
    Public Property DisplayType As String
        Get
            Return Me._displaytype
        End Get
        Set(ByVal value As String)
            ' The field is assigned before the FormHome call, so the refresh can read the new
            ' value through this object.
            Me._displaytype = value
            FormHome.UpdateViewActionPageDisplayTypeOption()
        End Set
    End Property
    ''' <summary>
    ''' Hidden from the grid but still settable from code. The getter returns the live list, so
    ''' changes to it act on this object.
    ''' </summary>
    <Browsable(False)>
    Public Property Join As List(Of JoinTableModel)
        Get
            Return _Join
        End Get
        Set(ByVal value As List(Of JoinTableModel))
            _Join = value
        End Set
    End Property

    <Category("02. General"), Description("Default Value"), DisplayName("Action After View")>
    <Editor(GetType(ModelActionEditor), GetType(UITypeEditor))>
    Public Property ActionAfterView As String
        Get
            Return _ActionAfterView
        End Get
        Set(ByVal value As String)
            _ActionAfterView = value
        End Set
    End Property
    <Category("02. General"), Description("Default Value"), DisplayName("Action Before View")>
    <Editor(GetType(ModelActionEditor), GetType(UITypeEditor))>
    Public Property ActionBeforeView As String
        Get
            Return _ActionBeforeView
        End Get
        Set(ByVal value As String)
            _ActionBeforeView = value
        End Set
    End Property
    <Category("03. Page Components"), Description("Include Edit Record Button On The Page")>
    Public Property EditButton As Boolean
        Get
            Return _EditButton
        End Get
        Set(ByVal value As Boolean)
            _EditButton = value
        End Set
    End Property
    <Category("03. Page Components"), Description("Include Delete Record Button On The Page")>
    Public Property DeleteButton As Boolean
        Get
            Return _DeleteButton
        End Get
        Set(ByVal value As Boolean)
            _DeleteButton = value
        End Set
    End Property
    <Category("03. Page Components"), Description("Include Export Button On The Page")>
    Public Property ExportButton As Boolean
        Get
            Return _ExportButton
        End Get
        Set(ByVal value As Boolean)
            _ExportButton = value
        End Set
    End Property
    <Browsable(False)>
    Public Property CustomHtml As String
        Get
            Return _customhtml
        End Get
        Set(ByVal value As String)
            _customhtml = value
        End Set
    End Property
    ''' <summary>
    ''' Hidden from the grid like Join and CustomHtml, so the grid never shows the template built in
    ''' the constructor; code can still replace it.
    ''' </summary>
    <Browsable(False)>
    Public Property TableTemplateProperty As ActionPageTableViewTemplate
        Get
            Return _tabletemplate
        End Get
        Set(ByVal value As ActionPageTableViewTemplate)
            _tabletemplate = value
        End Set
    End Property
    ''' <summary>
    ''' The grid edits _PaginationSettings, which is created by its field initializer.
    ''' </summary>
    <Category("03. Page Components"), DisplayName("Load Indicator Settings"), Description("Pagination Control Settings")>
    <Editor(GetType(LoadIndicatorEditor), GetType(UITypeEditor))>
    Public Property PaginationSettings As PaginationSettings
        Get
            Return _PaginationSettings
        End Get
        Set(ByVal value As PaginationSettings)
            _PaginationSettings = value
        End Set
    End Property
End Class
