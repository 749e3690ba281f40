''' <summary>
''' Adds a view. viewtype "databaseview" creates the view in the database through
''' iDB.CreateDBViewQuery; "customview" adds a project table of type "customview" that holds the
''' query in CustomSqlText and its parameters in CustomSqlParams. On OK the caller runs
''' FormHome.SyncDataBase, which picks up the database view, or fills the custom view's fields
''' through DBTable.UpdateCustomFields.
''' </summary>
Public Class FormAddView

    Public Property viewtype As String = "databaseview"

    Private Sub FormAddView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default instance is reused, so each opening starts empty.
        TxtViewName.Text = ""
        FormSqlEditor1.sqleditor_fctb.Text = ""
        FormSqlEditor1.SqlParamEditor.Text = ""
        ' Only a custom view's query takes parameters; a database view is stored as plain SQL.
        If viewtype = "customview" Then
            Label1.Text = "Add Custom View"
            FormSqlEditor1.PanelParams.Visible = True
        Else
            Label1.Text = "Add Database View"
            FormSqlEditor1.PanelParams.Visible = False
        End If
        Text = Label1.Text
        TxtViewName.Select()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim viewname As String = TxtViewName.Text.Trim
        Dim sql As String = FormSqlEditor1.sqleditor_fctb.Text.Trim
        If viewname = "" Or sql = "" Then
            MsgBox("Please enter the view name and its SQL query", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Try
            If viewtype = "customview" Then
                ' SyncDataBase matches project tables to database tables by name, so a custom view
                ' may not share a name with another table or view.
                If FormHome.ActiveTables.Exists(Function(t) t.Name.ToLower = viewname.ToLower) Then
                    MsgBox("A table or view named '" & viewname & "' already exists in the project", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                Dim view As New DBTable(viewname, "customview")
                view.CustomSqlText = sql
                view.CustomSqlParams = FormSqlEditor1.SqlParamEditor.Text.Trim
                FormHome.ActiveTables.Add(view)
                ' The same menu entry SyncDataBase gives a table or view new to the project.
                If FormHome.ProjectMenuCollection.Count > 0 Then
                    FormHome.ProjectMenuCollection.First.MenuList.Add(New ProjectMenu(AppFunc.SanitizeStringVariable(view.Name, "_"), view.DisplayLabel))
                End If
            Else
                Dim db As iDB = FormHome.GetSelectedDatabase()
                db.Connect()
                db.CreateDBViewQuery(viewname, sql)
                db.Close()
            End If
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Creating View")
        End Try
    End Sub
End Class
