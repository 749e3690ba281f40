' Holds the editable settings for a page that updates an existing record, mirroring the add page
' settings with update-specific messages, redirect and PHP actions. The defaults for button text,
' layout and message are copied from FormHome.AppSettings when an instance is created. PageTitle
' reads and writes the owning ActionPage passed to the constructor, so any settings object built
' on the same ActionPage shows the same title.
Imports System.ComponentModel
Imports System.Drawing.Design

<Serializable> Public Class ActionPageEditType
    ''' <summary>
    ''' Set once by the constructor and never reassigned in this class; PageTitle fails with
    ''' NullReferenceException if the object was constructed with Nothing.
    ''' </summary>
    Private Parent As ActionPage
    Private _SubmitButtonText As String = FormHome.AppSettings.EditPageSubmitButtonText
    Private _FormLayoutType As String = FormHome.AppSettings.FormLayout
    Private _RedirectToAfterUpdate As String
    Private _ActionAfterUpdate As String = ""
    Private _ActionBeforeUpdate As String = ""
    Private _MessageAfterUpdate As String = FormHome.AppSettings.MessageAfterUpdate
    ''' <summary>
    ''' Starts off for edit pages, the reverse of the add page default.
    ''' </summary>
    Private _ServerSideValidation As Boolean = False
    Private _PaginationSettings As PaginationSettings = New PaginationSettings
    Private _mailsetting As SendActionMailSettings = New SendActionMailSettings
    Public Sub New(ByVal ActPage As ActionPage)
        Parent = ActPage
    End Sub

    ''' <summary>
    ''' Delegates to the owner instead of keeping its own field, so setting the title here changes
    ''' it for every settings object that shares the same ActionPage.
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
            Return Me._SubmitButtonText
        End Get
        Set(ByVal value As String)
            Me._SubmitButtonText = value
        End Set
    End Property

    'form layout type page in bootsrap container
    <Browsable(True), Description("Bootstrap Container Layout Style eg Full Width or Center Page")>
    <TypeConverter(GetType(FormLayoutListConverter))>
    Public Property FormLayoutType As String
        Get
            ' No Category attribute is set, so the grid shows this property in its default group
            ' rather than under page design.
            Return Me._FormLayoutType
        End Get
        Set(ByVal value As String)
            Me._FormLayoutType = value
        End Set
    End Property

    <TypeConverter(GetType(ActionPageListConverter)),
    Category("02. General"), DisplayName("Redirect To After Update"), Description("Page To Go To After Record Update")>
    Public Property RedirectToAfterUpdate As String
        Get
            Return _RedirectToAfterUpdate
        End Get
        Set(ByVal value As String)
            _RedirectToAfterUpdate = value
        End Set
    End Property
    <Category("02. General"), DisplayName("Action After Update"), Description("Php Statment to Execute After Updating New Record")>
    <Editor(GetType(ModelActionEditor), GetType(UITypeEditor))>
    Public Property ActionAfterUpdate As String
        Get
            Return _ActionAfterUpdate
        End Get
        Set(ByVal value As String)
            _ActionAfterUpdate = value
        End Set
    End Property
    <Category("02. General"), Description("Php Statment to Execute Before Updating  Record"), DisplayName("Action Before Update")>
    <Editor(GetType(ModelActionEditor), GetType(UITypeEditor))>
    Public Property ActionBeforeUpdate As String
        Get
            Return _ActionBeforeUpdate
        End Get
        Set(ByVal value As String)
            _ActionBeforeUpdate = value
        End Set
    End Property
    <Category("02. General"), Description("Flash Message After Updating Record")>
    Public Property MessageAfterUpdate As String
        Get
            Return _MessageAfterUpdate
        End Get
        Set(ByVal value As String)
            _MessageAfterUpdate = value
        End Set
    End Property
    ''' <summary>
    ''' Also has no Category, so it appears in the grid's default group; the value is stored without
    ''' side effects.
    ''' </summary>
    <Description("Server Side Validation"), DisplayName("ServerSideValidation")>
    Public Property ServerSideValidation As Boolean
        Get
            Return _ServerSideValidation
        End Get
        Set(ByVal value As Boolean)
            _ServerSideValidation = value
        End Set
    End Property
    ''' <summary>
    ''' Uses its own PaginationSettings instance, created with defaults along with this object; the
    ''' setter replaces it as a whole.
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
    ''' <summary>
    ''' Each edit page gets a fresh SendActionMailSettings, so mail stays off until SendMail is set
    ''' on this page's object.
    ''' </summary>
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
