' Implements iDB for SQL Server with SqlClient. Connect opens a SqlConnection that is kept in
' DBConnection; schema changes, listings and reader-returning calls run on that shared connection,
' so Connect must come first. View creation and dropping, ExecuteNonReader and ListTableFieldValue
' each open a fresh connection from ConnectionString and close it before returning. Readers handed
' back stay open for the caller to close, and on the shared connection one must be closed before
' the next command unless the connection string enables multiple active result sets. Names, types
' and SQL are joined into the command text exactly as given.
Imports System.Data.SqlClient
Public Class MSSqlDB
    Implements iDB
    ''' <summary>
    ''' Read by Connect and by every method that opens its own connection, so a change takes effect
    ''' at the next such call.
    ''' </summary>
    Public ConnectionString As String = ""
    ''' <summary>
    ''' Nothing until Connect runs. If Open fails, it holds an unopened connection, and later
    ''' commands on it throw.
    ''' </summary>
    Private DBConnection As SqlConnection
    Private DBCommand As SqlCommand
    Public Sub New(ByVal Constr As String)
        ConnectionString = Constr
    End Sub

    Public Sub Connect() Implements iDB.Connect
        Try
            DBConnection = New SqlConnection(ConnectionString)
            DBConnection.Open()
        Catch ex As Exception
            ' The failure is shown but not rethrown, so callers cannot tell from Connect alone
            ' whether the connection opened.
            MsgBox("No Connection Established Please make Sure that your SQL server is started" & vbNewLine & vbNewLine & "Error Message:" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Could Not Load Database")
        End Try
    End Sub

    Public Sub Close() Implements iDB.Close
        Try
            ' If Connect never ran, DBConnection is Nothing, and the resulting exception is
            ' swallowed here.
            DBConnection.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Function CreateDatabase(ByVal dbname As String) As Object Implements iDB.CreateDatabase
        Dim sql As String = "CREATE DATABASE " & dbname
        Dim newdbcommand As SqlCommand = New SqlCommand(sql, DBConnection)
        ' ExecuteNonQuery gives -1 for statements such as CREATE DATABASE that affect no rows,
        ' returned boxed as Object.
        Return newdbcommand.ExecuteNonQuery()
    End Function

    Public Function AddColumn(ByVal TableName As String, ByVal Fieldname As String, ByVal FieldType As String) As Object Implements iDB.AddColumn
        Dim sqlstr As String = "ALTER TABLE " & TableName & " ADD " & Fieldname & " " & FieldType & ";"
        Dim comd As SqlCommand = New SqlCommand(sqlstr, DBConnection)
        Return comd.ExecuteNonQuery()
    End Function

    Public Function ModifyColumn(TableName As String, Fieldname As String, FieldType As String) As Object Implements iDB.ModifyColumn
        Dim sqlstr As String = "ALTER TABLE " & TableName & " ALTER COLUMN " & Fieldname & " " & FieldType & ";"
        Dim comd As SqlCommand = New SqlCommand(sqlstr, DBConnection)
        Return comd.ExecuteNonQuery()
    End Function

    Public Function ShowDatabases() As Object Implements iDB.ShowDatabases
        Try

            ' database_id values 1 to 4 are the system databases (master, tempdb, model, msdb), so
            ' only user databases are listed.
            Dim sql As String = "SELECT * FROM sys.databases d WHERE d.database_id > 4"
            Dim srhdbCommand As SqlCommand = New SqlCommand(sql, DBConnection)
            Return srhdbCommand.ExecuteReader()
        Catch ex As Exception

        End Try
        ' Reached only when the query throws, so callers must check for Nothing instead of a
        ' reader.
        Return Nothing
    End Function

    Public Function ShowDataBaseTables() As Object Implements iDB.ShowDataBaseTables
        ' Lists both base tables and views of the connected database, distinguished by TABLE_TYPE.
        Dim sql As String = "SELECT TABLE_NAME,TABLE_TYPE FROM INFORMATION_SCHEMA.TABLES"
        Dim newdbcommand As SqlCommand = New SqlCommand(sql, DBConnection)
        Return newdbcommand.ExecuteReader()
    End Function

    Public Function CreateDBViewQuery(ByVal Viewname As String, ByVal sql As String) As Object Implements iDB.CreateDBViewQuery
        ' Independent of DBConnection, so this works even while a reader is open on the shared
        ' connection.
        Dim cnx As SqlConnection = New SqlConnection(ConnectionString)
        cnx.Open()
        Try
            ' CREATE OR ALTER replaces an existing view of the same name instead of failing.
            Dim sqlstr As String = "CREATE OR ALTER VIEW " & Viewname & " AS " & sql
            Dim comd As SqlCommand = New SqlCommand(sqlstr, cnx)
            Dim results As Integer = comd.ExecuteNonQuery()
            Return results
        Finally
            cnx.Close()
        End Try
    End Function

    Public Function ExplainTablesFields(Table As DBTable) As System.Collections.Generic.List(Of TableField) Implements iDB.ExplainTablesFields
        Dim FieldList As New List(Of TableField)
        Dim sql As String
        Dim Sqlreader As SqlDataReader
        Try

            ' Returns one row per column in ordinal order. KeyType is 'PRI' for primary-key
            ' columns, and autoinc comes from IsIdentity. The table is matched by name alone, in
            ' any schema.
            sql = "SELECT c.COLUMN_NAME,c.DATA_TYPE, c.column_default, c.character_maximum_length, c.is_nullable,CASE WHEN pk.COLUMN_NAME IS NOT NULL THEN 'PRI' ELSE '' END AS KeyType,COLUMNPROPERTY(object_id(c.TABLE_NAME), c.COLUMN_NAME, 'IsIdentity') as autoinc FROM INFORMATION_SCHEMA.COLUMNS c LEFT JOIN (SELECT ku.TABLE_CATALOG,ku.TABLE_SCHEMA,ku.TABLE_NAME,ku.COLUMN_NAME FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS AS tc INNER JOIN INFORMATION_SCHEMA.KEY_COLUMN_USAGE AS ku ON tc.CONSTRAINT_TYPE = 'PRIMARY KEY' AND tc.CONSTRAINT_NAME = ku.CONSTRAINT_NAME) pk ON  c.TABLE_CATALOG = pk.TABLE_CATALOG AND c.TABLE_SCHEMA = pk.TABLE_SCHEMA AND c.TABLE_NAME = pk.TABLE_NAME AND c.COLUMN_NAME = pk.COLUMN_NAME WHERE c.TABLE_NAME=@TableName ORDER BY c.TABLE_SCHEMA,c.TABLE_NAME, c.ORDINAL_POSITION"
            Dim mycmd As New SqlCommand(sql, DBConnection)
            mycmd.Parameters.AddWithValue("@TableName", Table.Name)

            Sqlreader = mycmd.ExecuteReader

            If Sqlreader.HasRows Then
                While Sqlreader.Read
                    Dim fname As String = Sqlreader.Item(0).ToString
                    ' These four column names are kept out of FieldList and recorded instead as
                    ' "Table--field", for example "users--password_salt".
                    If fname <> "email_status" And fname <> "password_reset_key" And fname <> "password_salt" And fname <> "login_session_key" Then
                        Dim ftype As String = Sqlreader.Item(1).ToString
                        Dim fdefault As String = Sqlreader.Item(2).ToString
                        ' A default stored as ('abc') becomes abc, while numeric defaults such as
                        ' ((0)) keep their parentheses.
                        fdefault = fdefault.Replace("('", "").Replace("')", "")
                        Dim extra As String = Sqlreader.Item(6).ToString
                        ' An IsIdentity value of 1 becomes "auto_increment". Any other value is
                        ' kept as read, including "" when COLUMNPROPERTY gives NULL (a table outside
                        ' the default schema); the string compare keeps that from throwing.
                        If extra = "1" Then
                            extra = "auto_increment"
                        End If
                        Dim key As String = Sqlreader.Item(5).ToString
                        ' Every integer type is reduced to INT; for example, bigint and tinyint
                        ' both become "INT".
                        If ftype.ToLower.Contains("int") Then
                            ftype = "INT"
                        End If
                        Dim newfield As New TableField(fname, ftype, Table, fdefault, extra, key)
                        FieldList.Add(newfield)
                    Else
                        FormHome.LoginRegistrationConfig.PHPRadPseudoFields.Add(Table.Name + "--" + fname)
                    End If
                End While
            End If
            Sqlreader.Close()
        Catch ex As Exception
            ' On an error, its message is shown and the fields gathered so far are still returned.
            MsgBox(ex.Message)
        End Try
        Return FieldList
    End Function

    Public Function ExecuteReader(ByVal CommandText As String) As Object Implements iDB.ExecuteReader
        Dim comd As New SqlCommand(CommandText, DBConnection)
        ' The reader stays open on DBConnection until the caller closes it.
        Return comd.ExecuteReader
    End Function

    Public Function ShowDBViewQuery(Viewname As String) As Object Implements iDB.ShowDBViewQuery
        ' OBJECT_DEFINITION returns the view's SQL text, or NULL when no object has that name.
        Dim cmd As New SqlCommand("SELECT OBJECT_DEFINITION(OBJECT_ID(@viewname))", DBConnection)
        cmd.Parameters.AddWithValue("@viewname", Viewname)
        Return cmd.ExecuteReader
    End Function

    Public Function DropDatabseView(ViewName As String) As Object Implements iDB.DropDatabseView
        Dim cnx As SqlConnection = New SqlConnection(ConnectionString)
        cnx.Open()
        Try
            ' A missing view makes this throw. Finally still closes the connection, and the
            ' exception reaches the caller.
            Dim sqlstr As String = "Drop View " & ViewName
            Dim comd As SqlCommand = New SqlCommand(sqlstr, cnx)
            Dim results As Integer = comd.ExecuteNonQuery()
            Return results
        Finally
            cnx.Close()
        End Try
    End Function

    Public Function ExecuteNonReader(ByVal CommandText As String) As Object Implements iDB.ExecuteNonReader
        Dim cnx As SqlConnection = New SqlConnection(ConnectionString)
        cnx.Open()
        Try
            Dim comd As New SqlCommand(CommandText, cnx)
            ' The affected-row count is returned boxed; any exception propagates after Finally
            ' closes the connection.
            Dim results As Integer = comd.ExecuteNonQuery()
            Return results
        Finally
            cnx.Close()
        End Try
    End Function

    Public Function ListTableFieldValue(ByVal comd As String, field As String) As List(Of String) Implements iDB.ListTableFieldValue
        Dim cnx As SqlConnection = New SqlConnection(ConnectionString)
        cnx.Open()
        Dim Fieldcommand As SqlCommand = New SqlCommand(comd, cnx)
        ' Only the first column of each row is collected, whatever the query selects.
        Dim Dataread As SqlDataReader = Fieldcommand.ExecuteReader()
        Dim lst As List(Of String)
        lst = New List(Of String)

        If Dataread.HasRows Then

            While Dataread.Read
                lst.Add(Dataread.GetValue(0).ToString)
            End While
            cnx.Close()
            Return lst
        End If

        cnx.Close()
        ' An empty result returns Nothing rather than an empty list, so callers must check for
        ' Nothing.
        Return Nothing
    End Function

End Class
