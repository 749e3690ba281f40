' TableField models one database column: its name, its raw data type, the base type and size
' parsed from that type, and its default, nullability, key type and auto-increment. The
' constructor splits a type string such as "decimal(10,2)" into FieldType and Size and derives key
' and nullability from a key code and the extra info. The setters enforce rules on each other. A
' key or primary key forces not-null, FieldType normalizes Size and the default, and a new PRIMARY
' KeyType clears PRIMARY on the table's other fields. A FieldName change can queue the field in
' FormManageDb.Renamefieldlist. ActionListField and ActionViewField describe a field as used on an
' ActionPage, and each builds its display property object with itself as parent.
Imports System.ComponentModel

<Serializable>
Public Class TableField
    Implements ICloneable
    Private _defaultvalue As String = ""
    Private _field As String = ""
    Private _datatype As String = ""
    ''' <summary>
    ''' The owning table. The key, auto-increment and FieldName setters read it, so it must be set
    ''' before they run.
    ''' </summary>
    Private _fieldtb As DBTable
    ''' <summary>
    ''' These defaults stay in effect when the data type string carries no base type or digits.
    ''' </summary>
    Private _fieldtype As String = "VARCHAR"
    Private _fieldinfo As String = ""
    Private _null As Boolean = True
    Private _size As String = "255"
    Private _keytype As String = ""
    Private _isprimarykey As Boolean = False
    Private _autoinc As Boolean = False
    Private _OldFieldName As String = ""
    ''' <summary>
    ''' Writes the whole object graph to memory and reads it back. This gives a deep copy that
    ''' includes _fieldtb and everything reachable from it, so each object in that graph must be
    ''' serializable. The rewind is required because after Serialize the stream sits at its end and
    ''' Deserialize would find nothing to read.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim memStream As New System.IO.MemoryStream()
        Dim binaryFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        binaryFormatter.Serialize(memStream, Me)
        memStream.Seek(0, System.IO.SeekOrigin.Begin)
        Return binaryFormatter.Deserialize(memStream)
    End Function
    Public Sub New(ByVal fieldname As String, ByVal datatype As String, ByVal fieldtb As DBTable, Optional ByVal defaultvalue As String = "", Optional ByVal FieldInfo As String = "", Optional ByVal key As String = "")

        ' The warning does not stop construction; the name is then passed through
        ' SanitizeStringVariable with "_".
        If System.Text.RegularExpressions.Regex.IsMatch(fieldname, "[^a-zA-Z0-9_]") Then
            MsgBox("The table field [" & fieldname & "] contains invalid character. Only alphanumeric and underscore characters are allowed." & vbNewLine & vbNewLine & "You should rename the table field as this might cause the application to fail when loading", vbExclamation, "Unsupported Database Table Field Name")
        End If
        Me._field = SanitizeStringVariable(fieldname, "_")
        ' DataType is kept lowercase here, while FieldType below is derived in uppercase.
        Me._datatype = datatype.ToLower()
        ' When DatabaseType is "POSTGRE" the given default is dropped and the field keeps "".
        If FormHome.SystemConfig.DatabaseType <> "POSTGRE" Then Me._defaultvalue = defaultvalue

        Me._fieldinfo = FieldInfo

        Me._fieldtb = fieldtb
        ' FieldType keeps only the letters and Size keeps the first run of digits with its scale,
        ' if any. For example, "decimal(10,2)" gives DECIMAL and "10,2", and "varchar(64)" gives
        ' VARCHAR and "64". Without digits the size stays "255".
        Dim ft As String = System.Text.RegularExpressions.Regex.Replace(_datatype, "[^a-zA-Z]", "").Trim.ToUpper()
        _fieldtype = ft
        If System.Text.RegularExpressions.Regex.IsMatch(_datatype, "\d+") Then
            _size = System.Text.RegularExpressions.Regex.Match(_datatype, "\d+(\s*,\s*\d+)?").Value
        End If
        ' "pri" matches in any case. Only the first primary field registers its name on the table;
        ' later ones still mark themselves primary, and Null = False always takes effect.
        If key = "" Then
            Me._isprimarykey = False
        ElseIf key.ToLower() = "pri" Then
            If FieldTable.HasPrimaryKey = False Then
                FieldTable.HasPrimaryKey = True
                FieldTable.PrimaryKey = fieldname
            End If

            Me._isprimarykey = True
            Null = False
        End If
        ' "uni" and "pri" match in any case, "ind" only as written; any other key leaves KeyType
        ' "".
        If key.ToLower() = "uni" Then
            Me._keytype = "UNIQUE"
        ElseIf key.ToLower() = "pri" Then
            Me._keytype = "PRIMARY"
        ElseIf key = "ind" Then
            Me._keytype = "INDEX"
        End If
        If Me._fieldinfo.ToLower() = "auto_increment" Then
            ' The AutoIncrement setter sets KeyType to PRIMARY when it was empty, even for a
            ' non-INT type it refuses. That assignment clears PRIMARY on the table's other fields
            ' and makes this column not-null.
            AutoIncrement = True
            If (KeyType = "") Then
                KeyType = "INDEX"
            End If

        End If

        ' FieldType is the letters-only uppercase form, so "DATETIME" here comes from "datetime"
        ' or "DateTime".
        If (FieldType.ToLower() = "date" Or FieldType.ToLower() = "time" Or FieldType.ToLower() = "datetime" Or FieldType.ToLower() = "timestamp") Then
            Me._size = ""
        Else

        End If

    End Sub
    ''' <summary>
    ''' Hidden from the grid; the table link is only set in code.
    ''' </summary>
    <[ReadOnly](True), Browsable(False), Category("02. Table"), Description("Default Value")>
    Public Property FieldTable() As DBTable
        Get

            Return Me._fieldtb
        End Get
        Set(ByVal value As DBTable)
            Me._fieldtb = value
        End Set
    End Property
    ''' <summary>
    ''' For the exact types INT and DECIMAL, a non-numeric value becomes "" with a message. "abc"
    ''' gives "", and so does "" itself, since IsNumeric("") is False. Other types, BIGINT included,
    ''' store the value as given.
    ''' </summary>
    <Category("05. Control Properties"), Description("Default Value")>
    Public Property DefaultValue() As String
        Get
            Return Me._defaultvalue
        End Get

        Set(ByVal value As String)
            If FieldType = "INT" Or FieldType = "DECIMAL" Then

                If Not IsNumeric(value) Then
                    Me._defaultvalue = ""
                    MsgBox("Only Numeric Value is Allowed")
                Else
                    Me._defaultvalue = value
                End If
            Else
                Me._defaultvalue = value
            End If

        End Set
    End Property


    ''' <summary>
    ''' True while the field is part of the design that the next SQLite sync writes to the database.
    ''' </summary>
    <Browsable(False)>
    Public Property IsPending As Boolean = True
    ''' <summary>
    ''' Only stored and returned here.
    ''' </summary>
    Public Property OldFieldName() As String
        Get
            Return Me._OldFieldName
        End Get
        Set(ByVal value As String)
            Me._OldFieldName = value
        End Set
    End Property
    ''' <summary>
    ''' The rename is queued only when the new name is non-empty and differs, case-sensitively, from
    ''' a current non-empty name. The owning table must be in FormHome.ActiveTables, and the current
    ''' name must be in FormManageDb.Acttable, both checked ignoring case. The name is assigned in
    ''' every case, and unlike the constructor it is not sanitized.
    ''' </summary>
    <Category("00. Database"), Description("Field Name")>
    Public Property FieldName() As String
        Get
            Return Me._field
        End Get
        Set(ByVal value As String)
            If value <> "" Then
                Dim exist As Boolean = FormHome.ActiveTables.Exists(Function(g As DBTable)
                                                                        Return g.Name.ToLower() = FieldTable.Name.ToLower()
                                                                    End Function)
                Dim fexist As Boolean = FormManageDb.Acttable.Fields.Exists(Function(g As TableField)
                                                                                Return g.FieldName.ToLower() = _field.ToLower()
                                                                            End Function)
                If _field <> value And _field <> "" Then
                    If exist And fexist Then
                        FormManageDb.Renamefieldlist.Add(Me)

                    End If
                End If

            End If

            ' The queued object is this same field, so once this line runs the list entry already
            ' carries the new name.
            Me._field = value

        End Set


    End Property

    ''' <summary>
    ''' Setting DataType only stores the string; FieldType and Size are not parsed again from it.
    ''' </summary>
    <Category("00. Database"), Description("Data Type")>
    Public Property DataType() As String
        Get
            Return Me._datatype
        End Get

        Set(ByVal value As String)
            Me._datatype = value


        End Set
    End Property
    <Category("00. Database"), Description("Data Type")>
    Public Property FieldType() As String
        Get
            Return _fieldtype
        End Get

        Set(ByVal value As String)

            ' The type is stored first so that the Size and DefaultValue assignments below apply
            ' the new type's rules.
            Me._fieldtype = value
            If value = "VARCHAR" Then
                If Size = "" Then
                    ' An empty VARCHAR size becomes 255, stored as the string "255".
                    Size = 255
                End If
            ElseIf value = "DECIMAL" Then
                ' DECIMAL size becomes precision,scale. "" gives "10,2", "8" gives "8,2", and "20"
                ' (over 12) gives "10,2". A precision,scale such as "8,3" is kept; anything else is
                ' reset to "10,2" with a message.
                If Size = "" Then
                    Size = "10,2"
                ElseIf Not Size.Contains(",") And IsNumeric(Size) Then

                    If CInt(Size) > 12 Then
                        Size = "10,2"
                    Else
                        Size = Size + ",2"
                    End If
                ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(Size, "^\d+\s*,\s*\d+$") Then
                    Size = "10,2"
                    MsgBox("Value Must Be inform of  '10,2'")
                End If
            ElseIf value = "INT" Or value = "INTEGER" Then
                If Size = "" Or value > "11" Then
                    Size = "11"
                End If
            ElseIf value = "TEXT" Then
                ' TEXT clears the size; the Size getter and setter also keep it empty for any type
                ' containing "text".
                Size = ""
            ElseIf value = "TIMESTAMP" Then
                If DefaultValue = "" Then
                    ' Goes through the DefaultValue setter, which stores it as given because
                    ' TIMESTAMP is not INT or DECIMAL.
                    DefaultValue = "CURRENT_TIMESTAMP"
                End If

            End If


            ' Unlike the branches above, this compares in lowercase, so any case of date, time or
            ' datetime clears both size and default.
            If value.ToLower() = "date" Or value.ToLower() = "time" Or value.ToLower() = "datetime" Then
                _size = ""
                DefaultValue = ""

            End If
            
            If value.ToLower() = "timestamp" Then
                _size = ""
            End If


            ' Anything other than exactly "INT" turns auto-increment off, so INTEGER and BIGINT
            ' lose it too.
            If value <> "INT" Then
                AutoIncrement = False


            End If

        End Set
    End Property


    ''' <summary>
    ''' Only stored; "auto_increment" here turns on AutoIncrement only in the constructor.
    ''' </summary>
    <Category("00. Database"), Description("Data Type")>
    Public Property ExtraFieldInfo() As String
        Get
            Return Me._fieldinfo
        End Get

        Set(ByVal value As String)
            Me._fieldinfo = value

        End Set
    End Property
    ''' <summary>
    ''' True forces not-null. Neither value changes KeyType or the table's recorded primary key
    ''' name.
    ''' </summary>
    <Category("00. Database"), Description("Data Type")>
    Public Property PrimaryKey() As Boolean
        Get
            Return Me._isprimarykey
        End Get

        Set(ByVal value As Boolean)

            If value = True Then
                Null = False

            End If
            Me._isprimarykey = value

        End Set
    End Property
    <Category("00. Database"), Description("Data Type")>
    Public Property AutoIncrement() As Boolean
        Get
            Return Me._autoinc
        End Get

        Set(ByVal value As Boolean)

            ' True is kept only when the type contains "INT" (INT, BIGINT, INTEGER); otherwise it
            ' stays False. False never changes the key or nullability.
            If value = True Then
                If FieldType.ToUpper().Contains("INT") = False Then
                    Me._autoinc = False
                Else
                    Dim linc As Integer = FieldTable.Fields.FindAll(Function(g As TableField)
                                                                        Return g.AutoIncrement = True

                                                                    End Function).Count
                    FieldTable.Fields.ForEach(Sub(g As TableField)
                                                  If g.PrimaryKey = False Then
                                                  End If
                                              End Sub)

                    Me._autoinc = value
                End If
                ' Runs even when the type refused auto-increment, so an empty KeyType still
                ' becomes PRIMARY.
                If (KeyType = "") Then
                    KeyType = "PRIMARY"
                End If
               
            Else
                Me._autoinc = False
                

            End If

        End Set
    End Property


    ''' <summary>
    ''' A False request always takes effect. An auto-increment or keyed column never becomes
    ''' nullable.
    ''' </summary>
    Public Property Null() As Boolean
        Get
            Return Me._null
        End Get

        Set(ByVal value As Boolean)
            ' The key test comes first and the auto-increment test second, so either one turns a
            ' True request into False.
            If value = True Then
                If Me.KeyType = "INDEX" Or Me.KeyType = "UNIQUE" Or Me.KeyType = "PRIMARY" Then
                    Me._null = False
                Else
                    Me._null = value
                End If
                If AutoIncrement = True Then
                    _null = False
                End If

            Else
                Me._null = value
            End If

        End Set
    End Property
    ''' <summary>
    ''' The getter also writes back. For a type containing "INT", a whole-number size over 11 is
    ''' clamped, so "20" on BIGINT reads as "11" from then on. For date, time, datetime, timestamp
    ''' and text types, a stored size is cleared.
    ''' </summary>
    Public Property Size() As String
        Get
            If FieldType.ToUpper().Contains("INT") Then
                If Integer.TryParse(_size, 0) Then
                    If Int32.Parse(_size) > 11 Then
                        _size = "11"
                    End If
                End If
            ElseIf _size <> "" And (FieldType.ToLower() = "date" Or FieldType.ToLower() = "time" Or FieldType.ToLower() = "datetime" Or FieldType.ToLower() = "timestamp" Or FieldType.ToLower().Contains("text")) Then
                _size = ""
            End If
            Return Me._size
        End Get

        Set(ByVal value As String)
            ' For INT types, a value that is not a whole number is ignored and the previous size
            ' is kept.
            If FieldType.ToUpper().Contains("INT") Then
                If Integer.TryParse(value, 0) Then
                    ' "64" becomes "11", and "8" stays "8".
                    If Int32.Parse(value) > 11 Then
                        _size = "11"
                    Else
                        _size = value
                    End If

                End If
            ElseIf value <> "" And (FieldType.ToLower() = "date" Or FieldType.ToLower() = "time" Or FieldType.ToLower() = "datetime" Or FieldType.ToLower() = "timestamp" Or FieldType.ToLower().Contains("text")) Then
                _size = ""
            Else
                ' VARCHAR, DECIMAL and other types store the value unchecked; DECIMAL's
                ' precision,scale form is checked only in the FieldType setter.
                Me._size = value
            End If

        End Set
    End Property
    Public Property KeyType() As String
        Get
            Return Me._keytype
        End Get

        Set(ByVal value As String)
            ' Any non-empty key makes the column not nullable, writing _null directly without
            ' going through the Null setter. A new PRIMARY key takes the key off the table's other
            ' PRIMARY fields.
            If value <> "" Then
                Me._null = False
                If value = "PRIMARY" Then
                    ' Other fields are changed through _keytype directly, so their PrimaryKey flag
                    ' and nullability stay as they were. The table's recorded primary key name is
                    ' not updated either. This needs FieldTable to be set.
                    FieldTable.Fields.FindAll(Function(g As TableField)
                                                    Return g.KeyType.ToUpper() = "PRIMARY"

                                                End Function).ForEach(Sub(g As TableField) g._keytype = "")

                End If
                Me._keytype = value
            Else
                ' Clearing the key leaves the column not-null; nullability is not restored.
                Me._keytype = value
            End If


        End Set
    End Property
End Class

''' <summary>
''' Holds one field's settings for an ActionPage listing: the source table, name, alias, expression,
''' aggregate, grouping, ordering, search and display properties.
''' </summary>
<Serializable>
Public Class ActionListField

    Private _listtagprop As FieldDisplayListTagProp
    Private _issearchable As Boolean = True
    Private _searchoperator As String = "%LIKE%"
    Private _fieldtb As DBTable

    Public Sub New(ByVal fieldname As String, ByVal fieldtb As DBTable, ByVal apage As ActionPage, Optional ByVal iscustom As Boolean = False, Optional ByVal jointablename As String = "")
        ' Each construction makes this the form's active list field, replacing the earlier one.
        FormHome.ActActionListField = Me
        Me._fieldname = fieldname
        Me._fieldtb = fieldtb
        Me.AcPage = apage
        ' The display property object gets this field as its parent, after the name and table are
        ' already set.
        _listtagprop = New FieldDisplayListTagProp(Me)
        Me._iscustom = iscustom
        Me._jointablename = jointablename
    End Sub


    <Browsable(False)> Public Property AcPage() As ActionPage
        Get
            Return Me._AcPage
        End Get
        Set(ByVal value As ActionPage)
            Me._AcPage = value
        End Set
    End Property

    <Browsable(False)> Public Property IsCustom() As Boolean
        Get
            Return Me._iscustom
        End Get
        Set(ByVal value As Boolean)
            Me._iscustom = value
        End Set
    End Property

    Dim _jointablename As String = ""
    Public Property ParentJoinTableName() As String
        Get
            Return Me._jointablename
        End Get
        Set(ByVal value As String)
            Me._jointablename = value
        End Set
    End Property
    Dim m_output As Boolean = True
    Public Property Output() As Boolean
        Get
            Return Me.m_output
        End Get
        Set(ByVal value As Boolean)
            Me.m_output = value
        End Set
    End Property

    <Category("00. Database"), Description("Data Type")>
    Public ReadOnly Property PrimaryKey() As Boolean
        Get
            ' Ordinary string equality, so the name must match the table's recorded primary key
            ' exactly, case included.
            If FieldTable.PrimaryKey = _fieldname Then
                Return True
            End If
            Return False
        End Get


    End Property
    Dim _fieldname As String = ""
    ''' <summary>
    ''' ReadOnly applies only to the property grid; code can still change the name.
    ''' </summary>
    <[ReadOnly](True)> Public Property FieldName() As String
        Get
            Return Me._fieldname
        End Get
        Set(ByVal value As String)
            Me._fieldname = value

        End Set
    End Property

    Dim m_fieldalias As String = ""
    Public Property FieldAlias() As String
        Get
            Return Me.m_fieldalias
        End Get
        Set(ByVal value As String)
            Me.m_fieldalias = value

        End Set
    End Property

    Dim _fieldexpression As String = ""
    Public Property FieldExpression() As String
        Get
            Return Me._fieldexpression
        End Get
        Set(ByVal value As String)
            Me._fieldexpression = value

        End Set
    End Property
    Dim m_aggre As String = ""
    Public Property Aggregate() As String
        Get
            Return Me.m_aggre
        End Get
        Set(ByVal value As String)
            Me.m_aggre = value
            ' Overwrites any alias set earlier. "SUM" gives "sum_of_" followed by CompareField's
            ' result for the name, and an empty aggregate still yields an alias starting "_of_".
            Me.FieldAlias = value.Trim().ToLower() & "_of_" & FormQueryCreator.CompareField(Me.FieldName)
        End Set
    End Property

    Dim m_groupby As Boolean = False
    Public Property GroupBy() As Boolean
        Get
            Return Me.m_groupby
        End Get
        Set(ByVal value As Boolean)
            Me.m_groupby = value
        End Set
    End Property


    Dim m_orderby As String = ""
    Public Property OrderBy() As String

        Get
            Return Me.m_orderby
        End Get
        Set(ByVal value As String)
            Me.m_orderby = value
        End Set


    End Property

    ''' <summary>
    ''' Starts as Nothing, not "", unlike the other ordering fields.
    ''' </summary>
    Dim m_orderpos As String
    Public Property OrderPosition() As String
        Get
            Return Me.m_orderpos
        End Get
        Set(ByVal value As String)
            Me.m_orderpos = value
        End Set
    End Property

    ''' <summary>
    ''' Fields are searchable by default with the "%LIKE%" operator.
    ''' </summary>
    <Category("06. Search"), Description("Default Value")> Public Property Searchable() As Boolean
        Get
            Return Me._issearchable
        End Get
        Set(ByVal value As Boolean)
            Me._issearchable = value
        End Set
    End Property
    <Category("06. Search"), Description("Default Value")> Public Property SearchOperator() As String
        Get
            Return Me._searchoperator
        End Get
        Set(ByVal value As String)
            Me._searchoperator = value
        End Set
    End Property

    <[ReadOnly](True), Browsable(False), Category("02. Table"), Description("Default Value")>
    Public Property FieldTable() As DBTable
        Get

            Return Me._fieldtb
        End Get
        Set(ByVal value As DBTable)
            Me._fieldtb = value
        End Set
    End Property
    Private _AcPage As ActionPage
    <[ReadOnly](True), Browsable(False), Category("00. Database"), Description("Field Name")>
    Public Property ListTagProperty() As FieldDisplayListTagProp
        Get

            Return Me._listtagprop
        End Get
        Set(ByVal value As FieldDisplayListTagProp)
            Me._listtagprop = value
        End Set
    End Property


    Dim _iscustom As Boolean = False


End Class
''' <summary>
''' Holds one field's settings for an ActionPage view: the source table, name, expression, alias and
''' view display properties.
''' </summary>
<Serializable>
Public Class ActionViewField



    Private _displaylabel As String = ""
    Private _viewtagprop As FieldDisplayViewTagProp
    Private _fieldtb As DBTable
    Public Sub New(ByVal fieldname As String, ByVal fieldtb As DBTable, ByVal apage As ActionPage, Optional ByVal iscustom As Boolean = False)
        ' Each construction makes this the form's active view field, replacing the earlier one.
        FormHome.ActActionViewField = Me
        Me._fieldname = fieldname
        Me._fieldtb = fieldtb
        Me.AcPage = apage
        ' Derived once from the name; a later FieldName change does not update it.
        Me._displaylabel = MakeTextReadable(Me._fieldname)
        ' The view property object gets this field as its parent, after the name, table, page and
        ' label are set.
        Me._viewtagprop = New FieldDisplayViewTagProp(Me)
        Me._iscustom = iscustom
    End Sub


    <Browsable(False)> Public Property AcPage() As ActionPage
        Get
            Return Me._AcPage
        End Get
        Set(ByVal value As ActionPage)
            Me._AcPage = value
        End Set
    End Property

    <Browsable(False)> Public Property IsCustom() As Boolean
        Get
            Return Me._iscustom
        End Get
        Set(ByVal value As Boolean)
            Me._iscustom = value
        End Set
    End Property
    Dim m_output As Boolean = True
    Public Property Output() As Boolean
        Get
            Return Me.m_output
        End Get
        Set(ByVal value As Boolean)
            Me.m_output = value
        End Set
    End Property

    Dim _fieldname As String = ""
    <[ReadOnly](True)> Public Property FieldName() As String
        Get
            Return Me._fieldname
        End Get
        Set(ByVal value As String)
            Me._fieldname = value

        End Set
    End Property

    Dim _fieldexpression As String = ""
    Public Property FieldExpression() As String
        Get
            Return Me._fieldexpression
        End Get
        Set(ByVal value As String)
            Me._fieldexpression = value

        End Set
    End Property

    Dim m_fieldalias As String = ""
    Public Property FieldAlias() As String
        Get
            Return Me.m_fieldalias
        End Get
        Set(ByVal value As String)
            Me.m_fieldalias = value

        End Set
    End Property

    Dim m_aggre As String = ""
    Dim m_groupby As Boolean = False
    Dim m_orderby As String = ""
    Dim m_orderpos As String


    <Browsable(False), [ReadOnly](True), Category("02. Table"), Description("Default Value")>
    Public Property FieldTable() As DBTable
        Get

            Return Me._fieldtb
        End Get
        Set(ByVal value As DBTable)
            Me._fieldtb = value
        End Set
    End Property
    <Category("00. Database"), Description("Data Type")>
    Public ReadOnly Property PrimaryKey() As Boolean
        Get
            ' The name must equal the table's recorded primary key exactly, case included.
            If FieldTable.PrimaryKey = _fieldname Then
                Return True
            End If
            Return False
        End Get


    End Property

    Private _AcPage As ActionPage
    <[ReadOnly](True), Browsable(False), Category("00. Database"), Description("Field Name")>
    Public Property ViewTagProperty() As FieldDisplayViewTagProp
        Get

            Return Me._viewtagprop
        End Get
        Set(ByVal value As FieldDisplayViewTagProp)
            Me._viewtagprop = value
        End Set
    End Property

    Dim _iscustom As Boolean = False


End Class
