''' <summary>
''' The database operations that every supported server type (MySqlDB, PostgreDB, SqliteDB, MSSqlDB) offers.
''' </summary>
Public Interface iDB
    Sub Connect()
    Sub Close()
    ''' <summary>
    ''' Members that return Object leave the concrete type of the result to each implementing class,
    ''' so a caller has to cast it to whatever that class gives back.
    ''' </summary>
    Function CreateDatabase(ByVal dbname As String) As Object
    Function AddColumn(ByVal TableName As String, ByVal Fieldname As String, ByVal FieldType As String) As Object
    Function ModifyColumn(TableName As String, Fieldname As String, FieldType As String) As Object
    Function ShowDatabases() As Object
    Function ShowDataBaseTables() As Object
    Function CreateDBViewQuery(ByVal Viewname As String, ByVal sql As String) As Object
    ''' <summary>
    ''' ExplainTablesFields and ListTableFieldValue are the only members whose results are typed
    ''' lists.
    ''' </summary>
    Function ExplainTablesFields(Table As DBTable) As List(Of TableField)
    Function ExecuteReader(ByVal CommandText As String) As Object
    Function ShowDBViewQuery(Viewname As String) As Object
    Function DropDatabseView(ViewName As String) As Object
    Function ExecuteNonReader(ByVal CommandText As String) As Object
    Function ListTableFieldValue(ByVal comd As String, field As String) As List(Of String)
End Interface
