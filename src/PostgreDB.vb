' Carries out the same iDB operations for PostgreSQL through Npgsql, shaping its results to look
' like the MySQL ones. ShowDataBaseTables returns a name and a table type with the same type texts
' as SHOW FULL TABLES. ExplainTablesFields turns serial columns into auto_increment primary keys
' and integer into INT before building TableField objects. As in the MySQL class, Connect opens
' the shared DBConnection for the reader and schema methods, while the view, non-query and list
' methods use their own connections. Identifiers are not quoted here, so PostgreSQL folds unquoted
' names to lowercase.
Imports Npgsql
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class PostgreDB
    Implements iDB
    Public ConnectionString As String
    Private DBConnection As NpgsqlConnection
    Private DBCommand As NpgsqlCommand
    Sub New(Constr As String)
        ConnectionString = Constr
    End Sub
    Public Sub Connect() Implements iDB.Connect
        Try
            ' When the connection fails, a message box is shown and no exception reaches the
            ' caller.
            DBConnection = New NpgsqlConnection(ConnectionString)
            DBConnection.Open()
        Catch ex As Exception
            MsgBox("No Connection Established Please make Sure That your MySQL Server is Started" & vbCrLf & vbCrLf & "Error Message:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Could Not Load Database")
        End Try
    End Sub
    Public Function ShowDBViewQuery(Viewname As String) Implements iDB.ShowDBViewQuery
        ' The statement is built inside the query, so the reader's only column holds a complete
        ' CREATE VIEW text. The view name is bound as a parameter and is not concatenated.
        Dim xc As New NpgsqlCommand("SELECT 'CREATE VIEW ' || viewname || ' AS ' || definition FROM pg_views WHERE viewname = @viewname", DBConnection)
        xc.Parameters.AddWithValue("@viewname", Viewname)
        Return xc.ExecuteReader()
    End Function
    Public Function DropDatabseView(ViewName As String) Implements iDB.DropDatabseView
        ' Using disposes the connection even if the command throws; the explicit Close covers only
        ' the normal path.
        Using c As New NpgsqlConnection(ConnectionString)
        c.Open()
        Dim cm As String = "Drop View " & ViewName
        Dim x As New NpgsqlCommand(cm, c)
        Dim z As Integer = x.ExecuteNonQuery
        c.Close()
        Return z
        End Using
    End Function

    Public Sub Close() Implements iDB.Close
        ' Errors are swallowed, including a Nothing connection when Connect never ran.
        Try
            DBConnection.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Function ShowDatabases() Implements iDB.ShowDatabases
        ' Excluding templates drops template0 and template1, so only databases that users can work
        ' in are listed.
        Dim sql As String = "SELECT datname FROM pg_database WHERE datistemplate = false"
        Dim xc As New NpgsqlCommand(sql, DBConnection)
        Return xc.ExecuteReader()
    End Function
    Public Function CreateDatabase(DBName As String) Implements iDB.CreateDatabase
        ' The unquoted name is folded to lowercase, so MyDb creates mydb.
        Dim sql As String = "CREATE DATABASE " & DBName
        Dim xc As New NpgsqlCommand(sql, DBConnection)
        Return xc.ExecuteNonQuery()
    End Function
    Public Function AddColumn(TableName As String, Fieldname As String, FieldType As String) Implements iDB.AddColumn
        Dim sql As String = "ALTER TABLE " & TableName & " ADD COLUMN " & Fieldname & " " & FieldType & ";"
        Dim xc As New NpgsqlCommand(sql, DBConnection)
        Return xc.ExecuteNonQuery()
    End Function

    Public Function ModifyColumn(TableName As String, Fieldname As String, FieldType As String) Implements iDB.ModifyColumn
        ' Unlike MySQL's MODIFY, ALTER COLUMN TYPE changes only the type and keeps the nullability
        ' and default. A change PostgreSQL cannot cast implicitly fails, because there is no USING
        ' clause.
        Dim sql As String = "ALTER TABLE " & TableName & " ALTER COLUMN " & Fieldname & " TYPE " & FieldType & ";"
        Dim xc As New NpgsqlCommand(sql, DBConnection)
        Return xc.ExecuteNonQuery()
    End Function

    Public Function ShowDataBaseTables() Implements iDB.ShowDataBaseTables
        ' Only the public schema is read, and the table_type values BASE TABLE and VIEW match what
        ' MySQL's SHOW FULL TABLES reports.
        Dim sql As String = "SELECT table_name,table_type FROM information_schema.tables  WHERE (table_type = 'BASE TABLE' or table_type = 'VIEW') AND (table_schema = 'public')"
        Dim xc As New NpgsqlCommand(sql, DBConnection)
        Return xc.ExecuteReader()
    End Function
    Public Function ExplainTablesFields(Table As DBTable) As List(Of TableField) Implements iDB.ExplainTablesFields
        Dim ResultField As New List(Of TableField)
        Try
            ' The table name is passed as a parameter. Only the public schema is read, as in
            ' ShowDataBaseTables, and the columns come in table order.
            Dim sql As String = "select column_name, data_type,column_default, numeric_precision, numeric_scale from INFORMATION_SCHEMA.COLUMNS where table_name = @tablename and table_schema = 'public' order by ordinal_position"
            Dim gxc As New NpgsqlCommand(sql, DBConnection)
            ' Npgsql binds the name with or without the @ prefix. Table.Name must match the stored
            ' case; for example, a table created unquoted as Users is stored as users.
            gxc.Parameters.AddWithValue("tablename", Table.Name)
            Using Data As NpgsqlDataReader = gxc.ExecuteReader()
            If Data.HasRows Then
                While Data.Read
                    ' key stays empty unless the column turns out to be a serial column.
                    Dim key As String = ""

                    Dim fieldName As String = ""
                    Dim fieldtype As String = ""

                    fieldName = Data.Item(0).ToString
                    ' This test is case-sensitive, unlike the MySQL class. Column names from
                    ' unquoted DDL are already lowercase.
                    If fieldName <> "email_status" And fieldName <> "password_reset_key" And fieldName <> "password_salt" And fieldName <> "login_session_key" Then
                        fieldtype = Data.Item(1).ToString
                        Dim Extra As String = Data.Item(2).ToString
                        Dim extra2 As String = ""
                        ' A default such as nextval('users_id_seq'::regclass) marks a serial
                        ' column. It is reported as auto_increment and PRI, and the default is
                        ' cleared so the sequence call is not passed on as a default value.
                        If Extra.Contains("nextval") Then
                            extra2 = "auto_increment"
                            key = "PRI"
                            Extra = ""
                        End If
                        If Extra.Contains("nextval") And Extra.Contains("seq") Then
                            fieldtype = "INT"
                        End If
                        ' For example, a serial id column has the data_type integer and leaves
                        ' here as INT. Other types keep their information_schema names, such as
                        ' character varying.
                        If fieldtype.ToLower() = "integer" Then
                            fieldtype = "INT"
                        End If
                        ' A numeric column with a declared precision keeps it with its scale, as
                        ' numeric(10,2), which TableField reads as the field's size.
                        If fieldtype = "numeric" And Data.Item(3).ToString <> "" Then
                            ' An unconstrained numeric column has a NULL precision, whose text is
                            ' empty, so it skips this step and stays plain numeric.
                            fieldtype &= "(" & Data.Item(3).ToString & "," & Data.Item(4).ToString & ")"
                        End If
                        ' The arguments follow the same order as the MySQL class: the default
                        ' where MySQL passes its Default column, extra2 where MySQL passes Extra,
                        ' and then the key.
                        Dim field As New TableField(fieldName, fieldtype, Table, Extra, extra2, key)
                        ResultField.Add(field)
                    Else
                        ' The held-back column is recorded as table--column, for example
                        ' users--password_salt.
                        FormHome.LoginRegistrationConfig.PHPRadPseudoFields.Add(Table.Name & "--" & fieldName)

                    End If

                End While
            End If
            End Using

        Catch ex As Exception
            ' On any error, a message is shown and the fields read so far are returned. The result
            ' may be an empty list, but it is never Nothing.
            MsgBox(ex.Message)
        End Try
        Return ResultField
    End Function

    Public Function CreateDBViewQuery(Viewname As String, sql As String) Implements iDB.CreateDBViewQuery
        Using Connection As New NpgsqlConnection(ConnectionString)
        Connection.Open()
        ' The view is dropped first because CREATE OR REPLACE VIEW in PostgreSQL rejects a changed
        ' column list. Without CASCADE, the drop fails if other views depend on this one.
        Dim qr As String = "DROP VIEW IF EXISTS " & Viewname & ";CREATE VIEW " & Viewname & " AS " & sql
        Dim xc As New NpgsqlCommand(qr, Connection)
        Dim result As Integer = xc.ExecuteNonQuery()
        Connection.Close()
        Return result
        End Using
    End Function

    Public Function ExecuteReader(ByVal CommandText As String) Implements iDB.ExecuteReader
        Dim xc As New NpgsqlCommand(CommandText, DBConnection)
        ' The reader runs on the shared connection, and Npgsql allows one open reader per
        ' connection, so the caller must close it before issuing another command.
        Return xc.ExecuteReader
    End Function

    Public Function ExecuteNonReader(ByVal CommandText As String) Implements iDB.ExecuteNonReader
        Using dc As New NpgsqlConnection(ConnectionString)
        dc.Open()
        Dim xc As New NpgsqlCommand(CommandText, dc)
        Dim val As Integer = xc.ExecuteNonQuery
        dc.Close()
        ' The value is the result of ExecuteNonQuery. Using disposes the connection if the command
        ' throws.
        Return val
        End Using
    End Function
    Public Function ListTableFieldValue(comd As String, field As String) As List(Of String) Implements iDB.ListTableFieldValue
        Dim ds As New NpgsqlConnection(ConnectionString)
        ds.Open()
        Dim vf As New NpgsqlCommand(comd, ds)
        Dim data As NpgsqlDataReader = vf.ExecuteReader
        Dim vals As New List(Of String)
        ' Only the first column is read, and a query with no rows returns Nothing instead of an
        ' empty list.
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
