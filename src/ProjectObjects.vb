' Defines serializable data classes that hold a generated project's settings, its language
' phrases, its publishable files and the layout of its dashboard pages. A dashboard page holds a
' list of sections, each section holds columns, and each column holds DashboardComponents. Each
' DashboardComponents wraps an arbitrary component object, such as a record count, custom HTML,
' header or tab page, together with a type string. Many properties carry System.ComponentModel
' attributes that control how a PropertyGrid shows them: Browsable(False) hides a property,
' ReadOnly(True) blocks grid edits but not code, and TypeConverter or Editor attributes supply
' pick lists and editors. Several constructors, initializers and setters read shared state from
' FormHome, so those objects take their defaults from whatever FormHome holds at the moment they
' are built.
Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Holds one phrase record of four strings, all filled through the constructor.
''' </summary>
<Serializable()>
Public Class AppLanguagePhrase
    Private _CodeID As String
    Private _Name As String
    Private _Phrase As String
    Private _Description As String
    ''' <summary>
    ''' Values go through the property setters rather than straight into the fields. Desc defaults
    ''' to an empty string, so Description is only Nothing if Nothing is passed explicitly.
    ''' </summary>
    Public Sub New(ByVal Phrase As String, ByVal Code As String, ByVal Name As String, Optional Desc As String = "")
        Me.Phrase = Phrase
        Me.CodeID = Code
        Me.Description = Desc
        Me.Name = Name
    End Sub
    ''' <summary>
    ''' ReadOnly(True) and Browsable(False) only affect the property grid; code can still assign
    ''' CodeID, as the constructor does.
    ''' </summary>
    <System.ComponentModel.ReadOnly(True)>
    <System.ComponentModel.Browsable(False)>
    Public Property CodeID As String
        Get
            Return _CodeID
        End Get
        Set(value As String)
            _CodeID = value
        End Set
    End Property
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Public Property Phrase As String
        Get
            Return _Phrase
        End Get
        Set(value As String)
            _Phrase = value
        End Set
    End Property
    ''' <summary>
    ''' Hidden from the property grid, so Description can only be changed from code.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(value As String)
            _Description = value
        End Set
    End Property
End Class
''' <summary>
''' Groups a language's name and ID with its list of phrases.
''' </summary>
<Serializable()>
Public Class AppLanguage
    Private _Name As String
    Private _ID As String
    Private _Phrases As List(Of AppLanguagePhrase)
    ''' <summary>
    ''' LangPhrases is stored by reference, so later changes the caller makes to that list show up
    ''' in Phrases and the other way round. Nothing is accepted and leaves Phrases as Nothing.
    ''' </summary>
    Public Sub New(ByVal LangName As String, ByVal LangID As String, ByVal LangPhrases As List(Of AppLanguagePhrase))
        Me.Name = LangName
        Me.ID = LangID
        Me.Phrases = LangPhrases
    End Sub
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Public Property ID As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property
    Public Property Phrases As List(Of AppLanguagePhrase)
        Get
            Return _Phrases
        End Get
        Set(value As List(Of AppLanguagePhrase))
            _Phrases = value
        End Set
    End Property
End Class
''' <summary>
''' Describes one file that can be included in or left out of a publish, along with a forward-slash
''' form of its path for display.
''' </summary>
<Serializable()>
Public Class ProjectFilePublish
    ''' <summary>
    ''' Publish defaults to True both here and through the constructor's optional parameter.
    ''' </summary>
    Private _Publish As Boolean = True
    Private _FileName As String = ""
    Private _Path As String = ""
    Private _DisplayText As String = ""

    ''' <summary>
    ''' DisplayText is derived only once, here; for path "css\site.css" it becomes "css/site.css".
    ''' Setting Path later does not refresh DisplayText, and a Nothing path makes the Replace call
    ''' throw.
    ''' </summary>
    Public Sub New(ByVal filename As String, ByVal path As String, Optional ByVal publish As Boolean = True)
        Me.FileName = filename
        Me.Publish = publish
        Me.Path = path
        Me.DisplayText = path.Replace("\", "/")
    End Sub

    Public Property Publish As Boolean
        Get
            Return _Publish
        End Get
        Set(ByVal value As Boolean)
            _Publish = value
        End Set
    End Property

    ''' <summary>
    ''' ReadOnly(True) on FileName, Path and DisplayText leaves Publish as the only one of the four
    ''' values a user can change in the property grid.
    ''' </summary>
    <System.ComponentModel.ReadOnly(True)>
    Public Property FileName() As String
        Get
            Return Me._FileName
        End Get
        Set(ByVal value As String)
            Me._FileName = value
        End Set
    End Property

    <System.ComponentModel.ReadOnly(True)>
    Public Property Path() As String
        Get
            Return Me._Path
        End Get
        Set(ByVal value As String)
            Me._Path = value
        End Set
    End Property

    <System.ComponentModel.ReadOnly(True)>
    Public Property DisplayText() As String
        Get
            Return Me._DisplayText
        End Get
        Set(ByVal value As String)
            Me._DisplayText = value
        End Set
    End Property
End Class
''' <summary>
''' Snapshot of the whole project's settings, either created empty by the constructor or filled from
''' FormHome by SetProjectObjects.
''' </summary>
<Serializable()>
Public Class ProjectObjects
    Public SystemSampleCodesDirectory As String
    Public SystemFrameworkDirectory As String
    Public ProjectDatabaseServer As String
    Public ProjectDatabaseName As String
    Public ProjectDatabaseUser As String
    Public ProjectDatabaseUserPassword As String
    Public ProjectDatabasePort As String
    Public ProjectLayouts As List(Of CodeLayout)
    Public ProjectName As String
    Public ProjectDir As String
    Public ProjectDefaultPage As String
    Public LoginRegistrationConfig As ProjectLoginRegistrationConfiguration
    Public SiteAddr As String
    Public ProjectUsersRoles As List(Of Role)
    Public ProjectDatabaseConnectionString As String
    Public ProjectMenuCollection As List(Of ProjectMenuObject)
    Public SystemConfig As SystemConfigurationSettings
    Public ActiveTables As List(Of DBTable)
    Public DashboardPageSections As List(Of PageSectionsComponents)
    Public indexPageSections As List(Of PageSectionsComponents)
    Public DashboardPages As List(Of DashboardPage)
    ''' <summary>
    ''' Gives every string an empty value and every list a new empty list, so callers can add items
    ''' without a null check. ProjectDefaultPage starts as "home", while SystemConfig is left as
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        Me.SystemSampleCodesDirectory = ""
        Me.SystemFrameworkDirectory = ""
        Me.ProjectDatabaseServer = ""
        Me.ProjectDatabaseName = ""
        Me.ProjectDatabaseUser = ""
        Me.ProjectDatabaseUserPassword = ""
        Me.ProjectDatabasePort = ""
        Me.ProjectLayouts = New List(Of CodeLayout)
        Me.ProjectName = ""
        Me.ProjectDir = ""
        Me.ProjectDefaultPage = "home"
        Me.LoginRegistrationConfig = New ProjectLoginRegistrationConfiguration()
        Me.SiteAddr = ""
        Me.ProjectUsersRoles = New List(Of Role)
        Me.ProjectDatabaseConnectionString = ""
        Me.ProjectMenuCollection = New List(Of ProjectMenuObject)
        Me.ActiveTables = New List(Of DBTable)
        Me.DashboardPageSections = New List(Of PageSectionsComponents)
        Me.indexPageSections = New List(Of PageSectionsComponents)
        Me.DashboardPages = New List(Of DashboardPage)
    End Sub
    ''' <summary>
    ''' Copies FormHome's current values into this object. Lists and other reference-type values are
    ''' assigned, not copied, so this object and FormHome share the same instances afterwards and an
    ''' edit made through either is seen by both. SiteAddr and DashboardPageSections are not
    ''' assigned here and keep whatever values they already had.
    ''' </summary>
    Public Sub SetProjectObjects()
        Me.SystemSampleCodesDirectory = FormHome.SystemSampleCodesDirectory
        Me.SystemFrameworkDirectory = FormHome.SystemFrameworkDirectory
        Me.ProjectDatabaseServer = FormHome.ProjectDatabaseServer
        Me.ProjectDatabaseName = FormHome.ProjectDatabaseName
        Me.ProjectDatabaseUser = FormHome.ProjectDatabaseUser
        Me.ProjectDatabaseUserPassword = FormHome.ProjectDatabaseUserPassword
        Me.ProjectDatabasePort = FormHome.ProjectDatabasePort
        Me.ProjectLayouts = FormHome.ProjectLayouts
        Me.ProjectName = FormHome.ProjectName
        Me.ProjectDir = FormHome.ProjectDir
        Me.ProjectDefaultPage = FormHome.ProjectDefaultPage
        Me.LoginRegistrationConfig = FormHome.LoginRegistrationConfig
        Me.ProjectUsersRoles = FormHome.ProjectUsersRoles
        Me.ProjectDatabaseConnectionString = FormHome.ProjectDatabaseConnectionString
        Me.SystemConfig = FormHome.SystemConfig
        Me.ActiveTables = FormHome.ActiveTables
        Me.ProjectMenuCollection = FormHome.ProjectMenuCollection
        Me.DashboardPages = FormHome.DashboardPages
        Me.indexPageSections = FormHome.IndexPageSections
    End Sub
End Class
''' <summary>
''' One dashboard page: its name, the roles listed for it, a linked page name and its sections.
''' </summary>
<Serializable()>
Public Class DashboardPage
    Private _PageSection As List(Of PageSectionsComponents)
    Private _Name As String = ""
    Private _PageUserRoles As List(Of String)
    ''' <summary>
    ''' LinkedPage starts as "home", the same value ProjectObjects uses for its default page.
    ''' </summary>
    Private _LinkedPage As String = "home"

    ''' <summary>
    ''' Hidden from the grid. The constructor does not create this list, so it stays Nothing until
    ''' assigned and callers must check it before iterating.
    ''' </summary>
    <Browsable(False)>
    Public Property PageSection As List(Of PageSectionsComponents)
        Get
            Return _PageSection
        End Get
        Set(value As List(Of PageSectionsComponents))
            _PageSection = value
        End Set
    End Property

    ''' <summary>
    ''' Only the role list is created here; PageSection is left unset.
    ''' </summary>
    Public Sub New(ByVal pagename As String)
        Me.Name = pagename
        Me.PageUserRoles = New List(Of String)
    End Sub
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Public Property PageUserRoles As List(Of String)
        Get
            Return _PageUserRoles
        End Get
        Set(value As List(Of String))
            _PageUserRoles = value
        End Set
    End Property
    Public Property LinkedPage() As String
        Get
            Return _LinkedPage
        End Get
        Set(ByVal value As String)
            _LinkedPage = value
        End Set
    End Property
End Class
''' <summary>
''' A row-like section of a page: Components holds its columns, and the other properties hold the
''' title, CSS classes and identifiers used around them.
''' </summary>
<Serializable()>
Public Class PageSectionsComponents
    Private _Components As List(Of SectionsColumnsComponents)
    Private _SectionHeaderTitle As String = ""
    ''' <summary>
    ''' Defaults are Bootstrap utility class strings; SectionClass may hold several space-separated
    ''' classes.
    ''' </summary>
    Private _SectionClass As String = "pb-2 mb-3 border-bottom"
    Private _ContainerClass As String = "container"
    Private _ColumnsGutterWidth As String = ""
    Private _CompType As String = ""
    Private _RowClass As String = ""
    Private _ID As String = ""
    ''' <summary>
    ''' Creating the column list here means a new section always starts with an empty list, which
    ''' stays in place unless Components is later set to Nothing.
    ''' </summary>
    Public Sub New()
        _Components = New List(Of SectionsColumnsComponents)
    End Sub
    <Browsable(False)>
    Public Property Components As List(Of SectionsColumnsComponents)
        Get
            Return _Components
        End Get
        Set(value As List(Of SectionsColumnsComponents))
            _Components = value
        End Set
    End Property
    Public Property SectionHeaderTitle As String
        Get
            Return _SectionHeaderTitle
        End Get
        Set(value As String)
            _SectionHeaderTitle = value
        End Set
    End Property
    ''' <summary>
    ''' The TypeConverter only supplies the choices shown in the grid; the property itself stores
    ''' any string it is given.
    ''' </summary>
    <TypeConverter(GetType(UtilitiesClassList))>
    <Description("Set Section Classes. You can set multiple classes. Bootrap 4 utilities")>
    Public Property SectionClass As String
        Get
            Return _SectionClass
        End Get
        Set(value As String)
            _SectionClass = value
        End Set
    End Property
    <TypeConverter(GetType(PageContainerLayoutListConverter))>
    <Description("Bootstrap Container Layout Style eg Full Width or Center Page")>
    Public Property ContainerClass As String
        Get
            Return _ContainerClass
        End Get
        Set(value As String)
            _ContainerClass = value
        End Set
    End Property
    ''' <summary>
    ''' Hidden from the grid, so the gutter value can only be set from code.
    ''' </summary>
    <Browsable(False)>
    <Description("The distant between columns")>
    Public Property ColumnsGutterWidth As String
        Get
            Return _ColumnsGutterWidth
        End Get
        Set(value As String)
            _ColumnsGutterWidth = value
        End Set
    End Property
    <Browsable(False)>
    Public Property CompType As String
        Get
            Return _CompType
        End Get
        Set(value As String)
            _CompType = value
        End Set
    End Property
    <TypeConverter(GetType(SectionRowClassList))>
    <Description("Additional classes to row class")>
    Public Property RowClass As String
        Get
            Return _RowClass
        End Get
        Set(value As String)
            _RowClass = value
        End Set
    End Property
    <Browsable(False)>
    Public Property ID As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property
End Class
''' <summary>
''' A column inside a section; ColumnWidth holds its width class and Components holds the items
''' placed in it.
''' </summary>
<Serializable()>
Public Class SectionsColumnsComponents
    Private _ColumnWidth As String = ""
    Private _Components As List(Of DashboardComponents)
    Private _ID As String = ""
    Public Sub New()
        _Components = New List(Of DashboardComponents)
    End Sub
    ''' <summary>
    ''' DisplayName only changes the grid label to ColumnWidthClass; code and serialization still
    ''' use the name ColumnWidth.
    ''' </summary>
    <TypeConverter(GetType(GridColumnList))>
    <DisplayName("ColumnWidthClass")>
    Public Property ColumnWidth As String
        Get
            Return _ColumnWidth
        End Get
        Set(value As String)
            _ColumnWidth = value
        End Set
    End Property
    <Browsable(False)>
    Public Property Components As List(Of DashboardComponents)
        Get
            Return _Components
        End Get
        Set(value As List(Of DashboardComponents))
            _Components = value
        End Set
    End Property
    <Browsable(False)>
    Public Property ID As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property
End Class
''' <summary>
''' Wraps any component object together with a CompType string and an optional tag. Because
''' Component is typed Object, code reading it has to use CompType or a type check to know what to
''' cast it to. When the graph is serialized by a formatter that honours Serializable, the wrapped
''' object must be serializable too.
''' </summary>
<Serializable()>
Public Class DashboardComponents
    Private _Component As Object
    Private _CompType As String
    Private _CompTag As String = ""
    Public Sub New(ByVal comp As Object, ByVal type As String)
        Me.Component = comp
        Me.CompType = type
    End Sub
    Public Property Component As Object
        Get
            Return _Component
        End Get
        Set(value As Object)
            _Component = value
        End Set
    End Property
    Public Property CompType As String
        Get
            Return _CompType
        End Get
        Set(value As String)
            _CompType = value
        End Set
    End Property
    Public Property CompTag As String
        Get
            Return _CompTag
        End Get
        Set(value As String)
            _CompTag = value
        End Set
    End Property
End Class
''' <summary>
''' A count tile for one table: Sql holds the counting query, Title drives the generated Name, and
''' the remaining properties control how the value is shown.
''' </summary>
<Serializable()>
Public Class RecordCountComponent
    Private _title As String = ""
    Private _name As String = ""
    Private _link As String = ""
    Private _style As String = ""
    ''' <summary>
    ''' XCData.Value returns the same text the XCData was built from, so the default icon is simply
    ''' that literal string.
    ''' </summary>
    Private _icon As String = New System.Xml.Linq.XCData("vradicon[extension]vradicon").Value
    ''' <summary>
    ''' Sets Sql first, then Title (which also fills Name), then writes _link directly. For
    ''' tablename "orders" the link is "/orders", and the query that SqlQuery renders starts from
    ''' "SELECT COUNT(*) AS num FROM orders". tablename is inserted into both strings unchanged.
    ''' </summary>
    Public Sub New(ByVal tablename As String, ByVal ftitle As String)
        Me.Sql = New SqlQuery("SELECT COUNT(*) AS num FROM " & tablename, "").ToString
        Me.Title = ftitle
        _link = "/" & tablename
    End Sub
    ''' <summary>
    ''' The auto-implemented properties from here on have no backing field declared above; their
    ''' starting values come only from the initializers shown.
    ''' </summary>
    <Editor(GetType(SqlEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Category("01. Component")>
    <System.ComponentModel.Description("The sql statement for fetching the record count or progress data")>
    Public Property Sql As String
    <Category("01. Component")>
    <System.ComponentModel.Description("Aditional characters in front of the record value example (%, #, $)")>
    Public Property ValuePrefix As String
    <Category("01. Component")>
    <System.ComponentModel.Description("Aditional characters at the end of the record value example (%, #, $)")>
    Public Property ValueSuffix As String
    <Category("01. Component")>
    <TypeConverter(GetType(PageEnterAnimationListConverter))>
    <System.ComponentModel.Description("How the component will be animated when rendered")>
    Public Property AnimateClass As String = "zoomIn"

    ''' <summary>
    ''' ProgressStyle "None" and ProgressMaxValue 100 are the defaults; the max value is the scale
    ''' the record value is shown against.
    ''' </summary>
    <Category("01. Progress")>
    <TypeConverter(GetType(ProgressStyleList))>
    <System.ComponentModel.Description("How the progress bar will be display e.g ()")>
    Property ProgressStyle As String = "None"
    <Category("01. Progress")>
    <System.ComponentModel.Description("Set the max value so the progress bar will display relative to the record value")>
    Property ProgressMaxValue As Double = 100

    <Category("01. Component")>
    <TypeConverter(GetType(RecordcountDisplayStyleList))>
    <System.ComponentModel.Description("Visual display style of the component")>
    Public Property DisplayStyle As String = "Card"
    ''' <summary>
    ''' Setting Title also overwrites Name. The title is passed through FormHome.SanitizeString,
    ''' given the prefix "getcount_" and lowercased, so if SanitizeString returned "New_Orders",
    ''' Name would become "getcount_new_orders". Any Name assigned earlier by code is lost when
    ''' Title changes.
    ''' </summary>
    <Category("01. Component")>
    Public Property Title As String
        Get
            Return _title
        End Get
        Set(value As String)
            _title = value
            Dim xname As String = FormHome.SanitizeString(value)
            _name = "getcount_" & xname
            _name = _name.ToLower
        End Set
    End Property
    <Category("01. Component")>
    Public Property Link As String
        Get
            Return _link
        End Get
        Set(value As String)
            _link = value
        End Set
    End Property
    ''' <summary>
    ''' Hidden from the grid because it is normally derived from Title; a value assigned here
    ''' directly lasts only until Title is next set.
    ''' </summary>
    <Browsable(False)>
    Public Property Name As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property
    <Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Category("01. Component")>
    <System.ComponentModel.Description("Select icon for the component")>
    Public Property Icon As String
        Get
            Return _icon
        End Get
        Set(value As String)
            _icon = value
        End Set
    End Property
    <Category("01. Component")>
    <TypeConverter(GetType(CssVisualClassList))>
    Public Property CssClass As String = "info"
    <Category("01. Component")>
    <System.ComponentModel.DisplayName("Short Description")>
    Public Property Description As String
End Class
''' <summary>
''' Holds a block of custom HTML that is edited in the grid through CustomHtmlEditor.
''' </summary>
<Serializable()>
Public Class CustomHtmlComponent
    Private _code As String = ""
    <Editor(GetType(CustomHtmlEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property CustomCode As String
        Get
            Return _code
        End Get
        Set(value As String)
            _code = value
        End Set
    End Property
    ''' <summary>
    ''' The starting code is read from FormHome.CodeViews under the key "customcomponentviewcode",
    ''' so that entry needs to be loaded before an instance is created.
    ''' </summary>
    Public Sub New()
        _code = CStr(FormHome.CodeViews("customcomponentviewcode"))
    End Sub
End Class
''' <summary>
''' A heading element: its text, its tag name (h3 by default), a CSS class and a hidden name.
''' </summary>
<Serializable()>
Public Class HeaderElementComponent
    Private _Text As String = ""
    Private _Tag As String = "h3"
    Private _Name As String = ""
    Private _CssClass As String = ""
    ''' <summary>
    ''' The name is optional and defaults to an empty string.
    ''' </summary>
    Public Sub New(Optional name As String = "")
        Me.Name = name
    End Sub
    <Editor(GetType(CustomHtmlEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property Text As String
        Get
            Return _Text
        End Get
        Set(value As String)
            _Text = value
        End Set
    End Property
    Public Property Tag As String
        Get
            Return _Tag
        End Get
        Set(value As String)
            _Tag = value
        End Set
    End Property
    <Browsable(False)>
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Public Property CssClass As String
        Get
            Return _CssClass
        End Get
        Set(value As String)
            _CssClass = value
        End Set
    End Property
End Class
''' <summary>
''' Menu style settings: submenu style, side navigation colour, text lightness and position, plus
''' the directory and file paths of the chosen template.
''' </summary>
<Serializable()>
Public Class MenuStyle
    Private _SubMenuStyle As String = "Dropdown"
    Private _SideNavBgColor As String = "bg-primary"
    Private _SideNavTextLight As Boolean = True
    Private _SideNavPosition As String = "Left"
    Private _DirName As String = ""
    Private _Html As String = ""
    Private _Css As String = ""
    Private _Js As String = ""
    Public Property SubMenuStyle As String
        Get
            Return _SubMenuStyle
        End Get
        Set(value As String)
            _SubMenuStyle = value
        End Set
    End Property
    Public Property SideNavBgColor As String
        Get
            Return _SideNavBgColor
        End Get
        Set(value As String)
            _SideNavBgColor = value
        End Set
    End Property
    Public Property SideNavTextLight As Boolean
        Get
            Return _SideNavTextLight
        End Get
        Set(value As Boolean)
            _SideNavTextLight = value
        End Set
    End Property
    Public Property SideNavPosition As String
        Get
            Return _SideNavPosition
        End Get
        Set(value As String)
            _SideNavPosition = value
        End Set
    End Property
    Public Property DirName As String
        Get
            Return _DirName
        End Get
        Set(value As String)
            _DirName = value
        End Set
    End Property
    Public Property Html As String
        Get
            Return _Html
        End Get
        Set(value As String)
            _Html = value
        End Set
    End Property
    Public Property Css As String
        Get
            Return _Css
        End Get
        Set(value As String)
            _Css = value
        End Set
    End Property
    Public Property Js As String
        Get
            Return _Js
        End Get
        Set(value As String)
            _Js = value
        End Set
    End Property
    ''' <summary>
    ''' Points Html and Css at the html.php and css.css files under
    ''' FormHome.SystemComponentDirectory\systemtemplates\menustyles\&lt;dir&gt;; for dir "sidebar"
    ''' that ends in menustyles\sidebar\html.php. Only the paths are stored, not the file contents,
    ''' and Js is left unchanged. DirName is assigned last, so if Path.Combine throws, DirName keeps
    ''' its old value. The error is then shown in a message box and does not reach the caller.
    ''' </summary>
    Public Sub SetMenu(ByVal dir As String)
        Try
            Dim menudir As String = Path.Combine(FormHome.SystemComponentDirectory, "systemtemplates\menustyles\" & dir)

            Me.Html = Path.Combine(menudir, "html.php")
            Me.Css = Path.Combine(menudir, "css.css")

            Me.DirName = dir
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class

''' <summary>
''' Page-level settings: the entry animation, whether the page is included, and the wrapper CSS
''' class.
''' </summary>
<Serializable()>
Public Class MainPageComponent
    Private _PageEnterAnimation As String = "fadeIn"
    Private _IncludePage As Boolean = True
    ''' <summary>
    ''' The field initializer reads FormHome.WrapperClass each time an instance is created, so the
    ''' default follows FormHome's value at that moment rather than a fixed string.
    ''' </summary>
    Private _WrapperClass As String = FormHome.WrapperClass
    Public Sub New(ByVal pagetype As String)
    End Sub
    <Description("Page Animation Class")>
    <TypeConverter(GetType(PageEnterAnimationListConverter))>
    Public Property PageEnterAnimation As String
        Get
            Return _PageEnterAnimation
        End Get
        Set(value As String)
            _PageEnterAnimation = value
        End Set
    End Property
    Public Property IncludePage() As Boolean
        Get
            Return _IncludePage
        End Get
        Set(value As Boolean)
            _IncludePage = value
        End Set
    End Property
    <Description("The Css Class use to wrap the page." & vbCrLf & "You can Combine Multiple classes Example card bg-primary text-white")>
    <TypeConverter(GetType(WrapperClassListConverter))>
    Public Property WrapperClass As String
        Get
            Return _WrapperClass
        End Get
        Set(value As String)
            _WrapperClass = value
        End Set
    End Property
End Class
''' <summary>
''' Settings for a tab or wizard component: nav style, orientation, its TabPage list, and header
''' text and colour.
''' </summary>
<Serializable()>
Public Class TabPageComponent
    Private _NavType As String = "nav-tabs"
    Private _TabOrientation As String = "Horizontal"
    Private _pages As List(Of TabPage)
    ''' <summary>
    ''' DisplayAs, Card and Justfied are hidden from the grid, so only code sets them; DisplayAs
    ''' starts as "TabPage".
    ''' </summary>
    Private _DisplayAs As String = "TabPage"
    Private _Card As Boolean = True
    Private _Justfied As Boolean = False
    Private _WizardStyle As String = "Square"

    Private _HeaderTitle As String = ""
    Private _HeaderSubTitle As String = ""
    ''' <summary>
    ''' On its own this field would start as Color.Empty; the constructor replaces that with
    ''' RoyalBlue.
    ''' </summary>
    Private _ThemeColor As System.Drawing.Color

    <TypeConverter(GetType(TabPageNavType))>
    <Browsable(True)>
    <Description("How the navbar will be displayed")>
    Public Property NavType As String
        Get
            Return _NavType
        End Get
        Set(value As String)
            _NavType = value
        End Set
    End Property
    <TypeConverter(GetType(TabOrientationType))>
    <Description("Display Tab page in vertical or horizontal ")>
    <Browsable(True)>
    Public Property TabOrientation As String
        Get
            Return _TabOrientation
        End Get
        Set(value As String)
            _TabOrientation = value
        End Set
    End Property
    <Browsable(False)>
    Public Property Pages As List(Of TabPage)
        Get
            Return _pages
        End Get
        Set(value As List(Of TabPage))
            _pages = value
        End Set
    End Property
    <Browsable(False)>
    Public Property DisplayAs() As String
        Get
            Return _DisplayAs
        End Get
        Set(ByVal value As String)
            _DisplayAs = value
        End Set
    End Property
    ''' <summary>
    ''' DisplayName only changes the grid label to PlaceInCard; the property itself is still Card.
    ''' </summary>
    <System.ComponentModel.DisplayName("PlaceInCard")>
    <Browsable(False)>
    Public Property Card() As Boolean
        Get
            Return _Card
        End Get
        Set(ByVal value As Boolean)
            _Card = value
        End Set
    End Property
    <Browsable(False)>
    Public Property Justfied() As Boolean
        Get
            Return _Justfied
        End Get
        Set(ByVal value As Boolean)
            _Justfied = value
        End Set
    End Property
    <Description("Display style of the wizard nav bar")>
    <TypeConverter(GetType(WizardStyleList))>
    <Browsable(True)>
    Public Property WizardStyle As String
        Get
            Return _WizardStyle
        End Get
        Set(value As String)
            _WizardStyle = value
        End Set
    End Property
    <Browsable(True)>
    Public Property HeaderTitle As String
        Get
            Return _HeaderTitle
        End Get
        Set(value As String)
            _HeaderTitle = value
        End Set
    End Property
    <Browsable(True)>
    Public Property HeaderSubTitle As String
        Get
            Return _HeaderSubTitle
        End Get
        Set(value As String)
            _HeaderSubTitle = value
        End Set
    End Property
    <Browsable(True)>
    Public Property ThemeColor As Drawing.Color
        Get
            Return _ThemeColor
        End Get
        Set(value As Drawing.Color)
            _ThemeColor = value
        End Set
    End Property
    ''' <summary>
    ''' Creates the page list so Pages is never Nothing for a new instance, and sets the default
    ''' theme colour through the property.
    ''' </summary>
    Public Sub New()
        _pages = New List(Of TabPage)
        Me.ThemeColor = System.Drawing.Color.RoyalBlue
    End Sub
End Class
