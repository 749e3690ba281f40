' Defines the settings objects that a PropertyGrid edits for a project, and the editors and
' drop-down converters that grid uses. Attributes drive the grid: Browsable(False) hides a member,
' Category and Description group and label it, Editor opens a custom dialog, and a TypeConverter
' supplies a list of choices. Several SystemConfigurationSettings properties store nothing
' locally. They read and write shared state on FormHome (ProjectName, ProjectDir,
' IsProjectPublished), so editing them changes the open project at once. JoinTableModel's
' parameterless constructor must run before its Table editor is used, because it fills the shared
' ListboxEditor.dsource list that the editor draws from.
Imports System.ComponentModel

<Serializable()> Public Class SystemConfigurationSettings
    Private _sitename As String = ""
    Private _siteaddr As String = ""
    Private _sitelogo As String = ""
    ''' <summary>
    ''' Backs AppID; the constructor gives it a value, so it is only empty if later set to "".
    ''' </summary>
    Private _siteid As String = ""
    Private _sitecompany As String = ""
    Private _metakeywords As String = ""
    Private _metasiteauthor As String = ""
    Private _metadescription As String = ""
    Private _metaviewport As String = ""
    Private _favicon As String = ""


    Private _templateinfo As TemplateDirInfo
    Private _ProjectVersion As String = ""
    ''' <summary>
    ''' The constructor assigns "Home" again, so a new object starts with this page either way.
    ''' </summary>
    Private _DefaultPage As String = "Home"
    Private _PublishProjectFilesList As List(Of ProjectFilePublish)

    ''' <summary>
    ''' Color is a structure, so this starts as Color.Empty until MetaThemeColor is assigned.
    ''' </summary>
    Private _MetaThemeColor As Color
    Public Sub New()
        ' AppID is the md5 result of the current tick count, so the id is derived from the moment
        ' the settings object is constructed.
        _siteid = md5(DateTime.Now.Ticks.ToString())
        ' The publish list starts empty rather than Nothing, so callers can add to it without a
        ' null check.
        PublishProjectFilesList = New List(Of ProjectFilePublish)
        ' Records the running application's version at construction; a later assignment replaces
        ' it.
        ProjectVersion = FormHome.AppVersion
        DefaultPage = "Home"

    End Sub
    ''' <summary>
    ''' Hidden from the grid but still a public, settable member.
    ''' </summary>
    <Browsable(False)>
    Public Property ProjectVersion As String
        Get
            Return _ProjectVersion
        End Get
        Set(value As String)
            _ProjectVersion = value
        End Set
    End Property
    Public Property DefaultPage As String
        Get
            Return _DefaultPage
        End Get
        Set(value As String)
            _DefaultPage = value
        End Set
    End Property
    <Browsable(False)>
    Public Property PublishProjectFilesList As List(Of ProjectFilePublish)
        Get
            Return _PublishProjectFilesList
        End Get
        Set(value As List(Of ProjectFilePublish))
            _PublishProjectFilesList = value
        End Set
    End Property
    <Browsable(False)>
    Public Property UploadPlatform As String = "local"
    ''' <summary>
    ''' Shows a "..." button in the grid that opens EmailSettingsEditor instead of expanding the
    ''' object inline.
    ''' </summary>
    <Editor(GetType(EmailSettingsEditor), GetType(Drawing.Design.UITypeEditor))>
    Public Property EmailSettings As EmailConfigurationSettings = New EmailConfigurationSettings
    <Browsable(False)>
    Public Property CloudinarySettings As CloudinaryConfigurationSettings = New CloudinaryConfigurationSettings
    <Browsable(False)>
    Public Property AmazonSettings As EmailConfigurationSettings = New EmailConfigurationSettings
    <Browsable(False)>
    Public Property SelectedMenuStyle As MenuStyle = New MenuStyle()
    <Browsable(False)>
    Public Property UserCssHelperCode As String = ""

    ''' <summary>
    ''' Nothing is stored in this object; get and set go straight to FormHome.ProjectName, so a
    ''' rename in the grid changes the shared project name immediately.
    ''' </summary>
    <Description("The Name of your System")>
    <CategoryAttribute("01. System Info")>
    Public Property SiteName As String
        Get
            Return FormHome.ProjectName
        End Get
        Set(value As String)
            FormHome.ProjectName = value
        End Set
    End Property

    <Description("The Site Address")>
    <CategoryAttribute("01. System Info")>
    Public Property SiteAddr As String
        Get
            If _siteaddr = "" Then
                Return "http://localhost/" & IO.Path.GetFileName(FormHome.ProjectDir)
            Else
                Return _siteaddr
            End If

        End Get
        Set(value As String)
            _siteaddr = value
        End Set
    End Property
    ''' <summary>
    ''' ReadOnly(True) only greys the value out in the grid; code can still assign it through the
    ''' setter.
    ''' </summary>
    <Description("The Site APP ID")>
    <CategoryAttribute("01. System Info")>
    <[ReadOnly](True)>
    Public Property AppID As String
        Get
            Return _siteid
        End Get
        Set(value As String)
            _siteid = value
        End Set
    End Property

    <Browsable(False)>
    Public Property PromptOnDirectoryChange As Boolean = True
    <Description("The Computed Web Address of the System")>
    <CategoryAttribute("01. System Info")>
    <DisplayName("Project Directory")>
    Public Property SystemLocation As String
        Get
            Return FormHome.ProjectDir
        End Get
        Set(value As String)
            ' An existing folder with prompting on asks first, and answering No leaves ProjectDir
            ' unchanged. An existing folder with prompting off, or a path that does not exist yet,
            ' is accepted without asking. Each accepted change clears IsProjectPublished.
            If My.Computer.FileSystem.DirectoryExists(value) Then

                If PromptOnDirectoryChange = True Then
                    If MsgBox("The Folder Already Exits Would Like to Overwrite Its' Content When Project Is Published", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        FormHome.ProjectDir = value
                        FormHome.IsProjectPublished = False
                    End If
                Else
                    FormHome.ProjectDir = value
                    FormHome.IsProjectPublished = False

                End If
            Else
                FormHome.ProjectDir = value
                FormHome.IsProjectPublished = False

            End If
            ' Runs whatever the outcome above, so suppression never lasts past one assignment.
            PromptOnDirectoryChange = True

        End Set
    End Property

    ''' <summary>
    ''' Carries a category and description but stays hidden from the grid because of
    ''' Browsable(False).
    ''' </summary>
    <Description("Use CDN when necessary to deliver system files such as css , javascript")>
    <CategoryAttribute("02. System Files")>
    <Browsable(False)>
    Public Property UseCDN As Boolean = False
    <Description("Publish production ready project. Please note: Errors and warnings are disabled in production")>
    <CategoryAttribute("02. System Files")>
    <Browsable(True)>
    Public Property PublishToProduction As Boolean = False
    ''' <summary>
    ''' Holds the full path the image dialog returns; it starts as "" so the editor receives a
    ''' non-null value.
    ''' </summary>
    <Description("Select your project logo")>
    <DisplayName("Project Favicon")>
    <Editor(GetType(FilteredImageFileNameEditor), GetType(Drawing.Design.UITypeEditor))>
    <CategoryAttribute("02. System Files")>
    Public Property Favicon As String
        Get
            Return _favicon
        End Get
        Set(value As String)
            _favicon = value
        End Set
    End Property

    <Description("Select your project logo")>
    <DisplayName("Project Logo")>
    <Editor(GetType(FilteredImageFileNameEditor), GetType(Drawing.Design.UITypeEditor))>
    <CategoryAttribute("02. System Files")>
    Public Property SiteLogo As String
        Get
            Return _sitelogo
        End Get
        Set(value As String)
            _sitelogo = value
        End Set
    End Property

    <Description("Your Site Keywords")>
    <CategoryAttribute("02. Meta Information")>
    <DesignOnly(True)>
    Public Property MetaKeyWords As String
        Get
            Return _metakeywords
        End Get
        Set(value As String)
            _metakeywords = value
        End Set
    End Property

    <Description("The Developer of the Site")>
    <CategoryAttribute("02. Meta Information")>
    Public Property MetaSiteAuthor As String
        Get
            Return _metasiteauthor
        End Get
        Set(value As String)
            _metasiteauthor = value
        End Set
    End Property

    <Description("Site Description")>
    <CategoryAttribute("02. Meta Information")>
    Public Property MetaDescription As String
        Get
            Return _metadescription
        End Get
        Set(value As String)
            _metadescription = value
        End Set
    End Property

    <Description("Mobile Responsive Behavior")>
    <CategoryAttribute("02. Meta Information")>
    Public Property MetaViewPort As String
        Get
            ' Reading an empty field yields the standard responsive viewport, so this property
            ' never returns "".
            If _metaviewport = "" Then
                Return "width=device-width, initial-scale=1.0"
            Else
                Return _metaviewport
            End If
        End Get
        Set(value As String)
            ' Assigning "" stores the default instead, so clearing the field in the grid restores
            ' the standard viewport.
            If value = "" Then
                _metaviewport = "width=device-width, initial-scale=1.0"
            Else
                _metaviewport = value
            End If
        End Set
    End Property
    <Browsable(False)>
    Public Property DatabasePort As String = ""
    ''' <summary>
    ''' With no Browsable or Category attributes, these two appear in the grid's default (Misc)
    ''' group.
    ''' </summary>
    Public Property DatabaseCharSet As String = "utf8"
    Public Property PageEnconding As String = "UTF-8"

    <Description("Just For Mobile Theme Color")>
    <CategoryAttribute("02. Meta Information")>
    Public Property MetaThemeColor As Color
        Get
            Return _MetaThemeColor
        End Get
        Set(value As Color)
            _MetaThemeColor = value
        End Set
    End Property
    <Browsable(False)>
    Public Property ConnectionString As String = ""

    <Browsable(False)>
    Public Property InverseNavbar As Boolean
    <Browsable(False)>
    Public Property DatabaseType As String = "MYSQL"
    <Browsable(False)>
    Public Property IconPack As String = "mi"
    <Browsable(False)>
    Public Property Framework As String = "Boostrap-4"

    ''' <summary>
    ''' These language options have no attributes, so they also appear in the default group.
    ''' </summary>
    Public Property AllowUserChangeLanguage As Boolean = True
    Public Property EnableMultiLanguage As Boolean = False
    Public Property DefaultLanguage As String = "English"

    ''' <summary>
    ''' Left as Nothing by the constructor; code must assign it before reading its paths.
    ''' </summary>
    <Browsable(False)>
    Public Property TemplateInfo As TemplateDirInfo
        Get
            Return _templateinfo
        End Get
        Set(value As TemplateDirInfo)
            _templateinfo = value
        End Set
    End Property
End Class

''' <summary>
''' Pairs a template folder with a stylesheet path and keeps the navbar look chosen for that
''' template.
''' </summary>
<Serializable()> Public Class TemplateDirInfo
    Private _name As String = ""

    Private _templatepath As String = ""
    Private _csspath As String = ""
    ''' <summary>
    ''' Navbar starts with the "Primary" variant and light text.
    ''' </summary>
    Private _NavbarVariant As String = "Primary"
    Private _NavbarLightText As Boolean = True
    Public Sub New(templatepath As String, csspath As String)
        _templatepath = templatepath
        _csspath = csspath
        ' The name comes from the stylesheet file: "C:\t\flatly.css" gives "flatly".
        _name = IO.Path.GetFileNameWithoutExtension(csspath)

    End Sub
    <[ReadOnly](True)>
    Public Property Name As String
        Get
            ' Proper case is applied only on read, so "dark blue" is stored as set but shown as
            ' "Dark Blue".
            Return StrConv(_name, VbStrConv.ProperCase)
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    Public Property NavbarVariant As String
        Get
            Return _NavbarVariant
        End Get
        Set(value As String)
            _NavbarVariant = value
        End Set
    End Property
    Public Property NavbarLightText As Boolean
        Get
            Return _NavbarLightText
        End Get
        Set(value As Boolean)
            _NavbarLightText = value
        End Set
    End Property
    <Browsable(False)>
    Public Property CssPath As String
        Get
            Return _csspath
        End Get
        Set(value As String)
            _csspath = value
        End Set
    End Property
    <Browsable(False)>
    Public Property TemplatePath As String
        Get
            Return _templatepath
        End Get
        Set(value As String)
            _templatepath = value
        End Set
    End Property
End Class

''' <summary>
''' Describes one table joined to a query; Table is picked from a list of the active tables.
''' </summary>
<Serializable()> Public Class JoinTableModel
    Private _tablename As String = ""
    Private _tablefields As String = ""
    Private _joincondition As String = ""
    Public Sub New()
        _tablename = ""
        _tablefields = ""
        _joincondition = ""
        ' Clears and refills the shared dsource with the names of FormHome.ActiveTables. Table's
        ' drop-down therefore shows the tables present when the latest model was created, and each
        ' new instance replaces the list for every other user of ListboxEditor.
        ListboxEditor.dsource.Clear()
        For Each T As DBTable In FormHome.ActiveTables
            ListboxEditor.dsource.Add(T.Name)
        Next


    End Sub
    ''' <summary>
    ''' This constructor leaves ListboxEditor.dsource as it is, so the list may reflect an earlier
    ''' set of tables.
    ''' </summary>
    Public Sub New(tname As String, Optional tfields As String = "", Optional tcond As String = "")
        _tablename = tname
        _tablefields = tfields
        _joincondition = tcond
    End Sub
    ''' <summary>
    ''' JoinType, LeftField and RightField are auto-properties that start as Nothing.
    ''' </summary>
    <Description("Join Condition")>
    <CategoryAttribute("01")>
    Public Property JoinType As String

    <Editor(GetType(ListboxEditor), GetType(Drawing.Design.UITypeEditor))>
    <Description("Select The Table Name")>
    <CategoryAttribute("01")>
    Public Property Table As String
        Get
            Return _tablename
        End Get
        Set(value As String)
            _tablename = value
        End Set
    End Property
    <Description("Join Condition")>
    <CategoryAttribute("01")>
    Public Property LeftField As String
    <Description("Join Condition")>
    <CategoryAttribute("01")>
    Public Property RightField As String
End Class

<Serializable()> Public Class RecordDetailRelation
    Public Overrides Function ToString() As String
        ' VB string comparison treats Nothing as "", so a property set to Nothing also counts as
        ' unset. Every part must be filled before the relation text is produced.
        If MasterTable <> "" And MasterField <> "" And
         DetailTable <> "" And DetailFieldName <> "" Then

            ' For example, users/id with orders/user_id shows as "users . id = orders . user_id".
            Return MasterTable + " . " + MasterField + " = " + DetailTable + " . " + DetailFieldName
        End If
        Return "Set Relation"
    End Function
    ''' <summary>
    ''' Sets only the master side; the detail table and field stay "" until assigned, so ToString
    ''' shows "Set Relation".
    ''' </summary>
    Public Sub New(MTable As String, Mfield As String)
        MasterTable = MTable
        MasterField = Mfield
    End Sub
    Public Property MasterTable As String = ""
    Public Property MasterField As String = ""
    Public Property DetailTable As String = ""
    Public Property DetailFieldName As String = ""
    Public Property RecordDisplayText As String = "--RecordValue--"
    ''' <summary>
    ''' Both display properties use the same converter, so the grid offers Modal, Inline and
    ''' PageView for each.
    ''' </summary>
    <TypeConverter(GetType(MasterDetailDisplayList))>
    Public Property DetailDisplayStyle As String = "Modal"
    <TypeConverter(GetType(MasterDetailDisplayList))>
    Public Property DetailPage As String = "View"
End Class


''' <summary>
''' Grid editor that picks an image file through an open-file dialog and stores its path.
''' </summary>
Friend Class FilteredImageFileNameEditor : Inherits Drawing.Design.UITypeEditor
    Private ofd As OpenFileDialog = New OpenFileDialog()

    Public Overrides Function GetEditStyle(
      ByVal context As ITypeDescriptorContext) _
      As Drawing.Design.UITypeEditorEditStyle
        ' Modal style makes the grid show a "..." button that calls EditValue.
        Return Drawing.Design.UITypeEditorEditStyle.Modal
    End Function

    Public Overrides Function EditValue(
      ByVal context As ITypeDescriptorContext,
      ByVal provider As IServiceProvider,
      ByVal value As Object) As Object

        ' A fresh dialog on each edit; the current value must be non-null because ToString is
        ' called on it to preselect the file.
        Dim ofd As New OpenFileDialog()
        ofd.FileName = value.ToString()
        ofd.Filter = "Image Files(*.ICO;*.JPG;*.GIF;*.SVG;*.PNG)|*.BMP;*.JPG;*.GIF;*.PNG;*.SVG;*.JPEG;*.ICO"

        If ofd.ShowDialog() = DialogResult.OK Then
            Return ofd.FileName
        End If
        ' On Cancel, the base UITypeEditor implementation returns the value unchanged, so the
        ' property keeps its old path.
        Return MyBase.EditValue(context, provider, value)
    End Function

End Class
''' <summary>
''' Supplies the fixed choices for master/detail display; an exclusive list makes the grid a
''' drop-down with no free typing.
''' </summary>
Public Class MasterDetailDisplayList
    Inherits StringConverter

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Function GetStandardValuesSupported(
      ByVal context As ITypeDescriptorContext) _
      As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(
      ByVal context As ITypeDescriptorContext) _
      As TypeConverter.StandardValuesCollection
        Dim values As String()
        ' New String(2) has upper bound 2, so it holds three entries, indices 0 to 2.
        values = New String(2) {}
        values(0) = "Modal"
        values(1) = "Inline"
        values(2) = "PageView"
        Return New TypeConverter.StandardValuesCollection(values)
    End Function

    Public Overrides Function GetStandardValuesExclusive(
      ByVal context As ITypeDescriptorContext) _
      As Boolean
        Return True
    End Function
End Class

''' <summary>
''' Offers ":ActiveUser.&lt;field&gt;" bindings for each field of the login table, but only on an
''' "add" page (case-insensitive) once login is configured. For example, fields id and email give
''' ":ActiveUser.id" and ":ActiveUser.email".
''' </summary>
Public Class FormControlDefaultValueBind
    Inherits StringConverter

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Function GetStandardValuesSupported(
      ByVal context As ITypeDescriptorContext) _
      As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(
      ByVal context As ITypeDescriptorContext) _
      As TypeConverter.StandardValuesCollection

        ' The VB Collection implements ICollection, which StandardValuesCollection accepts.
        Dim Vals As New Collection
        ' And evaluates both sides, so ActActionPage must be set even when login is not
        ' configured. First throws InvalidOperationException if no active table carries the
        ' LoginTable name.
        If FormHome.LoginRegistrationConfig.isConfigured And FormHome.ActActionPage.Type.ToLower = "add" Then
            For Each tbf In FormHome.ActiveTables.First(Function(d) d.Name = FormHome.LoginRegistrationConfig.LoginTable).Fields
                Vals.Add(":ActiveUser." + tbf.FieldName)

            Next
        End If
        Return New TypeConverter.StandardValuesCollection(Vals)
    End Function

    Public Overrides Function GetStandardValuesExclusive(
      ByVal context As ITypeDescriptorContext) _
      As Boolean
        ' Not exclusive, so a literal default value can still be typed when the list is empty.
        Return False
    End Function
End Class
''' <summary>
''' Fixed, exclusive choices for how a checkbox field is drawn.
''' </summary>
Public Class CheckboxDisplayStyleList
    Inherits StringConverter

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Function GetStandardValuesSupported(
      ByVal context As ITypeDescriptorContext) _
      As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(
      ByVal context As ITypeDescriptorContext) _
      As TypeConverter.StandardValuesCollection
        Dim values As String()
        values = New String(2) {}
        values(0) = "Normal"
        values(1) = "Single Switch"
        values(2) = "Button Group"
        Return New TypeConverter.StandardValuesCollection(values)
    End Function

    Public Overrides Function GetStandardValuesExclusive(
      ByVal context As ITypeDescriptorContext) _
      As Boolean
        Return True
    End Function
End Class

''' <summary>
''' Suggests format tokens wrapped in "--", some taking arguments.
''' </summary>
Public Class RecordFormatList
    Inherits StringConverter

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Function GetStandardValuesSupported(
      ByVal context As ITypeDescriptorContext) _
      As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(
      ByVal context As ITypeDescriptorContext) _
      As TypeConverter.StandardValuesCollection
        Dim values As String()
        ' Upper bound 12 gives thirteen slots, matching the entries at indices 0 to 12.
        values = New String(12) {}
        values(0) = "--human_date--"
        values(1) = "--human_time--"
        values(2) = "--human_datetime--"
        values(3) = "--relative_date--"
        values(4) = "--to_currency('en-US')--"
        values(5) = "--ucwords--"
        values(6) = "--ucfirst--"
        values(7) = "--strtolower--"
        values(8) = "--strtoupper--"
        values(9) = "--str_truncate(50,'...')--"
        values(10) = "--approximate(2)--"
        values(11) = "--to_number--"
        values(12) = "--number_to_words('en')--"
        Return New TypeConverter.StandardValuesCollection(values)
    End Function

    Public Overrides Function GetStandardValuesExclusive(
      ByVal context As ITypeDescriptorContext) _
      As Boolean
        ' Not exclusive, so an edited token such as "--str_truncate(20,'...')--" is kept as typed.
        Return False
    End Function
End Class
