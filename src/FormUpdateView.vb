Imports System.Text.RegularExpressions

''' <summary>
''' Edits the query of the view in Acttable. viewtype "databaseview" reads the view's definition
''' through iDB.ShowDBViewQuery and writes it back through iDB.CreateDBViewQuery; "customview"
''' edits Acttable.CustomSqlText and CustomSqlParams. The name is not changed. On OK the caller
''' runs FormHome.SyncDataBase, which refreshes the view's fields.
''' </summary>
Public Class FormUpdateView

    Public Property viewtype As String = "databaseview"
    Public Property Acttable As DBTable

    Private Sub FormUpdateView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtViewName.Text = ""
        FormSqlEditor1.sqleditor_fctb.Text = ""
        FormSqlEditor1.SqlParamEditor.Text = ""
        ' Only a custom view's query takes parameters; a database view is stored as plain SQL.
        If viewtype = "customview" Then
            Label1.Text = "Update Custom View"
            FormSqlEditor1.PanelParams.Visible = True
        Else
            Label1.Text = "Update Database View"
            FormSqlEditor1.PanelParams.Visible = False
        End If
        Text = Label1.Text

        Try
            TxtViewName.Text = Acttable.Name
            If viewtype = "customview" Then
                FormSqlEditor1.sqleditor_fctb.Text = Acttable.CustomSqlText
                FormSqlEditor1.SqlParamEditor.Text = Acttable.CustomSqlParams
            Else
                FormSqlEditor1.sqleditor_fctb.Text = GetDatabaseViewSql(Acttable.Name)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Reading View")
        End Try
    End Sub

    ''' <summary>
    ''' The view's query as stored in the database. ShowDBViewQuery returns the whole CREATE
    ''' statement (MySQL: "CREATE ALGORITHM=... VIEW `name` AS select ..." in its second column),
    ''' so the first column holding such a statement is taken and only the part after
    ''' "VIEW name AS" is kept.
    ''' </summary>
    Private Function GetDatabaseViewSql(viewname As String) As String
        Dim sql As String = ""
        Dim db As iDB = FormHome.GetSelectedDatabase()
        db.Connect()
        Dim reader As Object = db.ShowDBViewQuery(viewname)
        If reader.Read() Then
            For i = 0 To reader.FieldCount - 1
                Dim m As Match = Regex.Match(reader.GetValue(i).ToString(), "\bVIEW\b.*?\sAS\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If m.Success Then
                    sql = m.Groups(1).Value
                    Exit For
                End If
            Next
        End If
        reader.Close()
        db.Close()
        Return sql
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sql As String = FormSqlEditor1.sqleditor_fctb.Text.Trim
        If sql = "" Then
            MsgBox("Please enter the view's SQL query", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Try
            If viewtype = "customview" Then
                Acttable.CustomSqlText = sql
                Acttable.CustomSqlParams = FormSqlEditor1.SqlParamEditor.Text.Trim
            Else
                Dim db As iDB = FormHome.GetSelectedDatabase()
                db.Connect()
                db.CreateDBViewQuery(Acttable.Name, sql)
                db.Close()
            End If
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Updating View")
        End Try
    End Sub
End Class
