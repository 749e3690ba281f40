''' <summary>
''' Lets the user edit database tables through working copies before they are written back. On load
''' it clones every entry of FormHome.ActiveTables whose Type contains "table" into AllTables, and
''' picks the column type and key lists by whether the configured database is SQLite. The tree lists
''' AllTables in order, so a node's Index is the table's index; selecting a node sets
''' SelectedTreeIndex and Acttable, and UpdateActiveFieldsDatagridView rebinds the grid to that
''' table's Fields. The toolbar handlers add, drop and copy tables and fields, then refresh the tree
''' and grid. Saving hands AllTables to FormHome.StartDBSyncUpdate and closes with OK only when that
''' returns True.
''' </summary>
Public Class FormManageDb
    ''' <summary>
    ''' Working tables in tree order; an index into this list is also the index of the matching
    ''' child node under "Tables".
    ''' </summary>
    Private AllTables As List(Of DBTable)
    ''' <summary>
    ''' Index of the selected table in both AllTables and the tree. If it is out of range,
    ''' UpdateTreeView throws, the exception is caught, and Acttable keeps its previous value.
    ''' </summary>
    Private SelectedTreeIndex As Integer = 0
    ''' <summary>
    ''' Table renames, with Label holding the loaded name and Value the newest name.
    ''' </summary>
    Public Renametablelist As List(Of LabelValue)
    ''' <summary>
    ''' Only entries are removed here, when a field with the same name is dropped.
    ''' </summary>
    Public Renamefieldlist As List(Of TableField)
    Public Acttable As DBTable
    Private DataType As List(Of String)
    Private KeyType As List(Of String)
    ''' <summary>
    ''' Set in Shown when the dialog opens with no tables; after a successful save that leaves at
    ''' least one table, the project is reconnected.
    ''' </summary>
    Private ReconnectProject As Boolean = False

    ''' <summary>
    ''' Closes with Cancel and calls FormHome.SyncDataBase; AllTables is not passed on, so the edits
    ''' made in this dialog are left behind.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        FormHome.SyncDataBase()
    End Sub
    Private Sub FormManageDb_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Under Mono a ToolStripTextBox's hosted box is 1 px wide unless it has a minimum width;
            ' it gets the designer's width of 200.
            DBnameTextbox.TextBox.MinimumSize = New Size(200, 0)
            ' SQLite gets no CHAR or DECIMAL type and no INDEX key; the empty key entry means no
            ' key.
            If FormHome.SystemConfig.DatabaseType.ToUpper = "SQLITE" Then
                DataType = New List(Of String) From {"VARCHAR", "INT", "TEXT", "REAL", "BLOB", "FLOAT", "DATE", "DATETIME", "TIME", "TIMESTAMP"}
                KeyType = New List(Of String) From {"", "PRIMARY", "UNIQUE"}
            Else
                DataType = New List(Of String) From {"VARCHAR", "INT", "TEXT", "CHAR", "DECIMAL", "REAL", "BLOB", "FLOAT", "DATE", "DATETIME", "TIME", "TIMESTAMP"}
                KeyType = New List(Of String) From {"", "PRIMARY", "UNIQUE", "INDEX"}
            End If
            AllTables = New List(Of DBTable)
            Renametablelist = New List(Of LabelValue)
            Renamefieldlist = New List(Of TableField)
            'Make a copy of all table and update.
            Dim AllTablesList As List(Of DBTable) = FormHome.ActiveTables.FindAll(Function(a) a.Type.ToLower.Contains("table"))
            For Each tbl As DBTable In AllTablesList
                Dim newdbtable As DBTable = tbl.Clone
                For Each Field As TableField In newdbtable.Fields
                    ' Records the loaded name, so a later edit to FieldName still leaves the name
                    ' the column had when the dialog opened.
                    Field.OldFieldName = Field.FieldName
                Next
                AllTables.Add(newdbtable)
            Next
            SelectedTreeIndex = 0
            ' Selects the first table and sets Acttable. With no tables the lookup at index 0
            ' throws and is caught, so Acttable stays Nothing.
            UpdateTreeView()
            ' The grid fill is queued to run after Load returns, not called directly.
            Me.BeginInvoke(New MethodInvoker(AddressOf UpdateActiveFieldsDatagridView))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the children of the "Tables" node from AllTables, then reselects the node at
    ''' SelectedTreeIndex and makes that table the active one.
    ''' </summary>
    Public Sub UpdateTreeView()
        Try
            Dim tblnode As TreeNode = TreeViewComponents.Nodes("Tables")
            tblnode.Nodes.Clear()
            tblnode.Text = FormHome.ProjectDatabaseName + " Tables"
            For Each Tbl In AllTables
                tblnode.Nodes.Add(Tbl.Name)
            Next
            tblnode.ExpandAll()
            TreeViewComponents.SelectedNode = tblnode.Nodes(SelectedTreeIndex)
            Acttable = AllTables(SelectedTreeIndex)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Nothing is closed or reconnected unless the sync reports success; on False the dialog
        ' stays open with its edits.
        If FormHome.StartDBSyncUpdate(AllTables) = True Then
            ' With the non-short-circuit And, both conditions are evaluated; the project is
            ' reconnected only if it opened empty and now has tables.
            If AllTables.Count > 0 And ReconnectProject = True Then
                FormHome.ConnectProject(False)
                ReconnectProject = False
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch for Acttable: it unbinds, drops the columns, binds to Fields,
    ''' and adds seven fixed columns.
    ''' </summary>
    Public Sub UpdateActiveFieldsDatagridView()
        Try
            ' Without this, the bound list's properties would add columns of their own next to the
            ' seven added below.
            ActiveFieldsDataGridView.AutoGenerateColumns = False
            ActiveFieldsDataGridView.AutoSize = True
            ' Unbound, and with a fresh BindingContext, so under Mono the grid keeps no current cell
            ' or list position from the rows it showed before (a dropped row, or the last opening);
            ' clearing or adding the columns would throw on them.
            ActiveFieldsDataGridView.DataSource = Nothing
            ActiveFieldsDataGridView.BindingContext = New BindingContext()
            ActiveFieldsDataGridView.Columns.Clear()
            DBnameTextbox.Text = Acttable.Name
            ' An empty table gets a starter layout of 11 rows: an auto-increment INT "id" of size
            ' 11 marked as the primary key, then ten blank VARCHAR fields.
            If Acttable.Fields.Count < 1 Then
                Dim newfield As TableField = New TableField("id", "INT", Acttable, "", "auto_increment", "pri") With {.Size = "11"}
                Acttable.Fields.Add(newfield)
                For i = 0 To 9
                    Acttable.Fields.Add(New TableField("", "VARCHAR", Acttable, "", "", ""))
                Next i
            End If
            ActiveFieldsDataGridView.DataSource = Acttable.Fields
            With ActiveFieldsDataGridView
                .Columns.Add(FormQueryCreator.CreateDatagridTextBox("FieldName", ""))
                .Columns.Add(FormQueryCreator.CreateDatagridComboBox("FieldType", DataType, 2, ""))
                .Columns.Add(FormQueryCreator.CreateDatagridTextBox("DefaultValue", ""))
                .Columns.Add(FormQueryCreator.CreateDatagridTextBox("Size", "Size"))
                .Columns.Add(FormQueryCreator.CreateDatagridCheckBox("Null", "Null"))
                .Columns.Add(FormQueryCreator.CreateDatagridCheckBox("AutoIncrement", "AutoInc"))
                .Columns.Add(FormQueryCreator.CreateDatagridComboBox("KeyType", KeyType, 2, ""))
            End With
            ' Columns are looked up by the same names passed to the helpers above.
            ActiveFieldsDataGridView.Columns("Size").Width = 50
            ActiveFieldsDataGridView.Columns("AutoIncrement").Width = 50
            ActiveFieldsDataGridView.Columns("Null").Width = 50
            ActiveFieldsDataGridView.Columns("KeyType").Width = 100
            ' The check ignores case, so only a KeyType of "primary" in any letter case clears the
            ' warning.
            Dim hasprimarykey As Boolean = Acttable.Fields.Exists(Function(a) a.KeyType.ToUpper = "PRIMARY")
            If hasprimarykey = False Then
                LabelTblFlasher.Text = "Warning: Table Has No Primary Key."
            Else
                LabelTblFlasher.Text = "..."
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        If Acttable IsNot Nothing Then
            ' Adds one blank field and rebuilds the grid so the new row shows; nothing happens
            ' when no table is active.
            Acttable.Fields.Add(New TableField("", "Varchar", Acttable, "", "", ""))
            UpdateActiveFieldsDatagridView()
        End If
    End Sub
    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            If ActiveFieldsDataGridView.SelectedRows.Count > 0 Then
                ' The grid is bound to Fields in list order, so the row index is also the field's
                ' index.
                Dim ind As Integer = ActiveFieldsDataGridView.SelectedRows(0).Index
                Dim itm As TableField = Acttable.Fields(ind)
                Dim resp As Boolean = True
                ' A field with a blank name is dropped without asking.
                If itm.FieldName <> "" Then
                    If MsgBox("Are you sure you want to drop the selected table Field. Any data stored in the fields will be loss.", MsgBoxStyle.YesNo, "Drop Database Table Fields") = MsgBoxResult.Yes Then
                        resp = True
                    Else
                        resp = False
                    End If
                End If
                If resp = True Then
                    Renamefieldlist.RemoveAll(Function(a) a.FieldName = itm.FieldName)
                    ' Ends any open cell edit before the row's item leaves the bound list.
                    ActiveFieldsDataGridView.CancelEdit()
                    Acttable.Fields.Remove(itm)
                    UpdateActiveFieldsDatagridView()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' Named from the count, so with 3 tables the new one is "Table4", moving past any name in use.
            Dim newnum As Integer = AllTables.Count + 1
            Dim newname As String = "Table" & newnum
            ' The check ignores case: with 3 tables where "table4" exists, the new name becomes
            ' "Table5".
            While AllTables.Exists(Function(a) a.Name.ToLower = newname.ToLower)
                newnum += 1
                newname = "Table" & newnum
            End While
            ' The type "base table" contains "table", the same test Load uses for the tables it
            ' loads.
            Dim newtable As DBTable = New DBTable(newname, "base table")
            AllTables.Add(newtable)
            ' Points at the new last entry, so the refresh below selects it and makes it active.
            SelectedTreeIndex = AllTables.Count - 1
            UpdateTreeView()
            UpdateActiveFieldsDatagridView()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If MsgBox("Are you sure you want to drop the table '" & Acttable.Name & "'. You will loose any data in that table and it is undoable.", MsgBoxStyle.YesNo, "Drop Database Table") = MsgBoxResult.Yes Then
                ' Removes the working copy only; Renametablelist keeps any entry for it.
                AllTables.Remove(Acttable)
                ' The selection moves to the previous table: dropping index 2 selects 1, and
                ' dropping index 0 selects the new first table.
                If SelectedTreeIndex > 0 Then
                    SelectedTreeIndex -= 1
                Else
                    SelectedTreeIndex = 0
                End If
                UpdateTreeView()
                UpdateActiveFieldsDatagridView()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            ' The suffix is one more than the number of names that start with the source name,
            ' case-sensitively: copying "Users" while "Users" and "Users2" exist gives "Users3".
            Dim newtable As DBTable = Acttable.Clone
            Dim CountTable As Integer = AllTables.FindAll(Function(a) a.Name.StartsWith(newtable.Name)).Count + 1
            newtable.Name = newtable.Name & CountTable
            AllTables.Add(newtable)
            UpdateTreeView()
            ' The first refresh keeps the old selection; this index then selects the copy on the
            ' second refresh.
            SelectedTreeIndex = AllTables.Count - 1
            UpdateTreeView()
            UpdateActiveFieldsDatagridView()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DBnameTextbox_LostFocus(sender As System.Object, e As System.EventArgs) Handles DBnameTextbox.LostFocus
        Try
            ' A rename is applied when the name box loses focus; a blank entry puts back the
            ' current name.
            Dim newtblname As String = DBnameTextbox.Text.Trim
            If newtblname = "" Then
                DBnameTextbox.Text = Acttable.Name
            ElseIf newtblname.ToLower = Acttable.Name.ToLower Then
                Acttable.Name = newtblname
            Else
                ' Checks names as loaded into FormHome.ActiveTables and the tables added or renamed
                ' in this dialog.
                Dim TableExist As Boolean = FormHome.ActiveTables.Exists(Function(a) a.Name.ToLower = newtblname.ToLower) OrElse AllTables.Exists(Function(a) a.Name.ToLower = newtblname.ToLower)
                If TableExist = True Then
                    MsgBox("The database already has a table or view with this name '" & newtblname & "'. Enter a different name", MsgBoxStyle.Exclamation, "Duplicate Database Table Name")
                    DBnameTextbox.Text = Acttable.Name
                Else

                    ' A rename is recorded only for a table that already exists there. It is keyed
                    ' by the current name, and any earlier entry for that name is replaced. A table
                    ' renamed again before saving keeps its entry, which takes the newest name.
                    Dim earlierRename As LabelValue = Renametablelist.Find(Function(a) a.Value = Acttable.Name)
                    ' A table that was renamed again keeps the same loaded-name key: renaming A to
                    ' B and then to C leaves one entry, A to C.
                    If earlierRename IsNot Nothing Then
                        earlierRename.Value = newtblname
                    ElseIf FormHome.ActiveTables.Exists(Function(a) a.Name.ToLower = Acttable.Name.ToLower) Then
                        Renametablelist.RemoveAll(Function(a) a.Label = Acttable.Name)
                        Renametablelist.Add(New LabelValue(Acttable.Name, newtblname))
                    End If
                    Acttable.Name = newtblname
                    ' SelectedTreeIndex is unchanged, so the refresh keeps the renamed table
                    ' selected.
                    UpdateTreeView()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub TreeViewComponents_NodeMouseClick(sender As System.Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeViewComponents.NodeMouseClick
        Try
            ' Level 1 nodes are the table nodes; a click on the "Tables" root is ignored.
            If e.Node.Level = 1 Then
                SelectedTreeIndex = e.Node.Index
                Acttable = AllTables(SelectedTreeIndex)
                UpdateActiveFieldsDatagridView()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TreeViewComponents_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewComponents.AfterSelect
    End Sub
    Private Sub FormManageDb_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' When the dialog opens on an empty database, it flags a reconnect and prompts the user to
        ' add tables.
        FormNewProject.Hide()
        If AllTables.Count < 1 Then
            ReconnectProject = True
            MsgBox("Database has no table, add tables to the database to continue.", MsgBoxStyle.Information, "Create Database Tables")
        End If
    End Sub
    Private Sub ActiveFieldsDataGridView_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles ActiveFieldsDataGridView.DataError
        ' Every grid data error is cancelled, including the stale text editor case described in
        ' the check box handler below.
        e.Cancel = True
    End Sub
    Private Sub ActiveFieldsDataGridView_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles ActiveFieldsDataGridView.CellContentClick
        ' A clicked check box is written to its field at once from its own value, and its edit is
        ' ended: under Mono the grid's commit reads the text editor left from an earlier cell,
        ' which DataError cancels, and the grid then keeps the check box cell in edit mode.
        Dim cell = TryCast(ActiveFieldsDataGridView.CurrentCell, DataGridViewCheckBoxCell)
        If cell IsNot Nothing Then
            cell.Value = cell.EditingCellFormattedValue
            ActiveFieldsDataGridView.CancelEdit()
        End If
    End Sub
End Class
