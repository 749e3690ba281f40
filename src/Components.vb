' Holds the settings for page components that a designer edits in a property grid; the
' System.ComponentModel attributes set how the grid groups, describes and edits each property.
' Most properties only store values, but some setters do work: FieldName rebuilds the filter
' result text, MenuComponent.Name checks the new name and passes it to the tree view, and
' DynamicMenuComponent.Datasource runs its query to work out the menu's value, label, link and
' name. ListPageComponent must be built with a parent page, because it copies that page's list
' settings and reads and writes the parent's WrapperClass.
Imports System.ComponentModel

<Serializable()> _
Public Class SelectFieldComponent
    Dim _field As String = ""

    Sub New()
        ' The setter only stores the value, so this just makes the data source start as an empty
        ' string rather than Nothing.
        Datasource = ""
    End Sub

    <TypeConverter(GetType(CurrentDesignPageFieldsList))>
    <Category("01. Data Bind")>
    <Description("Bind the control to a database table field")>
    Public Property FieldName As String
        Get
            Return _field
        End Get
        Set(value As String)
            ' Only a non-empty field name rebuilds FilterResultText, so clearing the field keeps
            ' the old text, and setting a field overwrites any text typed by hand. For value
            ' "city" the result is a quoted readable label, then " : <b>' + this.city + '</b>'",
            ' which joins that label to the component's current value.
            If value <> "" Then
                FilterResultText = "'" & AppFunc.MakeTextReadable(value) & " : <b>' + this." & value & " + '</b>'"
            End If
            _field = value
        End Set
    End Property
    <Category("01. Data Bind")>
    <Description("Filter record based on the component current value only")>
    Public Property SingleFilter As Boolean = True

    Dim _Datasource As String
    <Category("01. Data Bind")>
    <Description("Set Datasource For The Control")>
    <Editor(GetType(CustomPropertyEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property Datasource As String  'Sql statement or json data
        Get
            Return _Datasource
        End Get
        Set(value As String)

            _Datasource = value

        End Set
    End Property

    <Category("02. Component Design")>
    <Description("Control title")>
    Public Property Label As String = ""

    <Category("02. Component Design")>
    <Description("Control Placeholder Text")>
    Public Property Placeholder As String = "Select ..."

    <Category("02. Component Design")>
    <Description("Title to display for the current filter result")>
    Public Property FilterResultText As String = ""


    ''' <summary>
    ''' Hidden from the grid, so only code can set it.
    ''' </summary>
    <Browsable(False)>
    Public Property TableName As String = ""

    <Category("02. Component Design")>
    <Description("Class for the component parent")>
    Public Property WrapperClass As String = "mb-4"



End Class
<Serializable()> _
Public Class MenuComponent
    Dim _name As String = ""
    <Editor(GetType(MenuItemsEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Create And Edit Menu Items")>
    Public Property MenuItems As New List(Of ProjectMenu)
    <DisplayName("Reset Item Text")>
    Public Property ResetItemValue As String = ""
    Public Property MenuHeaderTitle As String = ""
    <TypeConverter(GetType(MenuStyleList))>
    Public Property Style As String = "Nav tab"
    <Browsable(False)>
    Public Property Name As String
        Get
            Return _name
        End Get
        Set(value As String)
            ' The first character must be a letter, underscore or dollar sign, and digits may
            ' follow it. So "menu1" passes, "1menu" fails, and the empty string fails because at
            ' least one character is needed. On failure the old name and the tree label are both
            ' kept.
            If Not System.Text.RegularExpressions.Regex.IsMatch(value, "^[a-zA-Z_$][a-zA-Z_$0-9]*$") Then
                MsgBox("This is not a valid variable name in php", MsgBoxStyle.Information, "Invalid Variable Or Function Name")
                Exit Property
            End If
            _name = value
            ' Called only after the name is stored, so the tree label shows the accepted name.
            FormHome.UpdateCurrentTreeNodeLabel(value)
        End Set
    End Property

    <Description("Fixed Menu to Page")>
    Public Property Fixed As Boolean = False
    <Description("Vertical Menu List")>
    Public Property Stacked As Boolean = True
    <TypeConverter(GetType(WrapperClassListConverter))>
    <Description("The Css Class use to wrap the page." & vbCrLf & "You can Combine Multiple classes Example card bg-primary text-white")>
    Public Property WrapperClass As String = FormHome.WrapperClass
End Class
<Serializable()> _
Public Class DynamicMenuComponent

    Dim _dsource As String
    Dim _name As String = ""
    ''' <summary>
    ''' Set only by the Datasource setter; Name is built from these two fields.
    ''' </summary>
    Dim Fieldname As String = ""
    Dim TableName As String = ""

    Sub New()
        ' This goes through the setter, but an empty value skips all database work, so creating
        ' the object opens no connection.
        Datasource = ""
    End Sub

    <DisplayName("Menu Datasource")>
    <Editor(GetType(MenuDataSourceEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Sql Statement That use the First Field As The Menu Display Label")>
    Public Property Datasource As String
        Get
            Return _dsource
        End Get
        Set(value As String)
            ' Both start as Nothing so the Finally block closes only what was actually opened.
            Dim db As iDB = Nothing
            Dim data As Object = Nothing
            Try
                If value <> "" Then
                    db = FormHome.GetSelectedDatabase()
                    db.Connect()
                    data = db.ExecuteReader(FormHome.ParseSqlQuery(value).GetQueryable())
                    ' The first column's name becomes both Fieldname and MenuValue.
                    Me.Fieldname = data.GetName(0)
                    TableName = getTablename(value)
                    MenuValue = Fieldname
                    Dim btype As String = data.GetName(1)
                    ' If the second column is named "num", the label uses the first column.
                    ' Otherwise the label is the second column's name. For "SELECT id, title FROM
                    ' posts" this gives MenuValue "id", MenuLabel "title" and MenuLinkPath
                    ' "/posts/list/id".
                    If btype = "num" Then
                        MenuLabel = Fieldname
                    Else
                        MenuLabel = btype
                    End If
                    MenuLinkPath = "/" & TableName & "/list/" & Fieldname
                End If
            Catch ex As Exception
                ' Any failure, such as a query with only one column, shows a message. Values
                ' assigned before the failing step remain set, and later ones keep their previous
                ' values.
                MsgBox(ex.Message)
            Finally
                If data IsNot Nothing Then data.Close()
                If db IsNot Nothing Then db.Close()
            End Try

            ' The text is stored even when it is empty or the query failed, so the grid always
            ' shows what was typed.
            _dsource = value
        End Set
    End Property
    Private Function getTablename(sqltext As String) As String
        ' Takes the first run of non-blank characters after the first "from" followed by
        ' whitespace, in any case. The pattern has no word boundary, so "from" inside a longer
        ' word also matches. With no match the group value is "", and the table name becomes the
        ' sanitized empty string.
        Dim tre = New System.Text.RegularExpressions.Regex("(from)\s+(?<table>\S+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim ma = tre.Match(sqltext)
        Return AppFunc.SanitizeStringVariable(ma.Groups("table").Value, "_")
    End Function

    ''' <summary>
    ''' Left visible in the grid, but any non-empty Datasource assignment overwrites it.
    ''' </summary>
    Public Property MenuLinkPath As String = ""

    <Browsable(False)>
    Public Property MenuLabel As String = ""

    <Browsable(False)>
    Public Property MenuValue As String = ""
    Public Property MenuHeaderTitle As String = ""
    <DisplayName("Reset Item Text")>
    Public Property ResetItemValue As String = ""
    <TypeConverter(GetType(MenuStyleList))>
    Public Property Style As String = "Nav tab"
    <Browsable(False)>
    Public ReadOnly Property Name As String
        Get
            ' The two parts are joined with no separator: table "posts" and field "id" give
            ' "postsid_list" before sanitizing. Because the property is read-only, the name check
            ' used by MenuComponent never runs here.
            Return AppFunc.SanitizeStringVariable(TableName & Fieldname & "_list", "_")
        End Get

    End Property

    <Description("Fixed Menu to Page")>
    Public Property Fixed As Boolean = False
    <Description("This will cause the menu to be collapsible on mobile")>
    Public Property MobileResponsive As Boolean = True
    <Description("Vertical Menu List")>
    Public Property Stacked As Boolean = True
    <Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property Icon As String = ""

    <TypeConverter(GetType(WrapperClassListConverter))>
    <Description("The Css Class use to wrap the page." & vbCrLf & "You can Combine Multiple classes Example card bg-primary text-white")>
    Public Property WrapperClass As String = FormHome.WrapperClass
End Class
<Serializable()> _
Public Class ListPageComponent

    Dim _subpage As String = ""
    Dim _CustomHtml As String = ""
    Dim _Customview As String = "Default"
    ''' <summary>
    ''' The owning page component. WrapperClass has no storage of its own and goes through this
    ''' reference.
    ''' </summary>
    Dim _parent As PageComponent

    ''' <summary>
    ''' VB runs property initializers before this body, so the copied values replace those defaults.
    ''' The parent, its ActPage, ListPageProperty and TableTemplateOptions must all be set, or
    ''' construction fails. This is a one-time copy, so later changes to the page settings are not
    ''' reflected. FilterBy, FilterValue, OrderyBy, OrderType, ShowHeader, HeaderTitle and
    ''' ImportButton are not copied and keep their initializers.
    ''' </summary>
    Sub New(parent As PageComponent)

        Me._parent = parent

        Me.AddButton = parent.ActPage.ListPageProperty.TableTemplateOptions.AddButton
        Me.ViewButton = parent.ActPage.ListPageProperty.TableTemplateOptions.ViewButton
        Me.EditButton = parent.ActPage.ListPageProperty.TableTemplateOptions.EditButton
        Me.DeleteButton = parent.ActPage.ListPageProperty.TableTemplateOptions.DeleteButton
        Me.IncludeCheckbox = parent.ActPage.ListPageProperty.IncludeCheckbox
        Me.ListSequence = parent.ActPage.ListPageProperty.ListSequence
        Me.ExportButton = parent.ActPage.ListPageProperty.ExportButton
        Me.PageLimit = parent.ActPage.ListPageProperty.RecordLimit
        Me.Pagination = parent.ActPage.ListPageProperty.Pagination
        Me.TableBorderStyle = parent.ActPage.ListPageProperty.TableTemplateOptions.TableBorderStyle
        Me.TableHoverable = parent.ActPage.ListPageProperty.TableTemplateOptions.TableHoverable
        Me.TableStriped = parent.ActPage.ListPageProperty.TableTemplateOptions.TableStriped
        Me.TableDark = parent.ActPage.ListPageProperty.TableTemplateOptions.TableDark
        Me.TableCompact = parent.ActPage.ListPageProperty.TableTemplateOptions.TableCompact

        ' Unlike the button and table flags above, these two come straight from ListPageProperty
        ' rather than from TableTemplateOptions.
        Me.SearchField = parent.ActPage.ListPageProperty.SearchField
        Me.EmptyRecordMessage = parent.ActPage.ListPageProperty.EmptyRecordMessage

    End Sub
    <TypeConverter(GetType(ActivePageFieldsList))>
    <Description("Filter results by table field")>
    <Category("01. Page Records")>
    Public Property FilterBy As String = ""

    <Description("Filter results by table field value. You can enter simple text or bind to current page data.")>
    <TypeConverter(GetType(ActiveDesignPageFieldValueList))>
    <Category("01. Page Records")>
    Public Property FilterValue As String = ""

    <TypeConverter(GetType(ActivePageFieldsList))>
    <Description("The Page Title")>
    <Category("01. Page Records")>
    Public Property OrderyBy As String = ""

    <TypeConverter(GetType(ActivePageRecordOrderTypeList))>
    <Description("The Page Title")>
    <Category("01. Page Records")>
    Public Property OrderType As String = "DESC"

    <TypeConverter(GetType(WrapperClassListConverter))>
    <Description("The Css Class use to wrap the page." & vbCrLf & "You can combine multiple classes example card bg-primary text-white")>
    <Category("02. Page Design")>
    Public Property WrapperClass As String
        Get
            ' Reading and writing both go to the parent, so the value is shared with every other
            ' view of that page component.
            Return _parent.WrapperClass
        End Get
        Set(value As String)
            _parent.WrapperClass = value
        End Set
    End Property

    <Description("The Page Title")>
    <Category("02. Page Design")>
    Public Property ShowHeader As Boolean = True
    <Description("Set Page Title")>
    <Category("02. Page Design")>
    Public Property HeaderTitle As String = ""

    <Description("Include Search field control on this page")>
    <Category("02. Page Design")>
    Public Property SearchField As Boolean = True
    <Description("Message yo display when no record is found")>
    <Category("02. Page Design")>
    Public Property EmptyRecordMessage As String

    <Description("Include Add Button on this page")>
    <Category("02. Page Design")>
    <Browsable(True)>
    Public Property AddButton As Boolean = True
    <Description("Include view page record on this page")>
    <Browsable(True)>
    <Category("02. Page Design")>
    Public Property ViewButton As Boolean = True

    <Description("Edit edit button for the records on this page")>
    <Browsable(True)>
    <Category("02. Page Design")>
    Public Property EditButton As Boolean = True
    <Description("Include delete button for the records on this page")>
    <Browsable(True)>
    <Category("02. Page Design")>
    Public Property DeleteButton As Boolean = True
    <Description("Include import data button on this page")>
    <Browsable(True)>
    <Category("02. Page Design")>
    Public Property ImportButton As Boolean = True
    <Description("Include export data button")>
    <Browsable(True)>
    <Category("02. Page Design")>
    Public Property ExportButton As Boolean = True
    <Description("Include record numbering on this page")>
    <Category("02. Page Design")>
    <Browsable(True)>
    Public Property ListSequence As Boolean = True
    <Category("02. Page Design")>
    <Browsable(True)>
    <Description("Include  checkbox for record selection on this page")>
    Public Property IncludeCheckbox As Boolean = True

    <Description("Maximum number of record to loads")>
    <Browsable(True)>
    <Category("02. Page Design")>
    Public Property PageLimit As String = 20
    <Description("Include Pagination")>
    <Category("02. Page Design")>
    Public Property Pagination As Boolean = True
    <TypeConverter(GetType(TableBorderStyleListConverter))>
    <Description("The Page Title")>
    <Category("02. Page Design")>
    <Browsable(False)>
    Public Property TableBorderStyle As String = "None"


    <Description("The Page Title")>
    <Category("02. Page Design")>
    <Browsable(False)>
    Public Property TableHoverable As Boolean = True

    <Category("02. Page Design")>
    <Browsable(False)>
    Public Property TableStriped As Boolean = True

    <Category("04. Table Design")>
    <Description("User Dark Theme on Table")>
    <Browsable(False)>
    Public Property TableDark As Boolean = False

    <Description("Table With Small Padded Cells")>
    <Category("04. Table Design")>
    <Browsable(False)>
    Public Property TableCompact As Boolean = True

End Class
