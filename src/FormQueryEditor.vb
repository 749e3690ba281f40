' Edits one SQL query as text plus parameters. SqlQuery must be set before Load, which parses it
' through FormHome.ParseSqlQuery. Button2 writes both editors back into Sql, rebuilds SqlQuery
' with Sql.ToString and closes with OK.
Imports System.Windows.Forms

Public Class FormQueryEditor
    Public Sql As SqlQuery

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Sql.Text = Me.FormSqlEditor1.sqleditor_fctb.Text
        Me.Sql.Params = FormSqlEditor1.SqlParamEditor.Text
        Me.SqlQuery = Me.Sql.ToString
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Property SqlQuery As String

    Private Sub FormQueryEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Sql = FormHome.ParseSqlQuery(SqlQuery)
        Me.FormSqlEditor1.sqleditor_fctb.Text = Me.Sql.Text
        Me.FormSqlEditor1.SqlParamEditor.Text = Me.Sql.Params
    End Sub
End Class
