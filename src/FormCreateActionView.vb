' Shows the action pages of type "custom" from the home form's action table in a grid. It binds
' the selected page's custom SQL to the editor, and lets the user run that SQL, build it in a
' query designer, add pages or remove them. LoadActionPage rebuilds the filtered list Alist, and
' grid row indices are used directly as indices into Alist, so the grid is reloaded after every
' change to the underlying collection. A row click runs SetActionSqlText, which rebinds the editor
' and turns the remove button and editor panel on or off.
Imports FastColoredTextBoxNS
Public Class FormCreateActionView
    ''' <summary>
    ''' Holds only the custom pages, in source order; as the grid's DataSource, grid row r
    ''' corresponds to Alist(r).
    ''' </summary>
    Dim Alist As New List(Of ActionPage)
    Private Sub FormCreateDataView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadActionPage()
    End Sub
    Sub LoadActionPage()
        Try
            Alist.Clear()

            For Each action As ActionPage In FormHome.ActTable.ActionPages
                If action.Type.ToLower = "custom" Then
                    Alist.Add(action)
                End If
            Next
            ' Columns are cleared and DataSource reset first, so repeated loads do not stack
            ' duplicate Name columns; with no custom pages the grid stays empty.
            DataGridViewViews.Columns.Clear()
            DataGridViewViews.DataSource = Nothing
            If Alist.Count > 0 Then
                DataGridViewViews.AutoGenerateColumns = False
                DataGridViewViews.AutoSize = True
                DataGridViewViews.DataSource = Alist
                With DataGridViewViews
                    .Columns.Add(FormHome.CreateDatagridTextBox("Name"))
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub DataGridViewViews_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewViews.CellClick
        SetActionSqlText()
    End Sub
    Sub SetActionSqlText()
        ' Gives -1 when no row is selected, which disables removal and the editor panel.
        Dim r As Integer = If(DataGridViewViews.SelectedRows.Count > 0, DataGridViewViews.SelectedRows(0).Index, -1)
        If r > -1 Then
            Dim action As ActionPage = Alist(r)
            With sqleditor_fctb
                ' Old bindings are cleared first, because WinForms throws when a second binding
                ' targets the same "Text" property.
                ClearBindings(sqleditor_fctb)
                ' OnPropertyChanged writes each edit straight into the page's CustomSqlText as the
                ' user types.
                .DataBindings.Add("Text", action, "CustomSqlText", True, DataSourceUpdateMode.OnPropertyChanged)

            End With

            ToolStripButtonRemoveView.Enabled = True
            SplitContainer2.Panel2.Enabled = True
        Else
            ToolStripButtonRemoveView.Enabled = False
            SplitContainer2.Panel2.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Buttonremoveview_Click(sender As Object, e As EventArgs)

    End Sub
    Sub RemoveActionPage()
        Try
            ' With no selected row this indexing throws, and the Catch below reports it and
            ' reloads the grid.
            Dim r As Integer = DataGridViewViews.SelectedRows(0).Index
            If r > -1 Then
                Dim message As String = "Are You Sure You Want to Drop this View"
                Dim action As ActionPage = Alist(r)
                If MsgBox(message, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    FormHome.ActTable.ActionPages.Remove(action)
                    FormHome.UpdateActionPageDatSource()

                    ' Matches the menu whose path equals the page's table name, ignoring case, and
                    ' skips pages without a table; the submenu entry is then matched against the
                    ' page name.
                    Dim menu As ProjectMenu = FormHome.ProjectMenuList.Find(Function(p) Not IsNothing(action.Table) AndAlso p.path.ToLower() = action.Table.Name.ToLower)
                    If Not IsNothing(menu) Then
                        menu.submenu.Remove(menu.submenu.Find(Function(o) o.path.ToLower() = action.Name.ToLower))
                    End If

                    ' Reloading keeps Alist and the grid indices in step with the shortened
                    ' collection.
                    LoadActionPage()
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            LoadActionPage()
        End Try
    End Sub

    Private Sub FormCreateActionView_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The form opens with nothing selected, so nothing is bound until the user clicks a row.
        ToolStripButtonRemoveView.Enabled = False
        DataGridViewViews.ClearSelection()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            Dim sqlcommand As String = sqleditor_fctb.Text
            ' Only text that starts with "select" after trimming runs; anything else is skipped
            ' without a message.
            If sqlcommand.ToLower.Trim.StartsWith("select") Then
                Dim dt As New DataTable


                Dim db As iDB = FormHome.GetSelectedDatabase
                db.Connect()
                ' The nested Finally blocks close the reader before the connection, even if
                ' loading fails.
                Try
                    Dim dtr = db.ExecuteReader(sqlcommand)
                    Try
                        dt.Load(dtr)
                    Finally
                        dtr.Close()
                    End Try

                    DataGridView1.DataSource = dt
                Finally
                    db.Close()
                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.Click
        FormAddActionPage.ShowDialog()
        ' Reloads after the dialog closes so newly added custom pages appear.
        LoadActionPage()
    End Sub

    Private Sub DataGridViewViews_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewViews.CellContentClick

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' Only SELECT text is handed to the designer as a starting point; otherwise it opens with
        ' its previous SqlText.
        If sqleditor_fctb.Text.Trim.ToLower.StartsWith("select") Then
            FormQueryCreator.SqlText = sqleditor_fctb.Text
        End If

        ' The editor text is replaced only when the designer returns OK.
        If FormQueryCreator.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sqleditor_fctb.Text = FormQueryCreator.SqlText
        End If

    End Sub

    Private Sub ToolStripButtonRemoveView_Click(sender As Object, e As EventArgs) Handles ToolStripButtonRemoveView.Click
        RemoveActionPage()
    End Sub
End Class
