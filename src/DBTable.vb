' Holds the generator settings for one database table or custom view: its name and display label,
' page toggles, display types, user-record options and the action pages built for it. The
' constructor checks the name and creates the default action pages from the type string, passing
' this table to each one. UpdateCustomFields runs the stored custom SQL against the selected
' database, rebuilds Fields from the result columns and adds any new column names to the list,
' view and edit pages. Setting GeneratePage keeps FormHome's shared project menu in step with the
' flag, and Clone makes an independent copy by binary serialization of the whole object graph.
Imports System.ComponentModel

''' <summary>
''' Clone depends on this attribute: BinaryFormatter throws a SerializationException if this class,
''' or any object reachable from its fields (TableField, ActionPage, RecordRoleAccess and so on), is
''' not marked serializable.
''' </summary>
<Serializable>
Public Class DBTable
    Implements ICloneable

    'Implements a deep Clone.
    Public Function Clone() As Object Implements ICloneable.Clone
        ' The copy is made by writing the whole object graph to memory and reading it back, so the
        ' lists and the objects in them are new instances. The formatter keeps object identity
        ' within one graph, so any reference a child object keeps back to this table points to the
        ' copy rather than to the original.
        Dim BinaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim MemoryStream As New System.IO.MemoryStream
        BinaryFormatter.Serialize(MemoryStream, Me)
        ' After Serialize the stream position sits at the end; rewinding to 0 is needed or
        ' Deserialize would find nothing to read.
        MemoryStream.Seek(0, System.IO.SeekOrigin.Begin)
        ' The result is typed Object, as ICloneable requires, so it must be cast back to DBTable.
        Return BinaryFormatter.Deserialize(MemoryStream)
    End Function

    ''' <summary>
    ''' An empty tname skips all setup: the fields keep their declared defaults (type "table", empty
    ''' name and label) and no action pages are created. Otherwise the type string picks the pages:
    ''' the default "base table" gives List, View, Add, Edit and Delete; "customview" gives List
    ''' only; a type such as "view" gives List and View.
    ''' </summary>
    Sub New(ByVal tname As String, Optional ByVal ttype As String = "base table")
        If tname <> "" Then
            'validate name
            If System.Text.RegularExpressions.Regex.IsMatch(tname, "[^a-zA-Z0-9_]") = True Then
                ' The warning is advisory only: the name is still stored unchanged, so a name like
                ' order-items shows the message because of its hyphen, and the table is created
                ' anyway.
                MsgBox("Table [" & tname & "] contains invalid character. only alphanumeric and underscore characters are allowed." & vbNewLine & vbNewLine & "You should rename the database table as this might cause the application to fail while loading" & vbNewLine & vbNewLine, MsgBoxStyle.Exclamation, "Invalid PHPRad Database Table Name")
            End If
            _name = tname
            Name = tname
            _type = ttype
            ' The label is derived from the name once, here; later changes to Name do not update
            ' it.
            _displayname = MakeTextReadable(_name)
            'includes the list and view actions by default
            _actionpages.Add(New ActionPage("List", "list", Me))

            ' Both type checks lowercase the type first, so "CustomView" behaves like
            ' "customview". The second check is a substring test, so any type containing "table"
            ' gets the three editing pages.
            If ttype.ToLower <> "customview" Then
                _actionpages.Add(New ActionPage("View", "view", Me))
            End If

            If ttype.ToLower.Contains("table") Then
                _actionpages.Add(New ActionPage("Add", "add", Me))
                _actionpages.Add(New ActionPage("Edit", "edit", Me))
                _actionpages.Add(New ActionPage("Delete", "delete", Me))
            End If

        End If
    End Sub


    ''' <summary>
    ''' Errors from any step, including connecting or parsing the query, are caught at the bottom
    ''' and shown in a message box. The caller never sees an exception, and Fields may be left
    ''' holding only the columns read before the failure.
    ''' </summary>
    Public Sub UpdateCustomFields()
        Try
            'run custom sql query to get fields
            If CustomSqlText <> "" Then
                ' The query runs against whichever database FormHome has selected at call time,
                ' not one stored on this table.
                Dim db As iDB = FormHome.GetSelectedDatabase()
                db.Connect()
                Dim QueryResult As Object = Nothing
                Try
                ' The stored SQL is passed through FormHome.ParseSqlQuery, and only its
                ' GetQueryable result is executed. QueryResult is declared Object, so FieldCount,
                ' GetName and GetDataTypeName are bound late, at run time.
                QueryResult = db.ExecuteReader(FormHome.ParseSqlQuery(CustomSqlText).GetQueryable)
                Dim fieldcount As Integer = QueryResult.FieldCount
                ' Fields gets a new list rather than being cleared, so TableField objects from an
                ' earlier run are dropped. One TableField is created per result column, in column
                ' order, and two columns with the same name give two entries.
                Fields = New List(Of TableField)
                For i = 0 To fieldcount - 1
                    Dim FieldName As String = QueryResult.GetName(i)
                    Dim DataType As String = QueryResult.GetDataTypeName(i)
                    Dim field As New TableField(FieldName, DataType, Me, "", "", "")
                    Fields.Add(field)
                Next

                Finally
                    ' This runs even when reading fails, so the reader is disposed and the
                    ' connection closed before the error reaches the outer handler. The TypeOf
                    ' test is False for Nothing, which covers the case where ExecuteReader itself
                    ' threw.
                    If TypeOf QueryResult Is IDisposable Then DirectCast(QueryResult, IDisposable).Dispose()
                    db.Close()
                End Try

                ' The merge only adds. A page gets a field for each column name it lacks, matched
                ' on FieldName, and page fields whose column is gone from the query stay in place.
                ' Pages of other types, such as add or delete, are not touched. Example: with
                ' columns id and total and a list page that already holds id, only total is added.
                For Each action In ActionPages
                    For Each field In Fields
                        If action.Type.ToLower = "list" Then
                            If action.ListFields.FindIndex(Function(f) f.FieldName = field.FieldName) < 0 Then
                                action.ListFields.Add(New ActionListField(field.FieldName, Me, action, False, ""))
                            End If
                        ElseIf action.Type.ToLower = "view" Then
                            If action.ViewFields.FindIndex(Function(f) f.FieldName = field.FieldName) < 0 Then
                                action.ViewFields.Add(New ActionViewField(field.FieldName, Me, action, False))
                            End If
                        ElseIf action.Type.ToLower = "edit" Then
                            If action.FormFields.FindIndex(Function(f) f.FieldName = field.FieldName) < 0 Then
                                action.FormFields.Add(New ActionFormField(field.FieldName, field.DataType, Me, field.DefaultValue, field.ExtraFieldInfo))
                            End If
                        End If
                    Next
                Next

            Else
                ' With no custom SQL the existing list is emptied in place, so anything holding
                ' the same list sees it empty. The pages' own field lists are left as they are.
                Fields.Clear()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Backing fields with the defaults every new table starts from; they are all that is set when
    ''' the constructor gets an empty name.
    ''' </summary>
    Private _name As String = ""
    Private _displayname As String = ""
    ''' <summary>
    ''' This default shows only when the constructor gets an empty name, because otherwise ttype
    ''' replaces it.
    ''' </summary>
    Private _type As String = "table"
    Private _fields As New List(Of TableField)
    Private _include As Boolean = True
    Private _isindex As Boolean = False
    Private _includesequence As Boolean = True
    Private _addcaptcha As Boolean = False
    Private _confirmdelete As Boolean = True
    Private _delete As Boolean = True
    Private _search As Boolean = True

    ''' <summary>
    ''' Filled by the constructor; each page added there is constructed with Me.
    ''' </summary>
    Private _actionpages As New List(Of ActionPage)

    Private _primarykey As String = ""
    Private _listdisplaytype As String = "Tabular List"
    Private _adddisplaytype As String = "Tabular Form"
    Private _editdisplaytype As String = "Tabular Form"
    Private _viewdisplaytype As String = "Tabular View"
    Private _customdisplaytype As String = "Tabular List"

    Private _includesearch As Boolean = True
    Private _includedelete As Boolean = True
    Private _includeadd As Boolean = True
    Private _includeedit As Boolean = True
    Private _includeview As Boolean = True
    Private _includepagination As Boolean = True
    Private _includeexport As Boolean = True
    Private _includeprint As Boolean = True
    Private _includelinesequence As Boolean = True
    Private _serversidevalidation As Boolean = False

    Private _viewincludedelete As Boolean = True
    Private _viewincludeedit As Boolean = True
    Private _viewincludeexport As Boolean = True
    Private _viewincludeprint As Boolean = True
    Private _hasprimarykey As Boolean = False
    Private _customsqlquery As String = ""
    Private _MultipleDelete As Boolean = True
    Private _CustomSqlParams As String = ""

    Private _UserIDRecordField As String = ""
    Private _UserIDRecordFieldUserRecType As String = "USER_ID"
    Private _UserIDRecordAssignField As String = ""
    Private _UserIDRecordFieldAssignUserRecType As String = "USER_ID"

    Private _ListUserRecordsOnly As Boolean = True

    Private _RecordAccessRoles As New List(Of RecordRoleAccess)

''' <summary>
''' Browsable(False) hides a property from a property grid. The Category, Description, DisplayName
''' and ReadOnly attributes below only shape how a grid shows the properties that stay visible.
''' </summary>
<Browsable(False)> Public Property MultipleDelete() As Boolean
        Get
            Return _MultipleDelete
        End Get
        Set(ByVal value As Boolean)
            _MultipleDelete = value
        End Set
    End Property
<Browsable(False)> Public Property HasPrimaryKey() As Boolean
        Get
            Return _hasprimarykey
        End Get
        Set(ByVal value As Boolean)
            _hasprimarykey = value
        End Set
    End Property
<Browsable(False)> Public Property CustomSqlText() As String
        Get
            Return _customsqlquery
        End Get
        Set(ByVal value As String)
            _customsqlquery = value
        End Set
    End Property
<Browsable(False)> Public Property CustomSqlParams() As String
        Get
            Return _CustomSqlParams
        End Get
        Set(ByVal value As String)
            _CustomSqlParams = value
        End Set
    End Property

    ''' <summary>
    ''' ReadOnly(True) only stops editing in a property grid. Code can still set Name, and doing so
    ''' refreshes neither DisplayLabel nor an existing project menu entry.
    ''' </summary>
    <Category("01. General") _
    , Description("Default Value") _
    , [ReadOnly](True) _
    > Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    <Category("01. General") _
    , Description("Default Value") _
    , [ReadOnly](True) _
    > Property Type() As String
        Get
            Return _type
        End Get
        Set(ByVal value As String)
            ' Changing the type leaves the display label as it is.
            _type = value
        End Set
    End Property

    Property UserIDRecordField() As String
        Get
            Return _UserIDRecordField
        End Get
        Set(ByVal value As String)
            _UserIDRecordField = value
        End Set
    End Property
    Property UserIDRecordFieldUserRecType() As String
        Get
            Return _UserIDRecordFieldUserRecType
        End Get
        Set(ByVal value As String)
            _UserIDRecordFieldUserRecType = value
        End Set
    End Property
    Property UserIDRecordAssignField() As String
        Get
            Return _UserIDRecordAssignField
        End Get
        Set(ByVal value As String)
            _UserIDRecordAssignField = value
        End Set
    End Property
    Property UserIDRecordFieldAssignUserRecType() As String
        Get
            Return _UserIDRecordFieldAssignUserRecType
        End Get
        Set(ByVal value As String)
            _UserIDRecordFieldAssignUserRecType = value
        End Set
    End Property
    Property ListUserRecordsOnly() As Boolean
        Get
            Return _ListUserRecordsOnly
        End Get
        Set(ByVal value As Boolean)
            _ListUserRecordsOnly = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the live list, so callers change this table's roles in place; the setter
    ''' replaces the whole list. Fields and ActionPages work the same way.
    ''' </summary>
    Property RecordAccessRoles() As List(Of RecordRoleAccess)
        Get
            Return _RecordAccessRoles
        End Get
        Set(ByVal value As List(Of RecordRoleAccess))
            _RecordAccessRoles = value
        End Set
    End Property

    <Category("01. General") _
    , Description("Default Value") _
    , DisplayName("Generate Page") _
    , Browsable(False) _
    > Property GeneratePage() As Boolean
        Get
            Return _include
        End Get
        Set(ByVal value As Boolean)
            ' Turning the flag off removes the first entry whose path matches; FirstOrDefault
            ' yields Nothing when no entry matches.
            If value = False Then
                'remove the menu item
                Dim menuitem = FormHome.ProjectMenuList.FirstOrDefault(Function(e) e.path.ToLower = SanitizeStringVariable(Name, "_").ToLower)
                ' The project menu is changed before _include is stored, and it changes on every
                ' assignment, but a link is only added when no matching entry exists.
                FormHome.ProjectMenuList.Remove(menuitem)
            Else
                'add link
                If Not FormHome.ProjectMenuList.Any(Function(e) e.path.ToLower = SanitizeStringVariable(Name, "_").ToLower) Then
                    ' The match compares the sanitized table name with each entry's path ignoring
                    ' case. A new entry takes the sanitized name as its path and the current
                    ' DisplayLabel as its text, so a label changed later does not reach an entry
                    ' already in the menu.
                    FormHome.ProjectMenuList.Add(New ProjectMenu(SanitizeStringVariable(Name, "_"), DisplayLabel))
                End If
            End If

            _include = value
        End Set
    End Property

    <Category("01. General") _
    , Description("Default Value") _
    ,Browsable(False) _
    > Property PrimaryKey() As String
        Get
            Return _primarykey
        End Get
        Set(ByVal value As String)
            _primarykey = value
        End Set
    End Property


    <Category("01. General") _
        , Description("Default Value") _
    ,Browsable(False) _
    > Property DisplayLabel() As String
        Get
            Return _displayname
        End Get
        Set(ByVal value As String)
            ' A non-blank value is stored exactly as given; a blank or whitespace-only value goes
            ' through MakeTextReadable instead.
            If String.IsNullOrWhiteSpace(value) = True Then
                _displayname = MakeTextReadable(value)
            Else
                _displayname = value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Enable deleting of records
    ''' </summary>
    <Category("01. General") _
    , Description("Default Value") _
    ,Browsable(False) _
    > Property EnableDelete() As Boolean
        Get
            Return _delete
        End Get
        Set(ByVal value As Boolean)
            _delete = value
        End Set
    End Property

    <Category("01. General") _
    , Description("Default Value") _
    , DisplayName("Searchable") _
    ,Browsable(False) _
    > Property Searchable() As Boolean
        Get
            Return _search
        End Get
        Set(ByVal value As Boolean)
            _search = value
        End Set
    End Property


    <Category("01. General") _
    , Description("Default Value") _
    , Browsable(False) _
    > Property Fields() As List(Of TableField)
        Get
            Return _fields
        End Get
        Set(ByVal value As List(Of TableField))
            _fields = value
        End Set
    End Property


 
    ''' <summary>
    ''' TypeConverterAttribute names the converter a property grid uses for this string; the setter
    ''' itself accepts any text.
    ''' </summary>
    <Description("Default Value") _
    , Category("02 Add Page Properties And Component") _
    , DisplayName("Form Display Type") _
    , TypeConverterAttribute(GetType(FormDisplayTypeList)) _
    , Browsable(False) _
    > Property AddDisplayType() As String
        Get
            Return _adddisplaytype
        End Get
        Set(ByVal value As String)
            _adddisplaytype = value
        End Set
    End Property
    
    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    , TypeConverterAttribute(GetType(ListDisplayTypeList)) _
    > Property DisplayType() As String
        Get
            ' Despite its general name, this holds the list page's display type, which defaults to
            ' Tabular List.
            Return _listdisplaytype
        End Get
        Set(ByVal value As String)
            _listdisplaytype = value
        End Set
    End Property
 
    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    > Property IncludeSearch() As Boolean
        Get
            Return _includesearch
        End Get
        Set(ByVal value As Boolean)
            _includesearch = value
        End Set
    End Property
  
    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    > Property IncludeAdd() As Boolean
        Get
            Return _includeadd
        End Get
        Set(ByVal value As Boolean)
            _includeadd = value
        End Set
    End Property
   
    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    > Property IncludeEdit() As Boolean
        Get
            Return _includeedit
        End Get
        Set(ByVal value As Boolean)
            _includeedit = value
        End Set
    End Property
   
    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    > Property IncludePagination() As Boolean
        Get
            Return _includepagination
        End Get
        Set(ByVal value As Boolean)
            _includepagination = value
        End Set
    End Property
   
    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    > Property IncludeLineSequence() As Boolean
        Get
            Return _includelinesequence
        End Get
        Set(ByVal value As Boolean)
            _includelinesequence = value
        End Set
    End Property

    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    > Property Includeview() As Boolean
        Get
            Return _includeview
        End Get
        Set(ByVal value As Boolean)
            _includeview = value
        End Set
    End Property

    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    > Property IncludeDelete() As Boolean
        Get
            Return _includedelete
        End Get
        Set(ByVal value As Boolean)
            _includedelete = value
        End Set
    End Property


    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    > Property IncludeExport() As Boolean
        Get
            Return _includeexport
        End Get
        Set(ByVal value As Boolean)
            _includeexport = value
        End Set
    End Property

  
    <Description("Default Value") _
    , Category("03 List Page Properties And Component") _
    , Browsable(False) _
    > Property IncludePrint() As Boolean
        Get
            Return _includeprint
        End Get
        Set(ByVal value As Boolean)
            _includeprint = value
        End Set
    End Property

   
    <Description("Default Value") _
    , Category("04 View Page Properties And Component") _
    , Browsable(False) _
    , TypeConverterAttribute(GetType(ViewDisplayTypeList)) _
    , DisplayName("Display Type") _
    > Property ViewDisplayType() As String
        Get
            Return _viewdisplaytype
        End Get
        Set(ByVal value As String)
            _viewdisplaytype = value
        End Set
    End Property

  
    <Description("Default Value") _
    , Category("04 View Page Properties And Component") _
    , Browsable(False) _
    > Property ViewIncludeEdit() As Boolean
        Get
            Return _viewincludeedit
        End Get
        Set(ByVal value As Boolean)
            _viewincludeedit = value
        End Set
    End Property

  
    <Description("Default Value") _
    , Category("04 View Page Properties And Component") _
    , Browsable(False) _
    > Property ViewIncludeDelete() As Boolean
        Get
            Return _viewincludedelete
        End Get
        Set(ByVal value As Boolean)
            _viewincludedelete = value
        End Set
    End Property


    <Description("Default Value") _
    , Category("04 View Page Properties And Component") _
    , Browsable(False) _
    > Property ViewIncludeExport() As Boolean
        Get
            Return _viewincludeexport
        End Get
        Set(ByVal value As Boolean)
            _viewincludeexport = value
        End Set
    End Property

  
    <Description("Default Value") _
    , Category("04 View Page Properties And Component") _
    , Browsable(False) _
    > Property ViewIncludePrint() As Boolean
        Get
            Return _viewincludeprint
        End Get
        Set(ByVal value As Boolean)
            _viewincludeprint = value
        End Set
    End Property


    <Description("Default Value") _
    , Category("05 Edit Page Properties And Component") _
    , Browsable(False) _
    , TypeConverterAttribute(GetType(FormDisplayTypeList)) _
    , DisplayName("Form Display Type") _
    > Property EditDisplayType() As String
        Get
            Return _editdisplaytype
        End Get
        Set(ByVal value As String)
            _editdisplaytype = value
        End Set
    End Property


    ''' <summary>
    ''' UpdateCustomFields walks this list and sorts pages by their Type text, so a replacement list
    ''' reaches the merge only through pages whose Type is list, view or edit.
    ''' </summary>
    <Browsable(False) _
    , Category("02. Page Properties") _
    , Description("Default Value") _
    > Property ActionPages() As List(Of ActionPage)
        Get
            Return _actionpages
        End Get
        Set(ByVal value As List(Of ActionPage))
            _actionpages = value
        End Set
    End Property

End Class
