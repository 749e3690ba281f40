' Carries out the iDB operations against MySQL. Connect opens the shared DBConnection, and the
' schema, reader and column methods then run on it until Close is called. CreateDBViewQuery,
' DropDatabseView, ExecuteNonReader and ListTableFieldValue each open and close their own
' connection from ConnectionString, so they do not need Connect. A reader returned on the shared
' connection must be closed by the caller before the next command runs on that connection.
' ExplainTablesFields holds back four login-related columns and records them in a list on FormHome
' instead.
Imports Npgsql
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class MySqlDB
    Implements iDB
    Public ConnectionString As String = ""
    Private DBConnection As MySqlConnection
    Private DBCommand As MySqlCommand
    ''' <summary>
    ''' The constructor only stores the string, and no connection is opened until Connect is called.
    ''' </summary>
    Sub New(Constr As String)
        ConnectionString = Constr
    End Sub

    Public Sub Connect() Implements iDB.Connect
        ' When the connection fails, the error is shown in a message box instead of being thrown.
        ' The caller gets no exception, and later commands on DBConnection fail.
        Try
            DBConnection = New MySqlConnection(ConnectionString)
            DBConnection.Open()
        Catch ex As Exception
            MsgBox("No Connection Established Please make Sure That your MySQL Server is Started" & vbCrLf & vbCrLf & "Error Message:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Could Not Load Database")
        End Try

    End Sub

    Public Sub Close() Implements iDB.Close
        ' Any error is swallowed, including when Connect never ran and DBConnection is Nothing.
        Try
            DBConnection.Close()
        Catch ex As Exception

        End Try
    End Sub
    Public Function CreateDatabase(dbname As String) Implements iDB.CreateDatabase
        ' The name is put into the statement as written, so it must already be a valid MySQL
        ' identifier. A function with no As clause returns Object, which here is the Integer from
        ' ExecuteNonQuery.
        Dim sql As String = "CREATE DATABASE " & dbname
        Dim xc As New MySqlCommand(sql, DBConnection)
        Return xc.ExecuteNonQuery()
    End Function
    Public Function AddColumn(TableName As String, Fieldname As String, FieldType As String) Implements iDB.AddColumn
        ' Backticks inside the names are doubled so that each name stays one quoted identifier;
        ' for example, my`tbl becomes `my``tbl`. FieldType is added raw, so it carries the whole
        ' type text, such as VARCHAR(50) NOT NULL.
        Dim sql As String = "ALTER TABLE `" & TableName.Replace("`", "``") & "` ADD `" & Fieldname.Replace("`", "``") & "` " & FieldType & ";"
        Dim xc As New MySqlCommand(sql, DBConnection)
        Return xc.ExecuteNonQuery()
    End Function

    Public Function ModifyColumn(TableName As String, Fieldname As String, FieldType As String) Implements iDB.ModifyColumn
        ' MODIFY replaces the whole column definition, so FieldType must state the nullability and
        ' default again, or they are lost.
        Dim sql As String = "ALTER TABLE `" & TableName.Replace("`", "``") & "` MODIFY `" & Fieldname.Replace("`", "``") & "` " & FieldType & ";"
        Dim xc As New MySqlCommand(sql, DBConnection)
        Return xc.ExecuteNonQuery()
    End Function

    Public Function ShowDatabases() Implements iDB.ShowDatabases
        ' This is the only reader method here that catches errors, and on failure it returns
        ' Nothing instead of a reader.
        Try
            Dim sql As String = "SHOW databases"
            Dim xc As New MySqlCommand(sql, DBConnection)
            Return xc.ExecuteReader()
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function ShowDataBaseTables() Implements iDB.ShowDataBaseTables
        ' SHOW FULL TABLES returns each name with a Table_type of BASE TABLE or VIEW.
        Dim sql As String = "SHOW FULL TABLES"
        Dim xc As New MySqlCommand(sql, DBConnection)
        Return xc.ExecuteReader
    End Function

    Public Function CreateDBViewQuery(Viewname As String, sql As String) Implements iDB.CreateDBViewQuery
        ' The private connection lets this run without Connect and while a reader is open on
        ' DBConnection. Finally closes it even when the statement fails.
        Dim Connection As New MySqlConnection(ConnectionString)
        Connection.Open()
        Try
            ' OR REPLACE overwrites an existing view of the same name instead of failing.
            Dim qr As String = "CREATE  OR REPLACE VIEW " & Viewname & " AS " & sql
            Dim xc As New MySqlCommand(qr, Connection)
            Dim result As Integer = xc.ExecuteNonQuery()
            Return result
        Finally
            Connection.Close()
        End Try
    End Function


    Public Function ExplainTablesFields(Table As DBTable) As List(Of TableField) Implements iDB.ExplainTablesFields
        ' EXPLAIN returns the columns Field, Type, Null, Key, Default and Extra, so GetValue(4)
        ' reads Default by position, and ToString turns a NULL default into an empty string.
        Dim gxc As New MySqlCommand("EXPLAIN `" & Table.Name.Replace("`", "``") & "`", DBConnection)
        Dim Data As MySqlDataReader = gxc.ExecuteReader()
        Dim ResultField As New List(Of TableField)
        If Data.HasRows Then
            While Data.Read
                ' The name is lowercased before the test, so Email_Status is held back as well.
                Dim fieldName As String = Data.GetString("Field").ToLower
                If fieldName <> "email_status" And fieldName <> "password_reset_key" And fieldName <> "password_salt" And fieldName <> "login_session_key" Then
                    Dim field As New TableField(Data.GetString("Field"), Data.GetString("Type"), Table, Data.GetValue(4).ToString(), Data.GetString("Extra"), Data.GetString("Key"))
                    ResultField.Add(field)
                Else
                    ' The entry has the form table--column, for example users--password_salt,
                    ' using the lowercased column name.
                    FormHome.LoginRegistrationConfig.PHPRadPseudoFields.Add(Table.Name & "--" & fieldName)

                End If
            End While
        End If
        ' The reader is closed before returning so the shared connection can run the next command.
        Data.Close()
        Return ResultField
    End Function

    Public Function ExecuteReader(ByVal CommandText As String) Implements iDB.ExecuteReader
        Dim xc As New MySqlCommand(CommandText, DBConnection)
        Return xc.ExecuteReader
    End Function
    Public Function ShowDBViewQuery(Viewname As String) Implements iDB.ShowDBViewQuery
        Dim xc As New MySqlCommand("SHOW CREATE VIEW " & Viewname, DBConnection)
        Return xc.ExecuteReader()
    End Function
    Public Function DropDatabseView(ViewName As String) Implements iDB.DropDatabseView
        Dim c As New MySqlConnection(ConnectionString)
        c.Open()
        Try
            ' There is no IF EXISTS, so dropping a missing view throws, and the error reaches the
            ' caller after Finally closes the connection.
            Dim cm As String = "Drop View " & ViewName
            Dim x As New MySqlCommand(cm, c)
            Dim z As Integer = x.ExecuteNonQuery
            Return z
        Finally
            c.Close()
        End Try
    End Function

    Public Function ExecuteNonReader(ByVal CommandText As String) Implements iDB.ExecuteNonReader
        Dim dc As New MySqlConnection(ConnectionString)
        dc.Open()
        Try
            Dim xc As New MySqlCommand(CommandText, dc)
            Dim val As Integer = xc.ExecuteNonQuery
            ' The value is the count of rows affected, as reported by ExecuteNonQuery.
            Return val
        Finally
            dc.Close()
        End Try
    End Function
    Public Function ListTableFieldValue(comd As String, field As String) As List(Of String) Implements iDB.ListTableFieldValue
        Dim ds As New MySqlConnection(ConnectionString)
        ds.Open()
        Dim vf As New MySqlCommand(comd, ds)
        Dim data As MySqlDataReader = vf.ExecuteReader
        Dim vals As New List(Of String)
        ' Only the first column of each row is read. When the query returns no rows, the result is
        ' Nothing rather than an empty list, so callers must test for Nothing.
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
