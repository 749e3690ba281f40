' Holds the project's login and registration settings and the model of one generated page, the
' ActionPage. The ActionPage constructor builds the page's whole default state in one pass: its
' link, a CSS selector appended to the shared system config, redirect targets, a quoted title, a
' header section and a main section of components, and the layout file. Several properties call
' back into FormHome when set or read: Generate rewrites menu paths, Custom toggles the action
' property panel, and the custom code getters run code generation and cache its result. Clone
' makes a deep copy through binary serialization.
Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Configuration for the Login and registration
''' </summary>
<Serializable()>
Public Class ProjectLoginRegistrationConfiguration
    ''' <summary>
    ''' Each property below only reads or writes its backing field, except PageBackground, whose
    ''' setter changes the value it is given.
    ''' </summary>
    Private _isconfigured As Boolean = False
    Private _usernamefield As String = ""
    Private _passwordfield As String = ""
    Private _emailfield As String = ""
    Private _passwordreset As Boolean = True
    Private _rememberme As Boolean = True
    Private _rolefield As String = ""
    Private _autologin As Boolean = True
    Private _useridfield As String = ""
    Private _logintable As String = ""
    Private _passwordfunction As String = ""
    Private _allowuserregister As Boolean = True
    ''' <summary>
    ''' String choices are stored as display text rather than as an enum, so AuthMethod starts as
    ''' "Username Or Email" and UserActivationMode starts as "Activate Upon Registration".
    ''' </summary>
    Private _authmethod As String = "Username Or Email"
    Private _usecaptcha As Boolean = True
    Private _emailverification As Boolean = False
    Private _useractionmode As String = "Activate Upon Registration"
    Private _registeractionpage As ActionPage
    Private _hascreatedfields As Boolean = False
    ''' <summary>
    ''' This default already has the wrapped CSS form that the PageBackground setter produces, here
    ''' for index-background.jpg.
    ''' </summary>
    Private _pagebackground As String = "background:url(assets/images/index-background.jpg)  fixed no-repeat;"
    ''' <summary>
    ''' XCData.Value returns the text unchanged, so the default is the literal HTML with an embedded
    ''' PHP echo of SITE_NAME; the CDATA wrapper neither escapes nor alters it.
    ''' </summary>
    Private _welcomemsg As String = New XCData("<h1 class=""animated bounceInRight""><?php echo SITE_NAME ?></h1><p  class=""animated bounceInLeft"">Where Dreams Comes to Live.<br /> Advance Your project Developement with PHPRAD </p>").Value

    ''' <summary>
    ''' RegisterActionPage, AccountViewActionPage and AccountEditActionPage start as Nothing, and no
    ''' code in this class creates them.
    ''' </summary>
    Public Property RegisterActionPage As ActionPage
        Get
            Return _registeractionpage
        End Get
        Set(value As ActionPage)
            _registeractionpage = value
        End Set
    End Property

    Public Property AccountViewActionPage As ActionPage
    Public Property AccountEditActionPage As ActionPage
    ''' <summary>
    ''' ExcludeAuthList and PHPRadPseudoFields start as empty lists, so they are non-null on a new
    ''' instance, although their setters can still replace them with Nothing.
    ''' </summary>
    Public Property ExcludeAuthList As New List(Of String)
    Public Property PhotoField As String
    Public Property FormDesignStyle As String

    Public Property UserIDField As String
        Get
            Return _useridfield
        End Get
        Set(value As String)
            _useridfield = value
        End Set
    End Property

    Public Property UserNameField As String
        Get
            Return _usernamefield
        End Get
        Set(value As String)
            _usernamefield = value
        End Set
    End Property

    Public Property AutoLoginRegistration As Boolean
        Get
            Return _autologin
        End Get
        Set(value As Boolean)
            _autologin = value
        End Set
    End Property

    Public Property PasswordField As String
        Get
            Return _passwordfield
        End Get
        Set(value As String)
            _passwordfield = value
        End Set
    End Property

    Public Property EmailField As String
        Get
            Return _emailfield
        End Get
        Set(value As String)
            _emailfield = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False until some caller marks the login settings as configured.
    ''' </summary>
    Public Property isConfigured As Boolean
        Get
            Return _isconfigured
        End Get
        Set(value As Boolean)
            _isconfigured = value
        End Set
    End Property

    Public Property PHPRadPseudoFields As New List(Of String)

    Public Property AuthMethod As String
        Get
            Return _authmethod
        End Get
        Set(value As String)
            _authmethod = value
        End Set
    End Property

    Public Property AllowUserToRegister As Boolean
        Get
            Return _allowuserregister
        End Get
        Set(value As Boolean)
            _allowuserregister = value
        End Set
    End Property

    Public Property EnableEmailVerification As Boolean
        Get
            Return _emailverification
        End Get
        Set(value As Boolean)
            _emailverification = value
        End Set
    End Property

    Public Property UseCaptchaSecurity As Boolean
        Get
            Return _usecaptcha
        End Get
        Set(value As Boolean)
            _usecaptcha = value
        End Set
    End Property

    Public Property UserActivationMode As String
        Get
            Return _useractionmode
        End Get
        Set(value As String)
            _useractionmode = value
        End Set
    End Property

    ''' <summary>
    ''' Password Reset Link
    ''' </summary>
    Public Property PasswordReset As Boolean
        Get
            Return _passwordreset
        End Get
        Set(value As Boolean)
            _passwordreset = value
        End Set
    End Property

    Public Property RemeberMe As Boolean
        Get
            Return _rememberme
        End Get
        Set(value As Boolean)
            _rememberme = value
        End Set
    End Property

    Public Property RoleField As String
        Get
            Return _rolefield
        End Get
        Set(value As String)
            _rolefield = value
        End Set
    End Property

    Public Property LoginTable As String
        Get
            Return _logintable
        End Get
        Set(value As String)
            _logintable = value
        End Set
    End Property

    Public Property PasswordFunction As String
        Get
            Return _passwordfunction
        End Get
        Set(value As String)
            _passwordfunction = value
        End Set
    End Property

    Public Property PageBackground As String
        Get
            Return _pagebackground
        End Get
        Set(value As String)
            ' A non-empty value is taken as an image file name under assets/images and wrapped
            ' into a CSS rule: "bg.jpg" becomes "background:url(assets/images/bg.jpg)  fixed
            ' no-repeat;". An already wrapped rule would be wrapped again, so pass only the file
            ' name. Empty or Nothing (which equals "" in VB) is stored as it is, meaning no
            ' background.
            If value <> "" Then
                _pagebackground = "background:url(assets/images/" & value & ")  fixed no-repeat;"
            Else
                _pagebackground = value
            End If
        End Set
    End Property

    Public Property WelcomeMessage As String
        Get
            Return _welcomemsg
        End Get
        Set(value As String)
            _welcomemsg = value
        End Set
    End Property

    ''' <summary>
    ''' SESSION OR COOKIE
    ''' </summary>
    Public Property SecurityScheme As String = "SESSION"

End Class

''' <summary>
''' Model For Action Pages
''' </summary>
<Serializable()>
Public Class ActionPage
    Implements ICloneable

    ''' <summary>
    ''' The table must be non-null when the constructor runs, because the link, redirects, CSS
    ''' selector, header id and titles are all derived from its Name, Type and DisplayLabel.
    ''' </summary>
    Private _table As DBTable
    Private _name As String
    Private _viewheadertitle As String
    ''' <summary>
    ''' Public field that holds the page kind, such as list, add, edit, view or delete; every check
    ''' on it lowercases it first.
    ''' </summary>
    Public Type As String = ""
    Private _controllercode As String = ""
    Private _customcontrollercode As String = ""
    Private _viewcode As String = ""
    Private _customviewcode As String = ""
    Private _modelcode As String = ""
    Private _customsqltext As String = ""
    Private _viewtemplate As String = ""
    Private _link As String = ""
    Private _iscustom As Boolean = False
    ''' <summary>
    ''' Starts as main_layout.php; the constructor sets it again according to the page type.
    ''' </summary>
    Private _layout As String = "main_layout.php"
    ''' <summary>
    ''' Starts True without going through the Generate setter, so a new page causes no menu or
    ''' button side effects.
    ''' </summary>
    Private _generate As Boolean = True
    Private _listpage As ActionPageListType
    Private _addpage As ActionPageAddType
    Private _editpage As ActionPageEditType
    Private _viewpage As ActionPageViewType
    Private _deletepage As ActionPageDeleteType
    Private _listfields As List(Of ActionListField)
    Private _viewfields As List(Of ActionViewField)
    Private _formfields As List(Of ActionFormField)
    Private _viewcomponents As List(Of PageSectionsComponents)

    ''' <summary>
    ''' Browsable(False) hides a property from designers that honour BrowsableAttribute; in this
    ''' class only Generate, DisplayTitle and Custom lack it.
    ''' </summary>
    <Browsable(False)>
    Public Property isSubViewPage As Boolean = False

    ''' <summary>
    ''' Needs FormHome to be loaded with SystemConfig, CodeSys, CodeViews, phrase texts and
    ''' AppSettings, because each step reads from it. Each construction appends to the shared
    ''' UserCssHelperCode, so building the same page twice appends its selector twice.
    ''' </summary>
    Public Sub New(pagename As String, typename As String, _tb As DBTable)
        _name = pagename
        Type = typename
        _table = _tb
        ' The link is the site address, then the sanitized table name, then a slash and the page
        ' name; the page name is not sanitized.
        _link = My.Forms.FormHome.SystemConfig.SiteAddr & AppFunc.SanitizeStringVariable(Table.Name, "_") & "/" & Name

        ' Delete pages get no CSS. For the other pages, the cssselector template goes through
        ' ReplacePseudoCode with the key "cssname" and "body." followed by the lowercased table
        ' and page names run together. Table Users with page List gives "body.userslist", and the
        ' result is appended to UserCssHelperCode.
        If Type.ToLower <> "delete" Then
            Dim cssCode As String = CStr(My.Forms.FormHome.CodeSys("cssselector"))
            cssCode = My.Forms.FormHome.ReplacePseudoCode(cssCode, "cssname", "body." & (Table.Name & Name).ToLower, False, False)
            My.Forms.FormHome.SystemConfig.UserCssHelperCode &= cssCode
        End If

        ' Lists and sub-page objects are created here; the list, add, edit and view sub-page
        ' objects receive this page, but the delete one does not.
        _listfields = New List(Of ActionListField)
        _viewfields = New List(Of ActionViewField)
        _formfields = New List(Of ActionFormField)
        _listpage = New ActionPageListType(Me)
        _addpage = New ActionPageAddType(Me)
        _editpage = New ActionPageEditType(Me)
        _viewpage = New ActionPageViewType(Me)
        _deletepage = New ActionPageDeleteType()
        ' All three redirect targets default to the table's route as a single-quoted literal, so
        ' table Users gives "'/users'" if sanitizing leaves the name unchanged; the quotes are
        ' part of the stored value.
        _deletepage.RedirectToAfterDelete = "'/" & AppFunc.SanitizeStringVariable(Table.Name.ToLower, "_") & "'"
        _editpage.RedirectToAfterUpdate = "'/" & AppFunc.SanitizeStringVariable(Table.Name.ToLower, "_") & "'"
        _addpage.RedirectToAfterAdd = "'/" & AppFunc.SanitizeStringVariable(Table.Name.ToLower, "_") & "'"
        _viewcomponents = New List(Of PageSectionsComponents)

        ' Lowercased table and page names joined by an underscore, such as "users_list"; it
        ' identifies the header component.
        Dim headerId As String = Table.Name.ToLower & "_" & Name.ToLower
        Dim pageTitleText As String = ""
        ' The title comes from a phrase chosen by type. Add, view and edit phrases have
        ' {TableDisplayLabel} replaced; accountview and accountedit share TXT_account_page_title;
        ' any other type, list and delete included, uses the bare display label.
        If typename.ToLower = "add" Then
            pageTitleText = My.Forms.FormHome.GetPhraseText("TXT_add_page_title").Replace("{TableDisplayLabel}", _tb.DisplayLabel)
        ElseIf typename.ToLower = "view" Then
            If pagename.ToLower = "accountview" Then
                pageTitleText = My.Forms.FormHome.GetPhraseText("TXT_account_page_title")
            Else
                pageTitleText = My.Forms.FormHome.GetPhraseText("TXT_view_page_title").Replace("{TableDisplayLabel}", _tb.DisplayLabel)
            End If
        ElseIf typename.ToLower = "edit" Then
            If pagename.ToLower = "accountedit" Then
                pageTitleText = My.Forms.FormHome.GetPhraseText("TXT_account_page_title")
            Else
                pageTitleText = My.Forms.FormHome.GetPhraseText("TXT_edit_page_title").Replace("{TableDisplayLabel}", _tb.DisplayLabel)
            End If
        Else
            pageTitleText = _tb.DisplayLabel
        End If
        ' Stored inside single quotes, so a list page for display label Users gets "'Users'".
        PageTitle = "'" & pageTitleText & "'"

        ' Header widths follow a 12-column grid. UserRegister splits 6 and 6 between the title and
        ' the login HTML; a full list page uses 4 for the title, 3 for the add button and 5 for
        ' search; every other page gives the title all 12.
        Dim headerSection As New PageSectionsComponents()
        headerSection.ID = "header"
        headerSection.SectionClass = My.Forms.FormHome.PageHeaderClass

        Dim titleColumn As New SectionsColumnsComponents()
        Dim headerComponent As New HeaderElementComponent(headerId)

        ' This is an exact, case-sensitive match on the page name, unlike the lowercased checks
        ' elsewhere; the register page's heading is the registration phrase itself, not the
        ' pagetitle binding.
        If Name = "UserRegister" Then
            titleColumn.ColumnWidth = "col-sm-6"
            Dim loginColumn As New SectionsColumnsComponents()
            loginColumn.ColumnWidth = "col-sm-6"
            Dim loginHtml As New CustomHtmlComponent()
            loginHtml.CustomCode = CStr(My.Forms.FormHome.CodeViews("registerpagelogincomponent"))
            headerComponent.Text = My.Forms.FormHome.GetPhraseText("TXT_registration_page_title")
            headerComponent.CssClass = "record-title"
            Dim headerDashboard As New DashboardComponents(headerComponent, "Header")
            titleColumn.Components.Add(headerDashboard)
            Dim loginDashboard As New DashboardComponents(loginHtml, "CustomView")
            loginColumn.Components.Add(loginDashboard)
            headerSection.Components.Add(titleColumn)
            headerSection.Components.Add(loginColumn)
        Else
            If typename.ToLower = "list" Then
                titleColumn.ColumnWidth = "col-sm-4"
            Else
                titleColumn.ColumnWidth = "col-12"
            End If
            ' The heading shows the page's pagetitle prop, so it follows the page's PageTitle.
            headerComponent.Text = "{{ pagetitle }}"
            headerComponent.CssClass = "record-title"
            Dim titleDashboard As New DashboardComponents(headerComponent, "Header")
            titleColumn.Components.Add(titleDashboard)
            headerSection.Components.Add(titleColumn)
        End If

        If typename.ToLower = "list" Then
            ' The add button is added only when the table's Type contains "table". A list over
            ' another source kind gets 4 plus 5 columns, and a customview gets only the 4-column
            ' title.
            If Table.Type.ToLower.Contains("table") Then
                Dim addColumn As New SectionsColumnsComponents()
                addColumn.ColumnWidth = "col-sm-3"
                Dim addButton As New ButtonComponent()
                addButton.Icon = "vradicon[add]vradicon"
                addButton.ButtonClass = "btn btn-primary btn-block"
                addButton.Text = My.Forms.FormHome.GetPhraseText("TXT_add_page_title").Replace("{TableDisplayLabel}", _tb.DisplayLabel)
                ' The button links to the sanitized table name plus "/add" and opens as a modal
                ' when AppSettings.ModalAdd is set.
                addButton.LinkPath = AppFunc.SanitizeStringVariable(Table.Name, "_") & "/add"
                addButton.OpenAsModal = My.Forms.FormHome.AppSettings.ModalAdd
                addButton.IncludeIfAddbutton = True
                Dim addDashboard As New DashboardComponents(addButton, "Button")
                addColumn.Components.Add(addDashboard)
                headerSection.Components.Add(addColumn)
            End If

            If Table.Type.ToLower <> "customview" Then
                Dim searchColumn As New SectionsColumnsComponents()
                searchColumn.ColumnWidth = "col-sm-5"
                searchColumn.ID = "search"
                Dim searchField As New SearchComponent()
                searchField.Placeholder = My.Forms.FormHome.GetPhraseText("TXT_search")
                Dim searchDashboard As New DashboardComponents(searchField, "SearchField")
                searchColumn.Components.Add(searchDashboard)
                headerSection.Components.Add(searchColumn)
            End If
        End If

        _viewcomponents.Add(headerSection)

        ' The main section is added second, so _viewcomponents.Last below refers to it; anything
        ' added between the two Add calls would receive the main column instead.
        Dim mainSection As New PageSectionsComponents()
        mainSection.ID = "main"
        _viewcomponents.Add(mainSection)

        ' A single MainPageComponent for the page type fills the main column; add and edit pages
        ' narrow it to col-md-7, and other types leave the width unset.
        Dim mainDashboard As New DashboardComponents(New MainPageComponent(typename), "MainPage")
        Dim mainColumn As New SectionsColumnsComponents()
        If typename.ToLower = "edit" Or typename.ToLower = "add" Then
            mainColumn.ColumnWidth = "col-md-7"
        End If
        mainColumn.Components.Add(mainDashboard)
        _viewcomponents.Last.Components.Add(mainColumn)

        ' Add and edit pages use form_layout.php; every other type uses main_layout.php.
        If typename.ToLower = "add" Then
            _layout = "form_layout.php"
        ElseIf typename.ToLower = "edit" Then
            _layout = "form_layout.php"
        Else
            _layout = "main_layout.php"
        End If
    End Sub

    ''' <summary>
    ''' Deep copy made by round-tripping through BinaryFormatter, so the copy owns new instances of
    ''' every reachable object, including the table, the field lists, the sub-page objects and the
    ''' component tree. Every type in that graph must be serializable or Serialize throws. No
    ''' constructor runs for the copy, so no CSS is appended again.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim bf As Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim ms As New MemoryStream()
        bf = New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        bf.Serialize(ms, Me)
        ' Rewinds to the start, because Deserialize reads from the current position, which is at
        ' the end after Serialize.
        ms.Seek(0, SeekOrigin.Begin)
        Return bf.Deserialize(ms)
    End Function

    <Browsable(False)>
    Public Property FilterQueryStatement As String = ""

    <Browsable(False)>
    Public Property VueDataObjects As New List(Of LabelValue)

    <Browsable(False)>
    Public Property VueComponentMixins As New List(Of String)

    <Description("Page Document Title"), Category("01. Page Design"), Browsable(False)>
    Public Property PageTitle As String = ""

    <Category("01. Page Design"), Description("Page Document Title"), Browsable(False)>
    Public Property PageDescription As String = ""

    <Browsable(False)>
    Public Property ListFields As List(Of ActionListField)
        Get
            Return _listfields
        End Get
        Set(value As List(Of ActionListField))
            _listfields = value
        End Set
    End Property

    <Browsable(False)>
    Public Property ViewFields As List(Of ActionViewField)
        Get
            Return _viewfields
        End Get
        Set(value As List(Of ActionViewField))
            _viewfields = value
        End Set
    End Property

    <Browsable(False)>
    Public Property FormFields As List(Of ActionFormField)
        Get
            Return _formfields
        End Get
        Set(value As List(Of ActionFormField))
            _formfields = value
        End Set
    End Property

    <Browsable(False)>
    Public Property ViewComponents As List(Of PageSectionsComponents)
        Get
            Return _viewcomponents
        End Get
        Set(value As List(Of PageSectionsComponents))
            _viewcomponents = value
        End Set
    End Property

    ''' <summary>
    ''' Properties for List type page
    ''' </summary>
    <Category("01. General"), Browsable(False)>
    Public Property ListPageProperty As ActionPageListType
        Get
            Return _listpage
        End Get
        Set(value As ActionPageListType)
            _listpage = value
        End Set
    End Property

    ''' <summary>
    ''' Page layout for template
    ''' </summary>
    <Category("01. General"), Browsable(False)>
    Public Property Layout As String
        Get
            Return _layout
        End Get
        Set(value As String)
            _layout = value
        End Set
    End Property

    ''' <summary>
    ''' Properties for add page type
    ''' </summary>
    <Browsable(False)>
    Public Property AddPageProperty As ActionPageAddType
        Get
            Return _addpage
        End Get
        Set(value As ActionPageAddType)
            _addpage = value
        End Set
    End Property

    ''' <summary>
    ''' Properties for edit page type
    ''' </summary>
    <Browsable(False)>
    Public Property EditPageProperty As ActionPageEditType
        Get
            Return _editpage
        End Get
        Set(value As ActionPageEditType)
            _editpage = value
        End Set
    End Property

    <Browsable(False)>
    Public Property ViewPageProperty As ActionPageViewType
        Get
            Return _viewpage
        End Get
        Set(value As ActionPageViewType)
            _viewpage = value
        End Set
    End Property

    ''' <summary>
    ''' Properties for Delete page type
    ''' </summary>
    <Browsable(False)>
    Public Property DeletePageProperty As ActionPageDeleteType
        Get
            Return _deletepage
        End Get
        Set(value As ActionPageDeleteType)
            _deletepage = value
        End Set
    End Property

    ''' <summary>
    ''' Generate Option
    ''' </summary>
    Public Property Generate As Boolean
        Get
            Return _generate
        End Get
        Set(value As Boolean)
            ' When a list page is switched off, the first menu entry whose path begins with
            ' the table name is redirected to table/add; switching it on reverses this. The
            ' path must equal the table name or continue with a slash after it.
            If Not value Then
                If Type.ToLower = "list" Then
                    Dim menuItem As ProjectMenu = My.Forms.FormHome.ProjectMenuList.FirstOrDefault(Function(k) k.path.ToLower = Table.Name.ToLower OrElse k.path.ToLower.StartsWith(Table.Name.ToLower & "/"))
                    ' If no menu entry matches, the menu is left untouched and only the buttons
                    ' and the flag change.
                    If Not IsNothing(menuItem) Then
                        menuItem.path = Table.Name.ToLower & "/add"
                    End If
                End If
                ' The list-page buttons are updated with the lowercased type and the new state on
                ' every assignment, even an unchanged one, before _generate is stored.
                My.Forms.FormHome.SetActiveListPageButtons(Type.ToLower, False)
            Else
                If Type.ToLower = "list" Then
                    ' Re-enabling matches any path that starts with the lowercased table name plus
                    ' "/add"; for table Users, "users/add" goes back to "users". Only the first
                    ' match changes.
                    Dim menuItem As ProjectMenu = My.Forms.FormHome.ProjectMenuList.FirstOrDefault(Function(k) k.path.ToLower.StartsWith(Table.Name.ToLower & "/add"))
                    If Not IsNothing(menuItem) Then
                        menuItem.path = Table.Name.ToLower
                    End If
                End If
                My.Forms.FormHome.SetActiveListPageButtons(Type.ToLower, True)
            End If
            _generate = value
        End Set
    End Property

    ''' <summary>
    ''' Name of  the page should be sanitized
    ''' </summary>
    <Browsable(False), [ReadOnly](True)>
    Public Property Name As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    <DisplayName("Page")>
    Public ReadOnly Property DisplayTitle As String
        Get
            ' Appends " Page" to the stored name, so a page named list shows as "list Page".
            Return Name & " Page"
        End Get
    End Property

    <Browsable(False)>
    Public Property CustomSqlText As String
        Get
            Return _customsqltext
        End Get
        Set(value As String)
            _customsqltext = value
        End Set
    End Property

    ''' <summary>
    ''' Page link generated
    ''' </summary>
    <Browsable(False)>
    Public Property Link As String
        Get
            Return _link
        End Get
        Set(value As String)
            _link = value
        End Set
    End Property

    ''' <summary>
    ''' Custom PHP CONTROLLER Code to put in php page
    ''' </summary>
    <Browsable(False)>
    Public Property ControllerCode As String
        Get
            Return _controllercode
        End Get
        Set(value As String)
            _controllercode = value
        End Set
    End Property

    ''' <summary>
    ''' Custom controller code
    ''' </summary>
    <Browsable(False)>
    Public Property CustomControllerCode As String
        Get
            ' When the custom controller code is empty, GenerateCode runs only if ControllerCode
            ' is also empty, then ControllerCode is copied in. Later reads return this copy even
            ' if ControllerCode changes; assigning "" makes the next read copy it again.
            If _customcontrollercode = "" Then
                If ControllerCode = "" Then
                    My.Forms.FormHome.GenerateCode(Me)
                End If
                _customcontrollercode = ControllerCode
            End If
            Return _customcontrollercode
        End Get
        Set(value As String)
            _customcontrollercode = value
        End Set
    End Property

    ''' <summary>
    ''' Custom html code 
    ''' used as page content
    ''' </summary>
    <Browsable(False)>
    Public Property CustomViewCode As String
        Get
            ' Unlike the controller getter, this calls GenerateCode whenever the custom view code
            ' is empty, whatever ViewCode holds, then caches ViewCode passed through IndentXML, so
            ' a plain read can regenerate code.
            If _customviewcode = "" Then
                My.Forms.FormHome.GenerateCode(Me)
                _customviewcode = My.Forms.FormHome.IndentXML(ViewCode)
            End If
            Return _customviewcode
        End Get
        Set(value As String)
            _customviewcode = value
        End Set
    End Property

    ''' <summary>
    ''' Code generated from getngenerate
    ''' </summary>
    <Browsable(False)>
    Public Property ViewCode As String
        Get
            Return _viewcode
        End Get
        Set(value As String)
            _viewcode = value
        End Set
    End Property

    ''' <summary>
    ''' generated model code
    ''' </summary>
    <Browsable(False)>
    Public Property ModelCode As String
        Get
            Return _modelcode
        End Get
        Set(value As String)
            _modelcode = value
        End Set
    End Property

    ''' <summary>
    ''' Table which page is associated
    ''' </summary>
    <[ReadOnly](True), Browsable(False)>
    Public Property Table As DBTable
        Get
            Return _table
        End Get
        Set(value As DBTable)
            _table = value
        End Set
    End Property

    <Browsable(False)>
    Public Property VueComponentScript As String

    <Browsable(False)>
    Public Property VueAllComponentCode As String

    <Browsable(False)>
    Public Property VueComponentCss As String = ""

    Public Property Custom As Boolean
        Get
            Return _iscustom
        End Get
        Set(value As Boolean)
            If value Then
                ' Type, like the account and register names, is compared in lower case.
                ' Refused pages show a message and stay non-custom.
                If Type.ToLower = "delete" Then
                    MsgBox("Delete pages cannot be edited manually.", MsgBoxStyle.Information, "PHPRad Auto Generated Pages")
                    _iscustom = False
                ElseIf Name.ToLower = "accountview" Then
                    MsgBox("User Account View page cannot be edited manually.", MsgBoxStyle.Information, "PHPRad Auto Generated Pages")
                    _iscustom = False
                ElseIf Name.ToLower = "accountedit" Then
                    MsgBox("User Account Edit page cannot be edited manually.", MsgBoxStyle.Information, "PHPRad Auto Generated Pages")
                    _iscustom = False
                ElseIf Name.ToLower = "userregister" Then
                    MsgBox("User register page cannot be edited manually.", MsgBoxStyle.Information, "PHPRad Auto Generated Pages")
                    _iscustom = False
                Else
                    ' Only an accepted custom page calls SetActiveActionProperties(False); refused
                    ' pages call neither variant, and every False assignment calls it with True,
                    ' even for a page that was never custom.
                    _iscustom = value
                    My.Forms.FormHome.SetActiveActionProperties(False)
                End If
            Else
                _iscustom = value
                My.Forms.FormHome.SetActiveActionProperties(True)
            End If
        End Set
    End Property

End Class
