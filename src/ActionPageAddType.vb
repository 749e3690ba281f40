' Holds the editable settings for a page that adds a new record, shown in a property grid through
' the attributes on each property. The text defaults are copied from FormHome.AppSettings when an
' instance is created, so later changes to those settings leave existing instances unchanged.
' PageTitle is not stored here; it is read and written through the owning ActionPage. The
' pagination and mail settings are separate objects that each instance creates for itself.
Imports System.ComponentModel
Imports System.Drawing.Design

''' <summary>
''' Must be constructed with a non-null ActionPage, because PageTitle dereferences it on every get
''' and set. A null owner raises NullReferenceException at that point, not in the constructor.
''' </summary>
<Serializable> Public Class ActionPageAddType
    Private Parent As ActionPage
    Private _SubmitButtonText As String = FormHome.AppSettings.AddPageSubmitButtonText
    Private _FormLayoutType As String = FormHome.AppSettings.FormLayout
    ''' <summary>
    ''' Has no default, so it stays Nothing until a page is chosen, unlike the other text settings,
    ''' which start from app settings or an empty string.
    ''' </summary>
    Private _RedirectToAfterAdd As String
    Private _MessageAfterAdd As String = FormHome.AppSettings.MessageAfterAdd
    Private _ActionAfterAdd As String = ""
    Private _ActionBeforeAdd As String = ""
    ''' <summary>
    ''' Server validation starts on for add pages, while the edit page settings start with it off.
    ''' </summary>
    Private _ServerSideValidation As Boolean = True
    ''' <summary>
    ''' Each new instance builds its own PaginationSettings and SendActionMailSettings, so two
    ''' freshly created pages do not share these objects.
    ''' </summary>
    Private _PaginationSettings As PaginationSettings = New PaginationSettings
    Private _mailsetting As SendActionMailSettings = New SendActionMailSettings
    Public Sub New(ByVal ActPage As ActionPage)
        Parent = ActPage
    End Sub
    ''' <summary>
    ''' The numeric prefixes in the category names make an alphabetically sorted grid list the
    ''' groups in the intended order.
    ''' </summary>
    <Browsable(True), Category("01. Page Design"), Description("Page Document Title")>
    Public Property PageTitle As String
        Get
            Return Parent.PageTitle
        End Get
        Set(ByVal value As String)
            Parent.PageTitle = value
        End Set
    End Property
    <Category("01. Page Design"), Description("Text for the submit action button")>
    Public Property SubmitButtonText As String
        Get
            Return _SubmitButtonText
        End Get
        Set(ByVal value As String)
            _SubmitButtonText = value
        End Set
    End Property
    <Category("01. Page Design")>
    <TypeConverter(GetType(FormLayoutListConverter))>
    <Description("Bootstrap Container Layout Style eg Full Width or Center Page")>
    Public Property FormLayoutType As String
        Get
            Return Me._FormLayoutType
        End Get
        Set(ByVal value As String)
            Me._FormLayoutType = value
        End Set
    End Property
    <Description("Page To Go To After Add"), DisplayName("Redirect To After Add"), TypeConverter(GetType(ActionPageListConverter)), Category("02. General")>
    Public Property RedirectToAfterAdd As String
        Get
            Return _RedirectToAfterAdd
        End Get
        Set(ByVal value As String)
            _RedirectToAfterAdd = value
        End Set
    End Property
    <Category("02. General"), Description("Flash Message After Adding New Record")>
    Public Property MessageAfterAdd As String
        Get
            Return _MessageAfterAdd
        End Get
        Set(ByVal value As String)
            _MessageAfterAdd = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the PHP statement text as returned by ModelActionEditor, stored verbatim with no
    ''' checking in this class.
    ''' </summary>
    <Category("02. General"), Description("Php Statment to Execute After Adding New Record"), DisplayName("Action After Add")>
    <Editor(GetType(ModelActionEditor), GetType(UITypeEditor))>
    Public Property ActionAfterAdd As String
        Get
            Return _ActionAfterAdd
        End Get
        Set(ByVal value As String)
            _ActionAfterAdd = value
        End Set
    End Property
    <Category("02. General"), Description("Php Statment to Execute Before Adding New Record"), DisplayName("Action Before Add")>
    <Editor(GetType(ModelActionEditor), GetType(UITypeEditor))>
    Public Property ActionBeforeAdd As String
        Get
            Return _ActionBeforeAdd
        End Get
        Set(ByVal value As String)
            _ActionBeforeAdd = value
        End Set
    End Property
    <Category("02. General"), Description("Server Side Validation"), DisplayName("ServerSideValidation")>
    Public Property ServerSideValidation As Boolean
        Get
            Return _ServerSideValidation
        End Get
        Set(ByVal value As Boolean)
            _ServerSideValidation = value
        End Set
    End Property
    ''' <summary>
    ''' Labelled as load indicator settings in the grid and edited with LoadIndicatorEditor; the
    ''' setter accepts any object, including Nothing.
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
    <Category("02. General"), DisplayName("Mail Action Settings")>
    <Editor(GetType(SendMailActionEditor), GetType(UITypeEditor))>
    Public Property MailAction As SendActionMailSettings
        Get
            Return _mailsetting
        End Get
        Set(ByVal value As SendActionMailSettings)
            _mailsetting = value
        End Set
    End Property
End Class
