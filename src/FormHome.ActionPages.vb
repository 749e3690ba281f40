' Event handlers of the main form that tie the database tree, the action-pages grid, the
' page-fields grid, the preview browser and the menus to the shared selection state: ActTable,
' ActActionPage, ActActionPageIndex, ActActionFieldIndex, DbTreeviewSelectedTableType and
' DbTreeviewSelectedLevel. Selecting a tree node in DatabaseTreeView_AfterSelect sets the table,
' the node type and the level. UpdateActionPageDatSource then rebinds the pages grid to that
' table, and a selected row drives SetActiveActionProperties. The field buttons change the list of
' ActActionPage that matches its Type and refresh with SetActActionFieldsDataSource. The context
' menu and the primary-key commands read the node recorded by the mouse handlers, and many
' handlers use an empty Catch, so a failure stops the handler quietly and keeps whatever it had
' already changed.
Partial Public Class FormHome
    Inherits System.Windows.Forms.Form


#Region "Persistent Properties"

    '////////////// MUST BE PROPERY SET ON LOAD
#End Region

    '////////////// LIST CONTAINING ALL THE LOADED TABLES


    'TEMPORAL Variables===========================================
    '-------!Should be the first thibg to be checked in erros!
    '------HELP NEED TO KNOW WHERE TO USE WHAT
    Public WinCodeEditor As FormCodeEditor 'stores object for windowEditor

    '===============================END OF TEMPORARY

    Dim DbTreeviewSelectedLevel As Integer

    ''' <summary>
    ''' Every optional item is hidden first, so each opening shows only the items the current type
    ''' and level allow. Enabled is set only on the two key items and otherwise keeps its last
    ''' value.
    ''' </summary>
    Private Sub DBTreeViewContextMenu_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles DBTreeViewContextMenu.Opening
        CreateCustomView.Visible = False
        UpdateCustomView.Visible = False
        RemoveCustomView.Visible = False
        DropDatabaseView.Visible = False
        CreateDatabaseViewToolStripMenuItem.Visible = False
        UpdateDatabaseView.Visible = False
        SetAsPrimaryKeyToolStripMenuItem.Visible = False
        RemovePrimaryKeyToolStripMenuItem.Visible = False
        ' Level 2 is a field node under a table or view, and its index is read as a position in
        ' ActTable.Fields. DbTreeviewSelectedLevel and the type come from the last AfterSelect,
        ' which a right press on a node raises for that node.
        If (DbTreeviewSelectedTableType = "views" Or DbTreeviewSelectedTableType = "tables") AndAlso DbTreeviewSelectedLevel = 2 Then
            SetAsPrimaryKeyToolStripMenuItem.Visible = True
            RemovePrimaryKeyToolStripMenuItem.Visible = True
            Dim fP As TableField = ActTable.Fields(DatabaseTreeView.SelectedNode.Index)
            ' A field already marked as key can only be removed, and any other field can only be
            ' set, so exactly one of the two items is enabled.
            If fP.PrimaryKey Then
                SetAsPrimaryKeyToolStripMenuItem.Enabled = False
                RemovePrimaryKeyToolStripMenuItem.Enabled = True

            Else
                SetAsPrimaryKeyToolStripMenuItem.Enabled = True
                RemovePrimaryKeyToolStripMenuItem.Enabled = False

            End If
        End If


        ' Custom views offer Create on the group node (level 0) and Update/Remove on an item
        ' (level 1). Database views offer Create on the group and Drop/Update on a view. Plain
        ' tables show only the key items from the block above.
        If DbTreeviewSelectedTableType = "customviews" Then
            If DbTreeviewSelectedLevel = 0 Then
                CreateCustomView.Visible = True
            ElseIf DbTreeviewSelectedLevel = 1 Then
                UpdateCustomView.Visible = True
                RemoveCustomView.Visible = True

            End If

        ElseIf DbTreeviewSelectedTableType = "views" Then
            If DbTreeviewSelectedLevel = 0 Then
                CreateDatabaseViewToolStripMenuItem.Visible = True
            ElseIf DbTreeviewSelectedLevel = 1 Then
                DropDatabaseView.Visible = True
                UpdateDatabaseView.Visible = True
            End If


        End If
    End Sub

    Private Sub ButtonCreateViewPage_Click_2(sender As System.Object, e As System.EventArgs) Handles ButtonCreateViewPage.Click
        ' Shown as a modal dialog, so the handler returns only after the dialog closes.
        FormCreateActionView.ShowDialog()


    End Sub

    ''' <summary>
    ''' Fills the four caption labels from the current table, page and field name. ProperCase turns
    ''' "order items" into "Order Items", so the first label reads "Order Items Pages".
    ''' </summary>
    Public Sub SetCurrentLabelActionLabel()

        ' If ActTable or ActActionPage is Nothing, the exception ends the block and the labels
        ' already assigned keep their new text while the rest keep their old text.
        Try
            LabelCurrentDBtable.Text = StrConv(ActTable.Name, VbStrConv.ProperCase) + " Pages"
            LabelCurrentPageFields.Text = StrConv(ActActionPage.Name, VbStrConv.ProperCase) + " Page Fields"
            LabelCurrentFieldProperties.Text = StrConv(ActActionFieldName, VbStrConv.ProperCase) + " Field Properties"
            LabelCurrentPageProperties.Text = StrConv(ActActionPage.Name, VbStrConv.ProperCase) + " Page Properties"

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebinds the pages grid to ActTable.ActionPages and reselects the current page. A negative
    ''' ActActionPageIndex skips the whole refresh, labels included.
    ''' </summary>
    Public Sub UpdateActionPageDatSource()
        If ActActionPageIndex >= 0 Then

            ' The Design button column from the previous call is not part of the data source, so
            ' clearing the columns first keeps it from being added twice.
            DataGridViewActionPages.Columns.Clear()

            DataGridViewActionPages.DataSource = Nothing
            ' A fresh BindingContext, so under Mono the grid keeps no list position from a page
            ' just removed; rebinding would move to it and throw.
            DataGridViewActionPages.BindingContext = New BindingContext()
            DataGridViewActionPages.DataSource = ActTable.ActionPages
            ' The fixed indexes 0, 1 and 2 rely on the ActionPage properties producing at least
            ' three generated columns.
            DataGridViewActionPages.Columns(0).Width = 70
            DataGridViewActionPages.Columns(1).Width = 200
            ' Under Mono the generated columns come out read-only; Generate and Custom stay tickable.
            DataGridViewActionPages.Columns(0).ReadOnly = False
            DataGridViewActionPages.Columns(2).ReadOnly = False
            ' Binding can leave the first row selected, so every row is cleared before the chosen
            ' page is selected below.
            For Each DataGridRow As DataGridViewRow In DataGridViewActionPages.Rows

                DataGridRow.Selected = False

            Next

            ' The button column is added after binding, so it is always last and Count - 2 is the
            ' last generated column.
            DataGridViewActionPages.Columns.Add(FormQueryCreator.CreateDatagridButton("DesignPage", "Design", "Design"))
            DataGridViewActionPages.Columns(DataGridViewActionPages.Columns.Count - 1).Width = 60
            DataGridViewActionPages.Columns(DataGridViewActionPages.Columns.Count - 2).Width = 60

            ' An index from another table can be past the end, so it falls back to the first page;
            ' with 3 pages an index of 5 becomes 0. A row is selected next only when ActionPages
            ' holds at least one page.
            If ActActionPageIndex >= ActTable.ActionPages.Count Then
                ActActionPageIndex = 0
            End If

            If ActTable.ActionPages.Count > 0 Then
                ' Selecting the row also raises SelectionChanged, which sets ActActionPageIndex to
                ' the same row; the direct call that follows still applies the page if that event
                ' does not run.
                DataGridViewActionPages.Rows(ActActionPageIndex).Selected = True
                SetActiveActionProperties(True)
            End If


            SetCurrentLabelActionLabel()
        End If


    End Sub

    ''' <summary>
    ''' Copies the selected row into ActActionPageIndex and loads that page's properties. When the
    ''' selection is empty the index keeps its previous value.
    ''' </summary>
    Private Sub DataGridViewActionPages_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles DataGridViewActionPages.SelectionChanged
        Try
            If DataGridViewActionPages.SelectedRows.Count > 0 Then
                ActActionPageIndex = DataGridViewActionPages.SelectedRows(0).Index
                SetActiveActionProperties(True)
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Moves the selected field one place down in the page's list that matches its Type (list,
    ''' view, or add/edit), then selects it at its new row.
    ''' </summary>
    Private Sub movefielddown_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton14.Click
        Try
            If ActiveActionFieldsDataGridView.SelectedRows(0).Index >= 0 Then
                Dim LsIndex As Integer = ActiveActionFieldsDataGridView.SelectedRows(0).Index


                If ActActionPage.Type.ToLower = "list" Then
                    Dim content As ActionListField = ActActionPage.ListFields(LsIndex)
                    ' Inserting a copy two places ahead and then removing the original swaps it
                    ' with its neighbour. With [A, B, C] and index 0, the insert gives [A, B, A,
                    ' C] and RemoveAt(0) gives [B, A, C], and row 1 is selected.
                    ActActionPage.ListFields.Insert(LsIndex + 2, content)
                    ActActionPage.ListFields.RemoveAt(LsIndex)
                ElseIf ActActionPage.Type.ToLower = "view" Then
                    Dim content As ActionViewField = ActActionPage.ViewFields(LsIndex)
                    ActActionPage.ViewFields.Insert(LsIndex + 2, content)
                    ActActionPage.ViewFields.RemoveAt(LsIndex)
                ElseIf ActActionPage.Type.ToLower = "add" Or ActActionPage.Type.ToLower = "edit" Then

                    Dim content As ActionFormField = ActActionPage.FormFields(LsIndex)
                    ActActionPage.FormFields.Insert(LsIndex + 2, content)
                    ActActionPage.FormFields.RemoveAt(LsIndex)

                End If

                ' Refresh only repaints the grid; it picks up the new order because the grid is
                ' bound to the same list objects that were changed.
                ActiveActionFieldsDataGridView.Refresh()
                ActiveActionFieldsDataGridView.Rows(LsIndex + 1).Selected = True

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Moves the selected field one place up. The first row (index 0) is excluded by the guard.
    ''' </summary>
    Private Sub movefieldup_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton13.Click
        Try
            If ActiveActionFieldsDataGridView.SelectedRows(0).Index > 0 Then
                Dim LsIndex As Integer = ActiveActionFieldsDataGridView.SelectedRows(0).Index


                If ActActionPage.Type.ToLower = "list" Then
                    Dim content As ActionListField = ActActionPage.ListFields(LsIndex)
                    ' Inserting before the neighbour shifts the original one place right, so it is
                    ' removed at LsIndex + 1. With [A, B, C] and index 2, the insert gives [A, C,
                    ' B, C] and RemoveAt(3) gives [A, C, B], and row 1 is selected.
                    ActActionPage.ListFields.Insert(LsIndex - 1, content)
                    ActActionPage.ListFields.RemoveAt(LsIndex + 1)
                ElseIf ActActionPage.Type.ToLower = "view" Then
                    Dim content As ActionViewField = ActActionPage.ViewFields(LsIndex)
                    ActActionPage.ViewFields.Insert(LsIndex - 1, content)
                    ActActionPage.ViewFields.RemoveAt(LsIndex + 1)
                ElseIf ActActionPage.Type.ToLower = "add" Or ActActionPage.Type.ToLower = "edit" Then

                    Dim content As ActionFormField = ActActionPage.FormFields(LsIndex)
                    ActActionPage.FormFields.Insert(LsIndex - 1, content)
                    ActActionPage.FormFields.RemoveAt(LsIndex + 1)

                End If

                ActiveActionFieldsDataGridView.Refresh()
                ActiveActionFieldsDataGridView.Rows(LsIndex - 1).Selected = True


            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds a new field with an empty name, lets the expression dialog fill it, and adds it only
    ''' when the dialog returns OK. View pages get an ActionViewField and every other type gets an
    ''' ActionListField.
    ''' </summary>
    Private Sub ButtonAddActionField_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAddActionField.Click

        Try
            If ActActionPage.Type.ToLower = "view" Then
                Dim nf As New ActionViewField("", ActTable, ActActionPage, True)
                FormCustomFieldExpression.Field = nf
                If FormCustomFieldExpression.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    ActActionPage.ViewFields.Add(nf)
                    ' Points the current field at the one just added: with 4 fields before, Count
                    ' is 5 and the index becomes 4.
                    ActActionFieldIndex = ActActionPage.ViewFields.Count - 1
                End If
            Else

                Dim nf As New ActionListField("", ActTable, ActActionPage, True, "")
                FormCustomFieldExpression.Field = nf
                If FormCustomFieldExpression.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    ActActionPage.ListFields.Add(nf)
                    ActActionFieldIndex = ActActionPage.ListFields.Count - 1
                End If

            End If
            ' Runs whether or not the dialog was accepted, so the fields grid is rebuilt either
            ' way.
            SetActActionFieldsDataSource()

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The dialog edits the current field object in place, so there is nothing to add back; OK only
    ''' triggers a grid refresh. Unlike the other field handlers, errors here are shown to the user.
    ''' </summary>
    Private Sub ButtonEditActionField_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEditActionField.Click
        Try
            If ActActionPage.Type.ToLower = "view" Then
                FormCustomFieldExpression.Field = ActActionViewField
            Else
                FormCustomFieldExpression.Field = ActActionListField

            End If


            If FormCustomFieldExpression.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SetActActionFieldsDataSource()

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' View and list pages remove the current field object by reference. Add and edit pages remove
    ''' by the selected grid row instead, so that row must match the list position.
    ''' </summary>
    Private Sub ButtonDeleteActionField_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDeleteActionField.Click
        Try
            If ActActionPage.Type.ToLower = "view" Then
                ActActionPage.ViewFields.Remove(ActActionViewField)
                ActActionFieldIndex = ActActionPage.ViewFields.Count
            ElseIf ActActionPage.Type.ToLower = "add" Or ActActionPage.Type.ToLower = "edit" Then
                ActActionPage.FormFields.RemoveAt(ActiveActionFieldsDataGridView.SelectedRows(0).Index)
                ' After the removal the index is set to the new Count, one past the last remaining
                ' field, before the grid is rebuilt.
                ActActionFieldIndex = ActActionPage.FormFields.Count
            Else
                ActActionPage.ListFields.Remove(ActActionListField)
                ActActionFieldIndex = ActActionPage.ListFields.Count


            End If
            SetActActionFieldsDataSource()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the table for the selected row in the property grid, with the row index taken as a
    ''' position in ActiveTables. With no selected row, SelectedRows(0) throws and the grid keeps
    ''' its previous object.
    ''' </summary>
    Private Sub DataGridViewTablesDetail_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles DataGridViewTablesDetail.SelectionChanged

        Try
            Dim curindex As Integer = DataGridViewTablesDetail.SelectedRows(0).Index
            ActTablePropertyGrid.SelectedObject = ActiveTables(curindex)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PropertyGridFormTextbox_DoubleClick(sender As System.Object, e As System.EventArgs) Handles PropertyGridFormTextbox.DoubleClick

    End Sub

    ''' <summary>
    ''' Resets the progress bar and shows the address actually reached, which can differ from the
    ''' typed one after a redirect.
    ''' </summary>
    Private Sub PreviewWebView_Navigated(sender As System.Object, e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles PreviewWebView.Navigated
        ToolStripProgressBar1.Value = 0
        TextBoxPreviewUrl.Text = e.Url.ToString

    End Sub

    Private Sub PageDesignTreeView_ItemDrag(sender As System.Object, e As System.Windows.Forms.ItemDragEventArgs)
        ' The drag data is the fixed string "dragitem", so a drop target learns only that an item
        ' was dragged, not which one.
        Me.DoDragDrop("dragitem", DragDropEffects.All)
    End Sub

    ''' <summary>
    ''' OK saves to the chosen file and Cancel does nothing quietly; any other dialog result shows
    ''' an error message.
    ''' </summary>
    Private Sub SaveProjectAsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveProjectAsToolStripMenuItem.Click
        Dim saveResult As Windows.Forms.DialogResult = DailogSaveProject.ShowDialog()
        If saveResult = Windows.Forms.DialogResult.OK Then
            SaveProjectObject(DailogSaveProject.FileName)
        ElseIf saveResult <> Windows.Forms.DialogResult.Cancel Then
            MsgBox("Something Went Wrong In Saving Your Project with the file name. Please try Again")
        End If
    End Sub

    Private Sub ExitApllicationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitApllicationToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the code editor on the user CSS helper text. WinCodeEditor must already hold an editor
    ''' instance, and the text is written back only on OK, so a cancel discards the edits.
    ''' </summary>
    Private Sub ToolStripButton16_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton16.Click
        WinCodeEditor.EditorCode = SystemConfig.UserCssHelperCode
        WinCodeEditor.CodeType = "css"

        If WinCodeEditor.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            SystemConfig.UserCssHelperCode = WinCodeEditor.EditorCode

        End If


    End Sub

    ''' <summary>
    ''' Shared by both grids. Handling the event keeps the grid from showing its default error
    ''' dialog, and Cancel keeps the failed value from being accepted.
    ''' </summary>
    Private Sub DataGridViewActionPages_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewActionPages.DataError, ActiveActionFieldsDataGridView.DataError
        e.Cancel = True

    End Sub

    ''' <summary>
    ''' The label is compared in lower case, so any casing of TextBoxType refreshes the tag
    ''' properties.
    ''' </summary>
    Private Sub PropertyGridFormTextbox_PropertyValueChanged(s As System.Object, e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGridFormTextbox.PropertyValueChanged
        If e.ChangedItem.Label.ToLower = "textboxtype" Then
            SetFieldTagProperties()
        End If
    End Sub

    ''' <summary>
    ''' View management runs only when SystemConfig.DatabaseType is neither "MSSQL" nor "POSTGRE";
    ''' those two types get an information message and nothing else.
    ''' </summary>
    Private Sub CreateDatabaseViewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CreateDatabaseViewToolStripMenuItem.Click
        If SystemConfig.DatabaseType = "MSSQL" Then
            'only mysql
            MsgBox("Sorry, EvvaNex does not support management of MSSQL database." + vbNewLine + _
                   "It is better to use MSSQL managment tool Like [SQL Server Studio]", MsgBoxStyle.Information, "MSSQL DBM NOT Supported")
        ElseIf SystemConfig.DatabaseType = "POSTGRE" Then

            'only mysql
            MsgBox("Sorry, EvvaNex does not support management of POSTGRE database." + vbNewLine + _
                   "It is better to use POSTGRE managment tool Like [pgAdmin]", MsgBoxStyle.Information, "POSTGRE DBM NOT Supported")
        Else


            ' viewtype is set before the dialog opens, so the form knows it is creating a database
            ' view; an OK result re-reads the database with SyncDataBase.
            FormAddView.viewtype = "databaseview"
            If FormAddView.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SyncDataBase()
            End If

        End If
    End Sub

    Private Sub DropDatabaseView_Click(sender As System.Object, e As System.EventArgs) Handles DropDatabaseView.Click
        If SystemConfig.DatabaseType = "MSSQL" Then
            'only mysql
            MsgBox("Sorry, EvvaNex does not support management of MSSQL database." + vbNewLine + _
                   "It is better to use MSSQL managment tool Like [SQL Server Studio]", MsgBoxStyle.Information, "MSSQL DBM NOT Supported")
        ElseIf SystemConfig.DatabaseType = "POSTGRE" Then

            'only mysql
            MsgBox("Sorry, EvvaNex does not support management of POSTGRE database." + vbNewLine + _
                   "It is better to use POSTGRE managment tool Like [pgAdmin]", MsgBoxStyle.Information, "POSTGRE DBM NOT Supported")
        Else


            ' The view named after ActTable is dropped in the database first. If that call throws,
            ' the later lines do not run, so ActiveTables and the project menu are left as they
            ' were.
            If MsgBox("Are You Sure You Want to Drop this View, This Will Remove the View from the Database", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim db As iDB = GetSelectedDatabase()
                db.DropDatabseView(ActTable.Name)
                ActiveTables.Remove(ActTable)
                ' IsActTableMenu picks the menu entry that belongs to ActTable. An entry is
                ' removed only if one is found, so a view without a menu is handled the same way.
                Dim frmenu As ProjectMenu = ProjectMenuList.Find(AddressOf IsActTableMenu)
                If Not IsNothing(frmenu) Then
                    ProjectMenuList.Remove(frmenu)
                End If

                UpdateDatabaseTreeView()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same database-type check as create. ActTable is handed to the dialog so it edits the
    ''' selected view, and OK triggers SyncDataBase.
    ''' </summary>
    Private Sub UpdateDatabaseView_Click(sender As System.Object, e As System.EventArgs) Handles UpdateDatabaseView.Click
        If SystemConfig.DatabaseType = "MSSQL" Then
            'only mysql
            MsgBox("Sorry, EvvaNex does not support management of MSSQL database." + vbNewLine + _
                   "It is better to use MSSQL managment tool Like [SQL Server Studio]", MsgBoxStyle.Information, "MSSQL DBM NOT Supported")
        ElseIf SystemConfig.DatabaseType = "POSTGRE" Then

            'only mysql
            MsgBox("Sorry, EvvaNex does not support management of POSTGRE database." + vbNewLine + _
                   "It is better to use POSTGRE managment tool Like [pgAdmin]", MsgBoxStyle.Information, "POSTGRE DBM NOT Supported")
        Else

            FormUpdateView.viewtype = "databaseview"
            FormUpdateView.Acttable = ActTable
            If FormUpdateView.ShowDialog() = Windows.Forms.DialogResult.OK Then
                SyncDataBase()
            End If

        End If
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' An empty address is ignored; any other text is passed to Navigate unchanged.
        If TextBoxPreviewUrl.Text <> "" Then
            PreviewWebView.Navigate(TextBoxPreviewUrl.Text)
        End If

    End Sub

    Private Sub TextBoxPreviewUrl_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPreviewUrl.KeyUp
        ' Return in the address box navigates the same way as the Go button.
        If e.KeyCode = Keys.Return Then
            If TextBoxPreviewUrl.Text <> "" Then
                PreviewWebView.Navigate(TextBoxPreviewUrl.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Publishes the project and then clears ReloadPreviewWeb.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        '//Publish
        StartProjectPublish(True)
        ReloadPreviewWeb = False

    End Sub

    Private Sub PreviewWebView_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles PreviewWebView.DocumentCompleted

    End Sub

    ''' <summary>
    ''' Records the node type and the table for the clicked node. The node's Name carries the group
    ''' type ("tables", "views" or "customviews") on a level-0 node, its parent's Name on a table
    ''' node, and its grandparent's Name on a field node.
    ''' </summary>
    Private Sub DatabaseTreeView_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles DatabaseTreeView.AfterSelect

        Try
            Dim ctnode As TreeNode = e.Node
            DbTreeviewSelectedTableType = ctnode.Name
            If ctnode.Level = 0 Then
                If ActiveTables.Count > 1 Then
                    DbTreeviewSelectedTableType = ctnode.Name

                End If
            ElseIf ctnode.Level = 1 Then
                ' Table nodes are matched by their Text against ActiveTables. If no table matches,
                ' ActTable becomes Nothing, the next line throws, and the outer Catch leaves
                ' DbTreeviewSelectedLevel unchanged.
                ActTable = ActiveTables.FirstOrDefault(Function(tn) tn.Name = ctnode.Text)
                DbTreeviewSelectedTableType = ctnode.Parent.Name
                ' Tables that generate pages show the action-pages panel and rebind it; other
                ' tables show the plain table grid and hide the pages panel.
                If ActTable.GeneratePage Then
                    SplitContainertableandfields.Panel2Collapsed = False
                    SplitContainertableandfields.Panel1Collapsed = True
                    UpdateActionPageDatSource()
                Else
                    SetActiveTableGridView()
                    SplitContainertableandfields.Panel1Collapsed = False
                    SplitContainertableandfields.Panel2Collapsed = True

                End If

            ElseIf ctnode.Level = 2 Then
                DbTreeviewSelectedTableType = ctnode.Parent.Parent.Name

                Try
                    ActTable = ActiveTables.FirstOrDefault(Function(tn) tn.Name = ctnode.Parent.Text)
                    For Each DataGridRow As DataGridViewRow In Me.ActiveActionFieldsDataGridView.Rows

                        DataGridRow.Selected = False

                    Next
                    ' On a field node the node's position among its siblings becomes the current
                    ' field index, and the pages grid of its parent table is rebound.
                    ActActionFieldIndex = ctnode.Index
                    UpdateActionPageDatSource()

                Catch ex As Exception

                End Try

            End If

            ' Action pages can be created or duplicated only under tables and views; custom views
            ' enable only the remove button.
            If DbTreeviewSelectedTableType = "views" Or DbTreeviewSelectedTableType = "tables" Then
                ButtonCreateActionPage.Enabled = True
                ButtonDuplicateActionPage.Enabled = True
                ButtonRemoveDataView.Enabled = False
            Else
                ButtonCreateActionPage.Enabled = False
                ButtonDuplicateActionPage.Enabled = False
                ButtonRemoveDataView.Enabled = True
            End If
            DbTreeviewSelectedLevel = e.Node.Level

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' A click in column 3 opens that row's page in the design tab by selecting the "table/page"
    ''' entry, for example "orders/list", in PageCombobox. Pages of type "delete" are refused with a
    ''' message.
    ''' </summary>
    Private Sub DataGridViewActionPages_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewActionPages.CellContentClick
        Try
            If e.ColumnIndex = 3 Then
                Dim Clickedpage As ActionPage = ActTable.ActionPages(e.RowIndex)
                If Clickedpage.Type = "delete" Then
                    MsgBox("Delete Components Cannot Be Designed")
                Else
                    TabControlWholePage.SelectTab(1)
                    PageCombobox.SelectedItem = (Clickedpage.Table.Name + "/" + Clickedpage.Name)
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChromeBrowserToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        LoadPublishFiles()
    End Sub

    Private Sub PropertyGridPageProperty_Click(sender As System.Object, e As System.EventArgs) Handles PropertyGridPageProperty.Click

    End Sub

    Private Sub PropertyGridPageProperty_SelectedGridItemChanged(sender As System.Object, e As System.Windows.Forms.SelectedGridItemChangedEventArgs) Handles PropertyGridPageProperty.SelectedGridItemChanged
        ' Keeps the label of the selected property-grid row in ActEditProp.
        ActEditProp = e.NewSelection.Label
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        FormAbout.ShowDialog()
    End Sub

    Private Sub SupportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        Process.Start("https://site.example/info/support")
    End Sub

    Private Sub SystemTutorialToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SystemTutorialToolStripMenuItem.Click
        Process.Start("https://site.example/info/tutorial")
    End Sub

    Private Sub FaceBookToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FaceBookToolStripMenuItem.Click
        Process.Start("https://site.example/info/social/facebook")
    End Sub

    Private Sub GitHubToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GitHubToolStripMenuItem.Click
        Process.Start("https://site.example/info/social/github")
    End Sub

    Private Sub TwitterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TwitterToolStripMenuItem.Click
        Process.Start("https://site.example/info/social/twitter")
    End Sub

    Private Sub DonateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DonateToolStripMenuItem.Click
        Process.Start("https://site.example/info/donation")
    End Sub
    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click
        ' Publishes first if no publish has finished yet; otherwise opens SystemConfig.SiteAddr.
        If Not PublishedFirstCompleted Then
            StartProjectPublish(True)
        Else
            Process.Start(SystemConfig.SiteAddr)
        End If
    End Sub

    ''' <summary>
    ''' Last tree node under any mouse click, written by NodeMouseClick and read by the two
    ''' primary-key commands.
    ''' </summary>
    Private RightClickDBTreenode As TreeNode

    Private Sub SetAsPrimaryKeyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SetAsPrimaryKeyToolStripMenuItem.Click
        Try
            ' The field comes from RightClickDBTreenode, which NodeMouseClick records for any
            ' mouse button. A right press selects that node first (MouseDown), so the menu's
            ' Enabled state and ActTable come from the same node.
            Dim tplRemove As TableField = ActTable.Fields.Item(RightClickDBTreenode.Index)
            ' Every field is cleared first, so the table keeps a single key. With fields id, name
            ' and email and id as key, setting email leaves only email marked and
            ' ActTable.PrimaryKey set to "email".
            For Each oldKeyField As TableField In ActTable.Fields
                oldKeyField.PrimaryKey = False
            Next
            tplRemove.PrimaryKey = True
            ActTable.PrimaryKey = tplRemove.FieldName
            ActTable.HasPrimaryKey = True
            ' The parent and grandparent positions are read before UpdateDatabaseTreeView rebuilds
            ' the nodes. After the rebuild the table node at the same place is expanded again,
            ' which relies on the rebuilt tree keeping its order.
            Dim ind As Integer = RightClickDBTreenode.Parent.Index
            Dim topind As Integer = RightClickDBTreenode.Parent.Parent.Index
            UpdateDatabaseTreeView()

            DatabaseTreeView.Nodes(topind).Nodes(ind).ExpandAll()

        Catch ex As Exception

        End Try


    End Sub

    Private Sub DatabaseTreeView_NodeMouseClick(sender As System.Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles DatabaseTreeView.NodeMouseClick
        Try
            ' Stored for every button, so the key commands act on the node of the most recent
            ' click.
            RightClickDBTreenode = e.Node
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' A right press selects the node under it before the context menu opens, so the menu and
    ''' its commands work on the node that was right-clicked.
    ''' </summary>
    Private Sub DatabaseTreeView_MouseDown(sender As Object, e As MouseEventArgs) Handles DatabaseTreeView.MouseDown
        ' GetNodeAt returns Nothing over empty space, so a right press there keeps the current
        ' selection.
        Dim pressedNode As TreeNode = DatabaseTreeView.GetNodeAt(e.Location)
        If e.Button = MouseButtons.Right AndAlso pressedNode IsNot Nothing Then DatabaseTreeView.SelectedNode = pressedNode
    End Sub

    ''' <summary>
    ''' Clears only the clicked field and the table's key name and flag, then rebuilds and
    ''' re-expands the tree in the same way as Set.
    ''' </summary>
    Private Sub RemovePrimaryKeyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RemovePrimaryKeyToolStripMenuItem.Click
        Try
            Dim tplRemove As TableField = ActTable.Fields.Item(RightClickDBTreenode.Index)
            tplRemove.PrimaryKey = False
            ActTable.PrimaryKey = ""
            ActTable.HasPrimaryKey = False
            Dim ind As Integer = RightClickDBTreenode.Parent.Index
            Dim topind As Integer = RightClickDBTreenode.Parent.Parent.Index
            UpdateDatabaseTreeView()

            DatabaseTreeView.Nodes(topind).Nodes(ind).ExpandAll()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ActiveActionFieldsDataGridView_ColumnDataPropertyNameChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles ActiveActionFieldsDataGridView.ColumnDataPropertyNameChanged

    End Sub

    ''' <summary>
    ''' Shared by both grids: a check box or other edit is committed as soon as the cell turns
    ''' dirty, so the bound object changes without the user leaving the cell.
    ''' </summary>
    Private Sub ActiveActionFieldsDataGridView_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles DataGridViewActionPages.CurrentCellDirtyStateChanged, _
        ActiveActionFieldsDataGridView.CurrentCellDirtyStateChanged
        Try


            Dim c As DataGridView = CType(sender, DataGridView)

            If c.IsCurrentCellDirty Then
                c.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked


    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub FileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FileToolStripMenuItem.Click

    End Sub
End Class
