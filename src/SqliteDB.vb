Imports System.Data.SQLite
Imports System.IO
''' <summary>
''' SQLite counterpart of MySqlDB and PostgreDB. ConnectionString is the database file's path, as
''' FormNewProject stores it. Connect opens one shared connection; view creation, view drop,
''' ExecuteNonReader and ListTableFieldValue open and close their own connection instead. Table
''' types and fields are reported the way MySQL reports them ("BASE TABLE"/"VIEW", "PRI",
''' "auto_increment").
''' </summary>
Public Class SqliteDB
    Implements iDB
    Public ConnectionString As String = ""
    Private DBConnection As SQLiteConnection
    Private Readers As New List(Of SQLiteDataReader)
    Sub New(Constr As String)
        ConnectionString = Constr
    End Sub

    ''' <summary>
    ''' The path may use "\" (FormNewProject writes it so); the native library does not map
    ''' separators the way MONO_IOMAP does for managed file access, so they are mapped here.
    ''' </summary>
    Private Shared Function FilePath(dbpath As String) As String
        Return dbpath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' Creates an empty database file.
    ''' </summary>
    Public Shared Sub CreateFile(dbpath As String)
        SQLiteConnection.CreateFile(FilePath(dbpath))
    End Sub

    Private Function OpenReader(xc As SQLiteCommand) As SQLiteDataReader
        Dim dr As SQLiteDataReader = xc.ExecuteReader()
        Readers.Add(dr)
        Return dr
    End Function

    Private Function NewConnection() As SQLiteConnection
        ' A missing file is an error, like a missing database on a server, rather than being
        ' created empty.
        Dim cs As New SQLiteConnectionStringBuilder With {.DataSource = FilePath(ConnectionString), .FailIfMissing = True}
        Return New SQLiteConnection(cs.ConnectionString)
    End Function

    Public Sub Connect() Implements iDB.Connect
        Try
            DBConnection = NewConnection()
            DBConnection.Open()
        Catch ex As Exception
            MsgBox("No Connection Established Please make Sure That the SQLite Database File Exists" & vbCrLf & vbCrLf & "Error Message:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Could Not Load Database")
        End Try
    End Sub

    ''' <summary>
    ''' Readers handed out on the shared connection are closed too: a reader left open keeps its
    ''' read lock on the file after the connection closes, and writes then fail with "database is
    ''' locked". Callers such as DBTable.UpdateCustomFields close only the connection.
    ''' </summary>
    Public Sub Close() Implements iDB.Close
        Try
            For Each dr As SQLiteDataReader In Readers
                dr.Close()
            Next
            Readers.Clear()
            DBConnection.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An SQLite database is a file, so dbname is the path of the file to create.
    ''' </summary>
    Public Function CreateDatabase(dbname As String) As Object Implements iDB.CreateDatabase
        CreateFile(dbname)
        Return 0
    End Function

    Public Function AddColumn(TableName As String, Fieldname As String, FieldType As String) As Object Implements iDB.AddColumn
        Dim sql As String = "ALTER TABLE `" & TableName.Replace("`", "``") & "` ADD COLUMN `" & Fieldname.Replace("`", "``") & "` " & FieldType & ";"
        Dim xc As New SQLiteCommand(sql, DBConnection)
        Return xc.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' SQLite cannot change a column's declared type in place, and it does not enforce declared
    ''' lengths, so a column already holds values of any length. Nothing is run.
    ''' </summary>
    Public Function ModifyColumn(TableName As String, Fieldname As String, FieldType As String) As Object Implements iDB.ModifyColumn
        Return 0
    End Function

    ''' <summary>
    ''' A file holds one database, "main"; the reader has its name in column 0.
    ''' </summary>
    Public Function ShowDatabases() As Object Implements iDB.ShowDatabases
        Try
            Dim xc As New SQLiteCommand("SELECT name FROM pragma_database_list", DBConnection)
            Return OpenReader(xc)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Column 0 is the name and column 1 the type, "BASE TABLE" or "VIEW" as MySQL's SHOW FULL
    ''' TABLES gives it. SQLite's own tables (sqlite_sequence and the like) are left out.
    ''' </summary>
    Public Function ShowDataBaseTables() As Object Implements iDB.ShowDataBaseTables
        Dim sql As String = "SELECT name, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS table_type FROM sqlite_master WHERE type IN ('table', 'view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name"
        Dim xc As New SQLiteCommand(sql, DBConnection)
        Return OpenReader(xc)
    End Function

    ''' <summary>
    ''' SQLite has no CREATE OR REPLACE VIEW, so an existing view is dropped first. SQLite checks a
    ''' view's tables and columns only when it is read, so the new view is read once in the same
    ''' transaction: a view over a missing table fails here, as on MySQL, and is rolled back when
    ''' the command and connection are disposed, which frees the file.
    ''' </summary>
    Public Function CreateDBViewQuery(Viewname As String, sql As String) As Object Implements iDB.CreateDBViewQuery
        Dim name As String = "`" & Viewname.Replace("`", "``") & "`"
        Dim qr As String = "BEGIN;DROP VIEW IF EXISTS " & name & ";CREATE VIEW " & name & " AS " & sql & ";SELECT * FROM " & name & " LIMIT 0;COMMIT;"
        Using Connection As SQLiteConnection = NewConnection(), xc As New SQLiteCommand(qr, Connection)
            Connection.Open()
            Return xc.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Builds the fields as MySqlDB does from EXPLAIN: the declared type (INTEGER reported as INT,
    ''' the name the editor lists), key "PRI" for primary key columns and "UNI" for a column with
    ''' its own unique index, the default without its SQL quotes, and "auto_increment" for the
    ''' INTEGER PRIMARY KEY column that SQLite fills itself. Null is set from the column's NOT NULL.
    ''' </summary>
    Public Function ExplainTablesFields(Table As DBTable) As List(Of TableField) Implements iDB.ExplainTablesFields
        Dim sql As String = "SELECT c.name, c.type, c.dflt_value, c.pk, " &
            "(SELECT COUNT(*) FROM pragma_table_info(@tablename) WHERE pk > 0) AS pkcount, " &
            "EXISTS (SELECT 1 FROM pragma_index_list(@tablename) il JOIN pragma_index_info(il.name) ii " &
            "WHERE il.""unique"" = 1 AND ii.name = c.name AND (SELECT COUNT(*) FROM pragma_index_info(il.name)) = 1) AS isunique, " &
            "c.""notnull"" FROM pragma_table_info(@tablename) c ORDER BY c.cid"
        Dim gxc As New SQLiteCommand(sql, DBConnection)
        gxc.Parameters.AddWithValue("@tablename", Table.Name)
        Dim Data As SQLiteDataReader = gxc.ExecuteReader()
        Dim ResultField As New List(Of TableField)
        While Data.Read
            Dim fieldName As String = Data.GetString(0)
            If fieldName.ToLower <> "email_status" And fieldName.ToLower <> "password_reset_key" And fieldName.ToLower <> "password_salt" And fieldName.ToLower <> "login_session_key" Then
                Dim fieldtype As String = Data.GetValue(1).ToString
                Dim pk As Long = Data.GetInt64(3)
                Dim key As String = ""
                Dim extra As String = ""
                If pk > 0 Then
                    key = "PRI"
                    ' Only a lone primary key declared exactly INTEGER is the rowid, which SQLite
                    ' numbers itself.
                    If fieldtype.ToUpper = "INTEGER" And Data.GetInt64(4) = 1 Then
                        extra = "auto_increment"
                    End If
                ElseIf Data.GetInt64(5) = 1 Then
                    key = "UNI"
                End If
                If fieldtype.ToUpper.StartsWith("INTEGER") Then
                    fieldtype = "INT" & fieldtype.Substring(7)
                End If
                ' dflt_value is the default's SQL text: 'abc' becomes abc, NULL becomes "".
                Dim dftval As String = Data.GetValue(2).ToString
                If dftval.Length >= 2 And dftval.StartsWith("'") And dftval.EndsWith("'") Then
                    dftval = dftval.Substring(1, dftval.Length - 2).Replace("''", "'")
                ElseIf dftval.ToUpper = "NULL" Then
                    dftval = ""
                End If
                Dim field As New TableField(fieldName, fieldtype, Table, dftval, extra, key)
                ' SqliteDBSYnc rebuilds a table from these fields, so a NOT NULL column must stay
                ' so in the project or the rebuild would drop the constraint.
                If Data.GetInt64(6) = 1 Then
                    field.Null = False
                End If
                ResultField.Add(field)
            Else
                FormHome.LoginRegistrationConfig.PHPRadPseudoFields.Add(Table.Name & "--" & fieldName.ToLower)
            End If
        End While
        Data.Close()
        Return ResultField
    End Function

    Public Function ExecuteReader(ByVal CommandText As String) As Object Implements iDB.ExecuteReader
        Dim xc As New SQLiteCommand(CommandText, DBConnection)
        Return OpenReader(xc)
    End Function

    ''' <summary>
    ''' Column 0 is the view name and column 1 its CREATE VIEW statement.
    ''' </summary>
    Public Function ShowDBViewQuery(Viewname As String) As Object Implements iDB.ShowDBViewQuery
        Dim xc As New SQLiteCommand("SELECT name, sql FROM sqlite_master WHERE type = 'view' AND name = @viewname", DBConnection)
        xc.Parameters.AddWithValue("@viewname", Viewname)
        Return OpenReader(xc)
    End Function

    Public Function DropDatabseView(ViewName As String) As Object Implements iDB.DropDatabseView
        Using c As SQLiteConnection = NewConnection(), x As New SQLiteCommand("DROP VIEW `" & ViewName.Replace("`", "``") & "`", c)
            c.Open()
            Return x.ExecuteNonQuery
        End Using
    End Function

    Public Function ExecuteNonReader(ByVal CommandText As String) As Object Implements iDB.ExecuteNonReader
        Using dc As SQLiteConnection = NewConnection(), xc As New SQLiteCommand(CommandText, dc)
            dc.Open()
            Return xc.ExecuteNonQuery
        End Using
    End Function

    ''' <summary>
    ''' Like MySqlDB: the first column of each row, or Nothing when there are no rows.
    ''' </summary>
    Public Function ListTableFieldValue(comd As String, field As String) As List(Of String) Implements iDB.ListTableFieldValue
        Dim ds As SQLiteConnection = NewConnection()
        ds.Open()
        Dim vf As New SQLiteCommand(comd, ds)
        Dim data As SQLiteDataReader = vf.ExecuteReader
        Dim vals As New List(Of String)
        If data.HasRows Then
            While data.Read
                vals.Add(data.GetValue(0).ToString)
            End While
            ds.Close()
            Return vals
        Else
            ds.Close()
            Return Nothing
        End If
    End Function
End Class
