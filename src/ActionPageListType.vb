' Holds the settings for a page that lists records: display type, filter, having and order text, a
' record limit, and which page components appear. The constructor links it to its ActionPage,
' captures that page's table and builds a table template that is given this object as a back
' reference. Several defaults come from FormHome.AppSettings at creation, and changing DisplayType
' also tells FormHome to refresh its display type options.
Imports System.ComponentModel

<Serializable> Public Class ActionPageListType
    Private _tabletamplate As ActionPageTableListTemplate
    Private _displaytype As String = FormHome.AppSettings.ListPageDisplayType
    Private _customhtml As String = ""
    ''' <summary>
    ''' Captured from Parent.Table once in the constructor. If the page's table is later replaced,
    ''' this field still refers to the earlier one.
    ''' </summary>
    Private _tb As DBTable
    Private _join As List(Of JoinTableModel)
    Private _pagesettings As PaginationSettings
    Private Parent As ActionPage
    Private _EmptyRecordMessage As String = FormHome.AppSettings.EmptyRecordMessage
    Private _ExportButton As Boolean = FormHome.AppSettings.ExportButton
    Private _Filters As String = ""
    Private _Having As String = ""
    Private _OrderField As String = ""
    Private _RecordLimit As Integer = FormHome.AppSettings.QueryLimit
    Private _ListSequence As Boolean = FormHome.AppSettings.ListSequence
    Private _IncludeCheckbox As Boolean = FormHome.AppSettings.ListCheckBox
    Private _Pagination As Boolean = True
    Private _SearchField As Boolean = True
    Private _AddButton As Boolean = True

    ''' <summary>
    ''' Parent must be assigned before Parent.Table is read. The field initializers have already
    ''' run, so the template receives an object whose defaults are set, but _join is still Nothing
    ''' when the template is created.
    ''' </summary>
    Public Sub New(ByVal ActPage As ActionPage)
        'add paginaton setting
        Me.Parent = ActPage
        Me._tb = Parent.Table
        Me._pagesettings = New PaginationSettings
        Me._tabletamplate = New ActionPageTableListTemplate(Me)
        Me._join = New List(Of JoinTableModel)
    End Sub

    Public Property TableTemplateOptions As ActionPageTableListTemplate
        Get
            Return _tabletamplate
        End Get
        Set(ByVal value As ActionPageTableListTemplate)
            _tabletamplate = value
        End Set
    End Property
    Public Property PageTitle As String
        Get
            Return Parent.PageTitle
        End Get
        Set(ByVal value As String)
            Parent.PageTitle = value
        End Set
    End Property

    Public Property DisplayType As String
        Get
            Return Me._displaytype
        End Get
        Set(ByVal value As String)
            ' The field is updated before the FormHome calls, so anything they read from this
            ' object already sees the new display type.
            Me._displaytype = value
            FormHome.ActActionPage.ListFields.ForEach(Sub(d)
                                                          If d.ListTagProperty.CustomCode = "" Then
                                                          End If
                                                      End Sub)
            ' The refresh runs on every assignment, even when the value is unchanged.
            FormHome.UpdateListActionPageDisplayTypeOption()
        End Set
    End Property
    Public Property EmptyRecordMessage As String
        Get
            Return _EmptyRecordMessage
        End Get
        Set(ByVal value As String)
            _EmptyRecordMessage = value
        End Set
    End Property
    ''' <summary>
    ''' The getter hands out the live list, so callers that add or remove joins change this page's
    ''' settings directly. The setter replaces the list and accepts Nothing.
    ''' </summary>
    Public Property Join As List(Of JoinTableModel)
        Get
            Return _join
        End Get
        Set(ByVal value As List(Of JoinTableModel))
            _join = value
        End Set
    End Property
    Public Property ExportButton As Boolean
        Get
            Return _ExportButton
        End Get
        Set(ByVal value As Boolean)
            _ExportButton = value
        End Set
    End Property
    ''' <summary>
    ''' Filters, Having and OrderField are free text, each starting empty and stored verbatim with
    ''' no parsing or checking here.
    ''' </summary>
    Public Property Filters As String
        Get
            Return _Filters
        End Get
        Set(ByVal value As String)
            _Filters = value
        End Set
    End Property
    Public Property Having As String
        Get
            Return _Having
        End Get
        Set(ByVal value As String)
            _Having = value
        End Set
    End Property
    Public Property OrderField As String
        Get
            Return _OrderField
        End Get
        Set(ByVal value As String)
            _OrderField = value
        End Set
    End Property
    ''' <summary>
    ''' Any Integer is stored as given, including zero or a negative number; the default comes from
    ''' the QueryLimit app setting.
    ''' </summary>
    Public Property RecordLimit As Integer
        Get
            Return _RecordLimit
        End Get
        Set(ByVal value As Integer)
            _RecordLimit = value
        End Set
    End Property
    Public Property ListSequence As Boolean
        Get
            Return _ListSequence
        End Get
        Set(ByVal value As Boolean)
            _ListSequence = value
        End Set
    End Property
    Public Property IncludeCheckbox As Boolean
        Get
            Return _IncludeCheckbox
        End Get
        Set(ByVal value As Boolean)
            _IncludeCheckbox = value
        End Set
    End Property
    ''' <summary>
    ''' Pagination defaults to on, while its details live in the separate PaginationSettings object
    ''' created by the constructor.
    ''' </summary>
    Public Property Pagination As Boolean
        Get
            Return _Pagination
        End Get
        Set(ByVal value As Boolean)
            _Pagination = value
        End Set
    End Property
    Public Property PaginationSettings As PaginationSettings
        Get
            Return _pagesettings
        End Get
        Set(ByVal value As PaginationSettings)
            _pagesettings = value
        End Set
    End Property
    ''' <summary>
    ''' Only SearchField and AddButton carry grid categories; the other properties in this class
    ''' show in the grid's default group.
    ''' </summary>
    <Category("03. Page Components"), Description("Include Search Component on the page")>
    Public Property SearchField As Boolean
        Get
            Return _SearchField
        End Get
        Set(ByVal value As Boolean)
            _SearchField = value
        End Set
    End Property
    <Category("03. Page Components"), Description("Include Add New Record Button On The Page")>
    Public Property AddButton As Boolean
        Get
            Return _AddButton
        End Get
        Set(ByVal value As Boolean)
            _AddButton = value
        End Set
    End Property
    Public Property CustomHtml As String
        Get
            Return _customhtml
        End Get
        Set(ByVal value As String)
            _customhtml = value
        End Set
    End Property
End Class
