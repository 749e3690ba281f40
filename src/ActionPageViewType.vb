' Defines the objects a property grid edits to configure generated view and list pages, plus a
' small per-role access record. The two template classes each hold a reference to a page-type
' object, and most of their properties read and write straight through to it, so a grid edit
' changes that object at once. Other properties keep their own storage on the template and take
' their starting values from FormHome.AppSettings when the template is created. Categories carry
' numeric prefixes because the grid sorts category names alphabetically, so "01." to "05." fixes
' the display order.
Imports System.ComponentModel
Imports System.Drawing.Design

<Serializable()>
Public Class RecordRoleAccess
    Public Property Role() As String = ""
    Public Property List() As Boolean = False
    Public Property Edit() As Boolean = False
    Public Property Delete() As Boolean = False
    Sub New(role As String, list As Boolean, edit As String, delete As Boolean)
        Me.Role = role
        Me.List = list
        ' The edit flag arrives as a string, and CBool turns it into a Boolean: "True" or "1"
        ' gives True, "False" or "0" gives False, and text CBool cannot read throws
        ' InvalidCastException.
        Me.Edit = CBool(edit)
        Me.Delete = delete
    End Sub
End Class
''' <summary>
''' Grid-facing settings for a record view page; the constructor needs the owning
''' ActionPageViewType, and every forwarding property dereferences it.
''' </summary>
<Serializable()>
Public Class ActionPageTableViewTemplate
    ''' <summary>
    ''' Being a field of a Serializable class, this reference is serialized with the template, so
    ''' serializing a template also serializes its parent object, and the parent's type must be
    ''' serializable too.
    ''' </summary>
    Dim Parent As ActionPageViewType

    <Description("Page Document Title"), Browsable(True), Category("01. Page Design")>
    Public Property PageTitle As String
        Get
            ' Reads from the parent rather than keeping a copy, so a template built with Nothing
            ' throws NullReferenceException on first access.
            Return Parent.PageTitle
        End Get
        Set(value As String)
            Parent.PageTitle = value
        End Set
    End Property
    ''' <summary>
    ''' ListDisplayTypeList supplies the grid's drop-down of allowed values; the stored value is
    ''' still a plain string on the parent.
    ''' </summary>
    <Description("How To Display The Page Record Data [ Tabular | Custom]"), Browsable(True), TypeConverterAttribute(GetType(ListDisplayTypeList)), Category("01. Page Design")>
    Public Property DisplayType As String
        Get
            Return Parent.DisplayType
        End Get
        Set(value As String)
            Parent.DisplayType = value
        End Set
    End Property
    ''' <summary>
    ''' ModelActionEditor opens a custom editor dialog in the grid; the text it produces is stored
    ''' on the parent unchanged.
    ''' </summary>
    <DisplayName("Action After View"), Description("Php Statment to Execute After  Record View"), Editor(GetType(ModelActionEditor), GetType(UITypeEditor)), Category("02. General")>
    Public Property ActionAfterView() As String
        Get
            Return Parent.ActionAfterView
        End Get
        Set(value As String)
            Parent.ActionAfterView = value
        End Set
    End Property
    <Description("Php Statment to Execute Before Record View"), Editor(GetType(ModelActionEditor), GetType(UITypeEditor)), Category("02. General")>
    <DisplayName("Action Before View")>
    Public Property ActionBeforeView() As String
        Get
            Return Parent.ActionBeforeView
        End Get
        Set(value As String)
            Parent.ActionBeforeView = value
        End Set
    End Property
    ''' <summary>
    ''' Button toggles forward to the parent, but their caption texts below are stored only on this
    ''' template.
    ''' </summary>
    <Description("Include Edit Record Button On The Page"), Category("03. Page Components")>
    Public Property EditButton() As Boolean
        Get
            Return Parent.EditButton
        End Get
        Set(value As Boolean)
            Parent.EditButton = value
        End Set
    End Property
    <Description("Include Delete Record Button On The Page"), Category("03. Page Components")>
    Public Property DeleteButton() As Boolean
        Get
            Return Parent.DeleteButton
        End Get
        Set(value As Boolean)
            Parent.DeleteButton = value
        End Set
    End Property
    <Description("Edit Button text"), Browsable(True), Category("03. Page Components")>
    Public Property EditButtonText() As String = FormHome.AppSettings.ViewPageEditButtonText
    <Description("Edit Button text"), Browsable(True), Category("03. Page Components")>
    Public Property DeleteButtonText() As String = FormHome.AppSettings.ViewPageDeleteButtonText
    <Description("Include Export Components on the page"), Category("03. Page Components")>
    Public Property ExportButton() As Boolean
        Get
            Return Parent.ExportButton
        End Get
        Set(value As Boolean)
            Parent.ExportButton = value
        End Set
    End Property
    <Browsable(True), Category("03. Page Components")>
    Public Property ExportButtonText() As String = FormHome.AppSettings.ViewPageExportButtonText
    ''' <summary>
    ''' The grid shows this as "Load Indicator Settings", yet it holds the parent's
    ''' PaginationSettings object, so editing that object's members changes the parent's settings in
    ''' place.
    ''' </summary>
    <Description("Pagination Control Settings"), DisplayName("Load Indicator Settings"),
      Category("03. Page Components"), Editor(GetType(LoadIndicatorEditor), GetType(UITypeEditor))>
    Public Property PaginationSettings As PaginationSettings
        Get
            Return Parent.PaginationSettings
        End Get
        Set(value As PaginationSettings)
            Parent.PaginationSettings = value
        End Set
    End Property
    ''' <summary>
    ''' Each template creates its own mail settings object; the setter replaces the reference
    ''' outright and accepts Nothing.
    ''' </summary>
    Dim _mailsetting As New SendActionMailSettings
    <Editor(GetType(SendMailActionEditor), GetType(UITypeEditor)), Category("02. General"), DisplayName("Mail Action Settings")>
    Public Property MailAction As SendActionMailSettings
        Get
            Return _mailsetting
        End Get
        Set(value As SendActionMailSettings)
            _mailsetting = value
        End Set
    End Property
    ''' <summary>
    ''' Table appearance lives only on this template, with fixed defaults rather than AppSettings
    ''' values.
    ''' </summary>
    <Browsable(True), Description("Table Border Style"), Category("04. Table Design"), TypeConverterAttribute(GetType(TableBorderStyleListConverter))>
    Public Property TableBorderStyle As String = "None"
    <Browsable(True), Description("Table Striped"), Category("04. Table Design")>
    Public Property TableStriped As Boolean = True
    <Browsable(True), Description("Table Hoverable"), Category("04. Table Design")>
    Public Property TableHoverable As Boolean = True
    <Browsable(True), Description("Table Responsive"), Category("04. Table Design")>
    Public Property TableResponsive As Boolean = True

    ''' <summary>
    ''' Auto-property initializers run before this body, so AppSettings defaults are already applied
    ''' when Parent is assigned.
    ''' </summary>
    Sub New(parent As ActionPageViewType)
        Me.Parent = parent
    End Sub
End Class
<Serializable()>
Public Class ActionPageTableListTemplate
    Dim Parent As ActionPageListType

    <Category("01. Page Design"), Browsable(True), Description("Page Document Title")>
    Public Property PageTitle As String
        Get
            Return Parent.PageTitle
        End Get
        Set(value As String)
            Parent.PageTitle = value
        End Set
    End Property
    <Browsable(True), Description("How To Display The Page Record Data [ Tabular | Custom]"), TypeConverterAttribute(GetType(ListDisplayTypeList)), Category("01. Page Design")>
    Public Property DisplayType As String
        Get
            Return Parent.DisplayType
        End Get
        Set(value As String)
            Parent.DisplayType = value
        End Set
    End Property
    ''' <summary>
    ''' Stored on the template only; defaults to True.
    ''' </summary>
    <Description("Reload page data when navigated to"), Browsable(True), Category("01. Page Design")>
    Public Property ReloadOnNavigate() As Boolean = True
    <Category("01. Page Design"), Browsable(True), Description("Message To Display If No Record Is Found")>
    Public Property EmptyRecordMessage As String
        Get
            Return Parent.EmptyRecordMessage
        End Get
        Set(value As String)
            Parent.EmptyRecordMessage = value
        End Set
    End Property
    ''' <summary>
    ''' The getter hands back the parent's own List instance, so adding or removing join entries
    ''' through the editor changes the parent's list directly, while the setter swaps in a new list.
    ''' </summary>
    <Category("02. Default Query Configuration"), Browsable(True), Description("Join One More Table"), Editor(GetType(JoinTableEditor), GetType(UITypeEditor)), DisplayName("Join")>
    Public Property Join() As List(Of JoinTableModel)
        Get
            Return Parent.Join
        End Get
        Set(value As List(Of JoinTableModel))
            Parent.Join = value
        End Set
    End Property
    ''' <summary>
    ''' Shown in the grid as "Where"; the text goes to the parent's Filters as entered.
    ''' </summary>
    <Category("02. Default Query Configuration"), Browsable(True), Description("Sql Where Statment eg. status='active'"), Editor(GetType(FilterFieldEditor), GetType(UITypeEditor)), DisplayName("Where")>
    Public Property Filters() As String
        Get
            Return Parent.Filters
        End Get
        Set(value As String)
            Parent.Filters = value
        End Set
    End Property
    <Category("02. Default Query Configuration"), Browsable(True), Description("Sql Having Statment eg. sum_of_product > As String =20 "), Editor(GetType(HavingFieldEditor), GetType(UITypeEditor)), DisplayName("Having")>
    Public Property Having() As String
        Get
            Return Parent.Having
        End Get
        Set(value As String)
            Parent.Having = value
        End Set
    End Property
    <Category("02. Default Query Configuration"), Browsable(True), Description("Sql Order By Fields Statment"), Editor(GetType(OrderByFieldEditor), GetType(UITypeEditor)), DisplayName("Order By")>
    Public Property OrderField() As String
        Get
            Return Parent.OrderField
        End Get
        Set(value As String)
            Parent.OrderField = value
        End Set
    End Property
    ''' <summary>
    ''' Forwarded to the parent as an Integer; the grid rejects text that does not convert to
    ''' Integer before the setter runs.
    ''' </summary>
    <Category("02. Default Query Configuration"), Browsable(True), Description("Sql Limit Count Statment")>
    Public Property RecordLimit() As Integer
        Get
            Return Parent.RecordLimit
        End Get
        Set(value As Integer)
            Parent.RecordLimit = value
        End Set
    End Property
    <Browsable(True), Description("Display style for (edit,view,delete) button for th Record "), TypeConverterAttribute(GetType(ActionButtonDisplayStyleList)), Category("03. Page Components")>
    Public Property ActionButtonDisplayStyle As String = FormHome.AppSettings.ActionButtonDisplayStyle
    ''' <summary>
    ''' Browsable(False) hides the property from the grid but leaves it readable and writable in
    ''' code, still forwarding to the parent.
    ''' </summary>
    <Description("Include Add New Record Button On The Page"), Category("03. Page Components"), Browsable(False)>
    Public Property AddButton() As Boolean
        Get
            Return Parent.AddButton
        End Get
        Set(value As Boolean)
            Parent.AddButton = value
        End Set
    End Property
    ''' <summary>
    ''' ModalAdd is hidden from the grid like AddButton, while ModalEdit and ModalView are shown;
    ''' all three take AppSettings defaults at construction.
    ''' </summary>
    <Category("05. Page Modal"), Browsable(False)>
    Public Property ModalAdd As Boolean = FormHome.AppSettings.ModalAdd
    <Category("05. Page Modal"), Browsable(True)>
    Public Property ModalEdit As Boolean = FormHome.AppSettings.ModalEdit
    <Category("05. Page Modal"), Browsable(True)>
    Public Property ModalView As Boolean = FormHome.AppSettings.ModalView
    ''' <summary>
    ''' An explicit backing field starting at True; DeleteButton behaves like the auto-property
    ''' EditButton below and, unlike the view template, is not forwarded to the parent.
    ''' </summary>
    Dim _delbutton As Boolean = True
    <Description("Include Delete Record Button On The Page"), Category("03. Page Components"), Browsable(True)>
    Public Property DeleteButton() As Boolean
        Get
            Return _delbutton
        End Get
        Set(value As Boolean)
            _delbutton = value
        End Set
    End Property
    <Description("Include Edit Record Button On The Page"), Category("03. Page Components"), Browsable(True)>
    Public Property EditButton As Boolean = True
    <Description("Include View Record Button On The Page"), Category("03. Page Components"), Browsable(True)>
    Public Property ViewButton As Boolean = True
    <Category("03. Page Components"), Browsable(True)>
    Public Property EditButtonText() As String = FormHome.AppSettings.EditButtonText
    <Category("03. Page Components"), Browsable(True)>
    Public Property ViewButtonText() As String = FormHome.AppSettings.ViewButtonText
    <Category("03. Page Components"), Browsable(True)>
    Public Property DeleteButtonText() As String = FormHome.AppSettings.DeleteButtonText
    ''' <summary>
    ''' Export is forwarded to the parent, but import settings and all button captions belong to
    ''' this template.
    ''' </summary>
    <Description("Include Export Components on the page"), Category("03. Page Components"), Browsable(True)>
    Public Property ExportButton() As Boolean
        Get
            Return Parent.ExportButton
        End Get
        Set(value As Boolean)
            Parent.ExportButton = value
        End Set
    End Property
    <Category("03. Page Components"), Browsable(True)>
    Public Property ExportButtonText() As String = FormHome.AppSettings.ExportButtonText
    <Browsable(True), Description("Settings for importing CSV file into the database table"), Category("03. Page Components"), Editor(GetType(ImportCSVDataSettingsEditor), GetType(UITypeEditor)),
      DisplayName("ImportDataSettings")>
    Public Property ImportCSVData As New ImportCSVDataSettings
    <Category("03. Page Components"), Browsable(True)>
    Public Property ImportButtonText() As String = FormHome.AppSettings.ImportButtonText
    <Browsable(True), Description("Include Record Numbering on The Page"), Category("03. Page Components")>
    Public Property ListSequence() As Boolean
        Get
            Return Parent.ListSequence
        End Get
        Set(value As Boolean)
            Parent.ListSequence = value
        End Set
    End Property
    <Category("03. Page Components"), Browsable(True), Description("Include Checkbox for multiple Records Operations")>
    Public Property IncludeCheckbox() As Boolean
        Get
            Return Parent.IncludeCheckbox
        End Get
        Set(value As Boolean)
            Parent.IncludeCheckbox = value
        End Set
    End Property
    <Description("Include Pagination on the Page"), Browsable(True), Category("03. Page Components")>
    Public Property Pagination() As Boolean
        Get
            Return Parent.Pagination
        End Get
        Set(value As Boolean)
            Parent.Pagination = value
        End Set
    End Property
    <Browsable(True), Description("Pagination Control Settings"), Editor(GetType(PaginationSettingEditor), GetType(UITypeEditor)), Category("03. Page Components")>
    Public Property PaginationSettings As PaginationSettings
        Get
            Return Parent.PaginationSettings
        End Get
        Set(value As PaginationSettings)
            Parent.PaginationSettings = value
        End Set
    End Property
    ''' <summary>
    ''' Only auto-properties are set before Me.Parent is assigned; a forwarding property set before
    ''' that line would throw NullReferenceException, so any such assignment has to come after it.
    ''' </summary>
    Sub New(parent As ActionPageListType)
        WrapperClass = FormHome.WrapperClass
        ' The component wrapper and column classes start as fixed CSS class strings, while the
        ' page wrapper class comes from FormHome.
        CompWrapperClass = "card p-2 mb-4"
        CompColClass = "col-sm-4"
        TableBorderStyle = FormHome.AppSettings.TableBorderStyles
        TableStriped = FormHome.AppSettings.TableStriped
        TableDark = FormHome.AppSettings.TableDark
        TableCompact = FormHome.AppSettings.TableCompact
        TableHeaderBackground = FormHome.AppSettings.TableHeaderBackgroundVariant
        TableHeaderTextColor = FormHome.AppSettings.TableHeaderTextVariant
        TableHoverable = FormHome.AppSettings.TableHoverable
        ' TableResponsive always starts True, whatever AppSettings contains; the other table flags
        ' copy their AppSettings values.
        TableResponsive = True
        Me.Parent = parent
    End Sub
    ''' <summary>
    ''' Shown under "04. Table Design" while the next two use "04. Component Design"; with
    ''' alphabetical sorting, Component Design appears first.
    ''' </summary>
    <Browsable(True), Description("The Css Class use to wrap the page." & vbCrLf & "Example card"), Category("04. Table Design"), TypeConverterAttribute(GetType(WrapperClassListConverter))>
    Public Property WrapperClass() As String
    <Browsable(True), Description("The Css Class use to wrap the page." & vbCrLf & "Example card"), Category("04. Component Design"), TypeConverterAttribute(GetType(WrapperClassListConverter))>
    Public Property CompWrapperClass() As String
    ''' <summary>
    ''' Its converter is GridColumnList, so the grid offers column class values for it.
    ''' </summary>
    <Browsable(True), Description("The Css Class use to wrap the page." & vbCrLf & "Example card"), Category("04. Component Design"), TypeConverterAttribute(GetType(GridColumnList))>
    Public Property CompColClass() As String
    <Browsable(True), Description("Table Border Style"), Category("04. Table Design"), TypeConverterAttribute(GetType(TableBorderStyleListConverter))>
    Public Property TableBorderStyle As String
    <Browsable(True), Description("Table Striped"), Category("04. Table Design")>
    Public Property TableStriped As Boolean
    <Browsable(True), Description("User Dark Theme on Table"), Category("04. Table Design")>
    Public Property TableDark As Boolean
    <Browsable(True), Description("Table With Small Padded Cells"), Category("04. Table Design")>
    Public Property TableCompact As Boolean
    ''' <summary>
    ''' Header colours are strings chosen from CssVisualClassList and are stored on the template.
    ''' </summary>
    <Browsable(True), Description("Table Header Background Color"), Category("04. Table Design"), TypeConverterAttribute(GetType(CssVisualClassList))>
    Public Property TableHeaderBackground As String
    <Browsable(True), Description("Table Header Text Color"), Category("04. Table Design"), TypeConverterAttribute(GetType(CssVisualClassList))>
    Public Property TableHeaderTextColor As String
    <Browsable(True), Description("Table Hoverable"), Category("04. Table Design")>
    Public Property TableHoverable As Boolean
    <Browsable(True), Description("Table Responsive"), Category("04. Table Design")>
    Public Property TableResponsive As Boolean
    ''' <summary>
    ''' Hidden from the grid but still forwarded to the parent, so code can set it and the change
    ''' lands on the parent.
    ''' </summary>
    <Description("Include Search Component on the page"), Category("03. Page Components"), Browsable(False)>
    Public Property SearchField() As Boolean
        Get
            Return Parent.SearchField
        End Get
        Set(value As Boolean)
            Parent.SearchField = value
        End Set
    End Property
End Class
