' Connects the selected database and rebuilds the designer's project model from it, then shows
' that model in the database tree and the action-field grid. ConnectProject resets the dashboard
' sections and interface texts and opens a connection. It reads the table list, has
' LoadTableFields fetch each table's columns, fills the field lists of each table's list, view and
' add pages, and stores the tables in ActiveTables. UpdateDatabaseTreeView draws ActiveTables as
' tree nodes tagged with their model objects, and SetActActionFieldsDataSource rebinds the grid to
' whichever page ActActionPage and ActTable point at. ActiveTables must therefore be loaded before
' the tree is drawn, and both current-page fields must be set before the grid is rebound.
Imports System.Data.OleDb
Imports System.CodeDom.Compiler
Imports System.Text
Imports System.IO

Partial Public Class FormHome
    Inherits Form

    ''' <summary>
    ''' When PromptNewConnection is True and tables are already loaded, the user is asked before the
    ''' project is replaced, and declining returns early. The dashboard sections and language texts
    ''' are reset above that prompt, so they are rebuilt even when the user declines.
    ''' </summary>
    Public Sub ConnectProject(Optional ByVal PromptNewConnection As Boolean = True)

        ' The wait cursor is restored on every path: before the early Exit Sub on a declined
        ' prompt, and at the end for both success and a caught exception.
        Me.Cursor = Cursors.WaitCursor

        'setting app language phrases
        SetDefaultLanguagePhrases()

        ' The dashboard always restarts with a single "Home" page, which matches the DefaultPage
        ' set further down.
        DashboardPages = New List(Of DashboardPage)
        DashboardPages.Add(New DashboardPage("Home"))

        For Each page In DashboardPages
            AddNewPageSections(page)
        Next

        IndexPageSections = New List(Of PageSectionsComponents)
        ' The one index section keeps its default class with " my-4" appended.
        Dim asection As New PageSectionsComponents
        asection.SectionClass = asection.SectionClass & " my-4"
        IndexPageSections.Add(asection)


        ' Interface texts are rewritten from the phrase table when the saved language differs
        ' from the system one, or when they are still empty (AppSettings is first made in
        ' FormHome_Load before the phrases are loaded). Any values already in these settings are
        ' overwritten. Storing the new language and saving makes later connects skip this block.
        If AppSettings.DefaultLanguage <> SystemConfig.DefaultLanguage OrElse String.IsNullOrEmpty(AppSettings.AddPageSubmitButtonText) Then
            AppSettings.AddPageSubmitButtonText = GetPhraseText("BTN_submit")
            AppSettings.EditPageSubmitButtonText = GetPhraseText("BTN_update")
            AppSettings.ExportButtonText = GetPhraseText("BTN_export")
            AppSettings.ViewPageExportButtonText = GetPhraseText("BTN_export")
            AppSettings.ImportButtonText = GetPhraseText("BTN_import_data")

            AppSettings.PromptMessageBeforeDelete = GetPhraseText("PROMPT_delete_record")
            AppSettings.EmptyRecordMessage = GetPhraseText("TXT_page_record_not_found")
            AppSettings.MessageAfterDelete = GetPhraseText("PROMPT_record_deleted")
            AppSettings.MessageAfterUpdate = GetPhraseText("PROMPT_record_updated")
            AppSettings.MessageAfterAdd = GetPhraseText("PROMPT_record_added")

            AppSettings.EditButtonText = GetPhraseText("BTN_edit")
            AppSettings.ViewButtonText = GetPhraseText("BTN_view")
            AppSettings.DeleteButtonText = GetPhraseText("BTN_delete")

            AppSettings.ViewPageDeleteButtonText = GetPhraseText("BTN_delete")
            AppSettings.ViewPageExportButtonText = GetPhraseText("BTN_export")
            AppSettings.ViewPageEditButtonText = GetPhraseText("BTN_edit")

            AppSettings.LoadCompletedText = GetPhraseText("TXT_no_more_record")
            AppSettings.LoadMoreButtonText = GetPhraseText("TXT_load_more")
            AppSettings.LoadIndicatorText = GetPhraseText("PROMPT_loading")

            AppSettings.DefaultLanguage = SystemConfig.DefaultLanguage

            SaveAppSettings()
        End If


        ' Each connection starts from a new login and registration configuration.
        LoginRegistrationConfig = New ProjectLoginRegistrationConfiguration

        Try

            ' ActiveDB is replaced inside LoadTableFields for every table. maindb keeps the object
            ' opened here so the connection behind the table reader is the one closed at the end.
            ActiveDB = GetSelectedDatabase()
            ActiveDB.Connect()
            Dim maindb = ActiveDB

            ' Each row of this reader carries the table name in column 0 and its type in column 1.
            ' Both are passed to DBTable below.
            Dim dbtables = ActiveDB.ShowDataBaseTables()
            ConnectedDatabaseLabel.Text = ProjectDatabaseName

            ' The prompt only appears when a project is already loaded. No and Cancel both take
            ' the Else branch, close the new connection, and leave ActiveTables as it was.
            If ActiveTables.Count > 0 And PromptNewConnection Then

                If MsgBox("Are Your Sure You Want to Disconnect This Database Connection With Another Database", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then

                    ActiveTables.Clear()
                    ProjectMenuList.Clear()
                    IsProjectSaved = False
                    IsProjectPublished = False
                    IsProjectSavedFirstTime = False
                Else
                    ActiveDB.Close()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

            Else
                ' With nothing loaded, or with prompting turned off, the old project state is
                ' cleared without asking.
                ActiveTables.Clear()
                ProjectMenuList.Clear()
                IsProjectSaved = False
                IsProjectPublished = False
                IsProjectSavedFirstTime = False
            End If


            ActActionFieldIndex = 0

            ' An empty result skips all model building. For MSSQL only a message is shown; for
            ' other types the database manager opens so tables can be added, unless it is already
            ' open.
            If dbtables.HasRows = True Then

                Dim tablename As String
                Dim dbtable As DBTable
                While dbtables.Read() = True
                    tablename = dbtables.GetString(0)
                    dbtable = New DBTable(tablename, dbtables.GetString(1))
                    Dim tablefields As New List(Of TableField)
                    ' Fields come through a separate connection per table, opened and closed
                    ' inside LoadTableFields while this reader is still open.
                    tablefields = LoadTableFields(dbtable)
                    dbtable.Fields = tablefields
                    ' Each field goes into every list, view and add page, in column order. For
                    ' example, a table with three fields and a list, a view and an add page gets
                    ' three entries in each list. Pages of other types, such as edit or delete,
                    ' get no fields here.
                    For Each actionpage In dbtable.ActionPages
                        For Each tablefield In tablefields
                            If actionpage.Type.ToLower = "list" Then
                                actionpage.ListFields.Add(New ActionListField(tablefield.FieldName, dbtable, actionpage, False, ""))
                            ElseIf actionpage.Type.ToLower = "view" Then
                                actionpage.ViewFields.Add(New ActionViewField(tablefield.FieldName, dbtable, actionpage, False))
                            ElseIf actionpage.Type.ToLower = "add" Then
                                actionpage.FormFields.Add(New ActionFormField(tablefield.FieldName, tablefield.DataType, dbtable, tablefield.DefaultValue, tablefield.ExtraFieldInfo))
                            End If
                            ' The assignment sits inside the field loop, so afterwards
                            ' ActActionPage points at the last page of the last table that has at
                            ' least one field.
                            ActActionPage = actionpage
                        Next
                    Next

                    ActiveTables.Add(dbtable)
                End While

                ' Runs only once every table and its page fields are in ActiveTables.
                ResetProjectObjects()


                ' For the menu style whose directory matches MenuStylesList(1), the first menu
                ' entry is excluded and the two entries at positions 1 and 2 and the last one are
                ' included.
                If SystemConfig.SelectedMenuStyle.DirName = MenuStylesList(1) Then ' top nav menu
                    ProjectMenuCollection.First.Include = False
                    ProjectMenuCollection.Last.Include = True ' edit project page
                    ProjectMenuCollection.Item(1).Include = True 'query creator
                    ProjectMenuCollection.Item(2).Include = True ' actions page creator page
                End If

            Else
                If Not FormManageDb.Visible Then
                    If SystemConfig.DatabaseType.ToLower = "mssql" Then
                        MsgBox("Database has no tables. Please add tables to database to continue", MsgBoxStyle.Information, "No Database Tables")
                    Else
                        FormManageDb.ShowDialog(Me)
                    End If
                End If

            End If

            ' The reader is closed before maindb closes the connection it reads from.
            dbtables.Close()
            maindb.Close()

            ' The window title shows the app version, the project name and the project folder.
            Me.Text = "PHPRad Studio " & AppVersion & " - " & ProjectName & " [" & ProjectDir & "]"

            ' All plugin include flags and custom view entries are cleared on each connect, so
            ' none carries over from the previous project.
            includehtmleditor = False
            IncludeDatePluginCode = False
            IncludeImagePreviewPlugin = False
            includeselectizeditor = False
            includefileuploadplugin = False
            includechartplugin = False
            IncludeGoogleMap = False
            CustomViewList = New List(Of LabelValue)

            SystemConfig.PublishProjectFilesList = New List(Of ProjectFilePublish)
            SystemConfig.DefaultPage = "Home"
            FilesToAdd = New List(Of LabelValue)

            ' Reached only when every step above succeeded. Any exception skips it and goes
            ' straight to the message box.
            ActionsAfterProjectloads()
        Catch ex As Exception
            ' An exception can come after ActiveTables was cleared, so the old project may already
            ' be gone when this message appears.
            MsgBox(ex.Message)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Appends one menu entry per table that generates pages, using the sanitized, lower-cased
    ''' table name as the path and DisplayLabel as the text. ProjectMenuList is not cleared here;
    ''' ConnectProject clears it.
    ''' </summary>
    Private Sub ListProjectMenu()

        For Each dbtable As DBTable In ActiveTables
            If dbtable.GeneratePage Then
                Dim listPair As New ProjectMenu(AppFunc.SanitizeStringVariable(dbtable.Name, "_").ToLower, dbtable.DisplayLabel)
                For Each actionpage As ActionPage In dbtable.ActionPages


                    ' Add pages, like every type other than custom, produce no submenu. A custom
                    ' page named "report" under the path "orders" becomes the submenu
                    ' "orders/report" with readable text from MakeTextReadable.
                    If actionpage.Type.ToLower = "add" Then
                    ElseIf actionpage.Type.ToLower = "custom" Then
                        Dim submenu As New ProjectMenu(listPair.path & "/" & actionpage.Name, AppFunc.MakeTextReadable(actionpage.Name))
                        listPair.submenu.Add(submenu)
                    End If
                Next

                ProjectMenuList.Add(listPair)
            End If
        Next

    End Sub

    ''' <summary>
    ''' The main panel, toolbar buttons and save menu items are enabled only while ActiveTables has
    ''' at least one table. Otherwise they are disabled and a message is shown each time this runs.
    ''' </summary>
    Private Sub SetActiveControlsEnableState()
        If ActiveTables.Count > 0 Then
            PanelAllComponent.Visible = True
            ToolStrip2.Enabled = True
            ToolStripButton1.Enabled = True
            ToolStripButton3.Enabled = True
            ToolStripButton6.Enabled = True
            ToolStripButton2.Enabled = True
            SaveProjectAsToolStripMenuItem.Enabled = True
            SaveProjectToolStripMenuItem.Enabled = True
        Else
            PanelAllComponent.Visible = False
            ToolStrip2.Enabled = False
            ToolStripButton1.Enabled = False
            ToolStripButton3.Enabled = False
            ToolStripButton6.Enabled = False
            ToolStripButton2.Enabled = False
            SaveProjectAsToolStripMenuItem.Enabled = False
            SaveProjectToolStripMenuItem.Enabled = False
            MsgBox("Database Does Not Contain Any Table")
        End If
    End Sub
    ''' <summary>
    ''' Requires root nodes keyed "tables", "views" and "customviews". Types containing "table" go
    ''' under tables, and exactly "view" or "customview" go under their own roots. Any other type
    ''' gets no node.
    ''' </summary>
    Public Sub UpdateDatabaseTreeView()

        SetActiveControlsEnableState()

        DatabaseTreeView.Nodes.Item("tables").Nodes.Clear()
        DatabaseTreeView.Nodes.Item("views").Nodes.Clear()
        DatabaseTreeView.Nodes.Item("customviews").Nodes.Clear()


        ' Each counter equals the number of nodes already added under its root. Because the roots
        ' were cleared above, Nodes.Item(counter) fetches the node just added.
        Dim tno As Integer = 0
        Dim vno As Integer = 0
        Dim custno As Integer = 0

        For Each at As DBTable In ActiveTables
            If at.Type.ToLower.Contains("table") = True Then
                Dim table As New TreeNode(at.Name)
                table.ImageIndex = 31
                DatabaseTreeView.Nodes.Item("tables").Nodes.Add(table)

                Dim tableobj = DatabaseTreeView.Nodes.Item("tables").Nodes.Item(tno)

                ' Tables that generate no page are shown red and italic without field children.
                ' Tables lacking a primary key get the same style plus a tooltip, but still list
                ' their fields.
                If Not at.GeneratePage Then
                    tableobj.ForeColor = Color.Red
                    tableobj.NodeFont = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Italic)
                Else
                    If Not at.HasPrimaryKey Then
                        tableobj.ForeColor = Color.Red
                        tableobj.NodeFont = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Italic)
                        tableobj.ToolTipText = "Table does not have primary key. EditPage and ViewPage may not be generated"
                    End If

                    Dim tfno = 0

                    For Each field As TableField In at.Fields
                        Dim table_field As New TreeNode(field.FieldName)
                        ' Primary key fields use image 30 and other fields image 33, while table,
                        ' view and custom view nodes use image 31.
                        If field.PrimaryKey Then
                            table_field.ImageIndex = 30
                        Else
                            table_field.ImageIndex = 33
                        End If

                        tableobj.Nodes.Add(table_field)
                        ' Field nodes carry their TableField in Tag and object nodes carry their
                        ' DBTable, so handlers can get the model object back from a selected node.
                        tableobj.Nodes.Item(tfno).Tag = field
                        tfno += 1
                    Next
                End If

                tableobj.Tag = at
                tno += 1
            ElseIf at.Type.ToLower = "view" Then
                Dim vobj As New TreeNode(at.Name)
                vobj.ImageIndex = 31
                DatabaseTreeView.Nodes.Item("views").Nodes.Add(vobj)

                Dim view As TreeNode = DatabaseTreeView.Nodes.Item("views").Nodes.Item(vno)

                If Not at.GeneratePage Then
                    view.ForeColor = Color.Red
                    view.NodeFont = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Italic)
                Else
                    ' A view is flagged when it has no primary key or when its PrimaryKey name is
                    ' empty. With Or, both checks are always evaluated.
                    If Not at.HasPrimaryKey Or at.PrimaryKey = "" Then
                        view.ForeColor = Color.Red
                        view.NodeFont = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Italic)
                        view.ToolTipText = "View does not have any field set as primary key. You can right-click and set a field as the Primary Key otherwise view page may not be generated"
                    End If
                    Dim tfno = 0
                    For Each field As TableField In at.Fields
                        Dim table_field As New TreeNode(field.FieldName)
                        If field.PrimaryKey Then
                            table_field.ImageIndex = 30
                        Else
                            table_field.ImageIndex = 33
                        End If

                        view.Nodes.Add(table_field)
                        view.Nodes.Item(tfno).Tag = field
                        tfno += 1
                    Next
                End If

                view.Tag = at
                vno += 1
            ElseIf at.Type.ToLower = "customview" Then
                Dim cstm As New TreeNode(at.Name)
                cstm.ImageIndex = 31
                DatabaseTreeView.Nodes.Item("customviews").Nodes.Add(cstm)
                ' Custom views get their Tag before the branch and never get a primary-key
                ' warning.
                Dim cst As TreeNode = DatabaseTreeView.Nodes.Item("customviews").Nodes.Item(custno)

                cst.Tag = at
                If Not at.GeneratePage Then
                    cst.ForeColor = Color.Red
                    cst.NodeFont = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Italic)
                Else
                    Dim tfno = 0
                    For Each field As TableField In at.Fields
                        Dim table_field As New TreeNode(field.FieldName)
                        If field.PrimaryKey Then
                            table_field.ImageIndex = 30
                        Else
                            table_field.ImageIndex = 33
                        End If

                        cst.Nodes.Add(table_field)
                        cst.Nodes.Item(tfno).Tag = field
                        tfno += 1
                    Next
                End If
                custno += 1
            End If
        Next

        ' All three roots are expanded so the rebuilt nodes are visible right away.
        DatabaseTreeView.Nodes.Item("tables").Expand()
        DatabaseTreeView.Nodes.Item("views").Expand()
        DatabaseTreeView.Nodes.Item("customviews").Expand()
    End Sub

    ''' <summary>
    ''' Connects, asks the database layer for the table's columns, warns when there are none, and
    ''' closes. On an exception it shows the message and returns the empty list, unless the fields
    ''' were already fetched. It also leaves ActiveDB replaced by the object used here.
    ''' </summary>
    Private Function LoadTableFields(ByVal table As DBTable) As List(Of TableField)

        Dim dbtablefields As New List(Of TableField)
        Try

            ActiveDB = GetSelectedDatabase()
            ActiveDB.Connect()

            dbtablefields = ActiveDB.ExplainTablesFields(table)

            If dbtablefields.Count = 0 Then
                MsgBox("No Fields In The Table " & table.Name)
            End If

            ActiveDB.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return dbtablefields
    End Function

    ''' <summary>
    ''' Name and DataPropertyName are both pname, so the column binds to that property and can be
    ''' found later by the same name.
    ''' </summary>
    Public Function CreateDatagridComboBox(ByVal pname As String, ByVal dsource() As String) As DataGridViewComboBoxColumn

        Dim ncol As New DataGridViewComboBoxColumn
        ncol.DataSource = dsource
        ncol.DataPropertyName = pname
        ncol.Name = pname
        Return ncol

    End Function

    ''' <summary>
    ''' An empty headertext falls back to pname. For example, ("AddPage", "RegisterPage") gives the
    ''' header "RegisterPage", while the column is still named and looked up as "AddPage".
    ''' </summary>
    Public Function CreateDatagridCheckBox(ByVal pname As String, Optional ByVal headertext As String = "") As DataGridViewCheckBoxColumn

        Dim ncol As New DataGridViewCheckBoxColumn
        ncol.DataPropertyName = pname
        ncol.Name = pname
        If headertext = "" Then
            ncol.HeaderText = pname
        Else
            ncol.HeaderText = headertext
        End If
        Return ncol

    End Function

    ''' <summary>
    ''' Named and bound the same way as the other column helpers, with the header left at the
    ''' column's default.
    ''' </summary>
    Public Function CreateDatagridTextBox(ByVal pname As String) As DataGridViewTextBoxColumn

        Dim ncol As New DataGridViewTextBoxColumn
        ncol.DataPropertyName = pname
        ncol.Name = pname
        Return ncol

    End Function

    ''' <summary>
    ''' Rebuilds the grid's columns for ActActionPage on every call, binding to its list, view or
    ''' form fields. The branch order matters: userregister add pages are checked before sub-view
    ''' add and edit pages, and both before the general add and edit case. Types without a branch,
    ''' such as custom, keep the previous binding and columns.
    ''' </summary>
    Public Sub SetActActionFieldsDataSource()

        Try
            ' A fresh BindingContext, so under Mono the grid keeps no list position from a field
            ' just deleted; rebinding would move to it and throw, leaving the grid broken.
            ActiveActionFieldsDataGridView.BindingContext = New BindingContext()
            If ActActionPage.Type.ToLower = "list" Then
                Dim actonlfields As List(Of ActionListField) = ActActionPage.ListFields

                ' First throws when the page has no list fields. The outer Catch then shows the
                ' message, and the grid keeps its earlier columns.
                Dim adbt As DBTable = actonlfields.First.FieldTable

                ' With automatic columns off, only the columns added below appear, each bound
                ' through its DataPropertyName.
                ActiveActionFieldsDataGridView.AutoGenerateColumns = False
                ActiveActionFieldsDataGridView.AutoSize = True

                ActiveActionFieldsDataGridView.DataSource = Nothing
                ActiveActionFieldsDataGridView.Columns.Clear()
                ActiveActionFieldsDataGridView.DataSource = actonlfields

                ' Built the same way in each branch: an empty entry, then ActTable's field names.
                ' For example, fields id and name give "", "id", "name".
                Dim cselectedfieldnames As New List(Of String)
                cselectedfieldnames.Add("")
                For Each at As TableField In ActTable.Fields
                    cselectedfieldnames.Add(at.FieldName)
                Next

                With ActiveActionFieldsDataGridView
                    .Columns.Add(FormQueryCreator.CreateDatagridCheckBox("Output", ""))
                    .Columns.Add(FormQueryCreator.CreateDatagridTextBox("FieldName", ""))
                    ' Custom view list pages get no search columns. The width block below uses the
                    ' same test because setting widths on columns that were never added would
                    ' fail.
                    If ActActionPage.Table.Type.ToLower <> "customview" Then
                        .Columns.Add(FormQueryCreator.CreateDatagridCheckBox("Searchable", "Search"))

                        .Columns.Add(FormQueryCreator.CreateDatagridComboBox("SearchOperator", SearchOperatorList, 1, "SearchType"))
                    End If

                End With

                ActiveActionFieldsDataGridView.Columns.Item("Output").Width = 40
                If ActActionPage.Table.Type.ToLower <> "customview" Then

                    ActiveActionFieldsDataGridView.Columns.Item("Searchable").Width = 40
                    ActiveActionFieldsDataGridView.Columns.Item("SearchOperator").Width = 90
                End If

                ' Each branch switches the properties panel to the tab matching its page type.
                TabControlPageControlProperties.SelectTab("TabPageListTag")
            ElseIf ActActionPage.Type.ToLower = "view" Then
                ActiveActionFieldsDataGridView.DataSource = ActActionPage.ViewFields

                ActiveActionFieldsDataGridView.AutoGenerateColumns = False
                ActiveActionFieldsDataGridView.AutoSize = True

                ActiveActionFieldsDataGridView.DataSource = Nothing
                ActiveActionFieldsDataGridView.DataSource = ActActionPage.ViewFields

                ActiveActionFieldsDataGridView.Columns.Clear()

                Dim cselectedfieldnames As New List(Of String)
                cselectedfieldnames.Add("")
                For Each at As TableField In ActTable.Fields
                    cselectedfieldnames.Add(at.FieldName)
                Next

                With ActiveActionFieldsDataGridView
                    .Columns.Add(CreateDatagridCheckBox("Output"))
                    .Columns.Add(FormQueryCreator.CreateDatagridTextBox("FieldName", ""))
                    ' View pages offer an aggregate choice per field from SqlAggrFuncList instead
                    ' of search settings.
                    .Columns.Add(FormQueryCreator.CreateDatagridComboBox("Aggregate", SqlAggrFuncList, 1, ""))
                End With

                ActiveActionFieldsDataGridView.Columns.Item("Output").Width = 40
                ActiveActionFieldsDataGridView.Columns.Item("Aggregate").Width = 100
                TabControlPageControlProperties.SelectTab("TabPageViewTag")
            ElseIf ActActionPage.Type.ToLower = "add" And ActActionPage.Name.ToLower = "userregister" Then

                ActiveActionFieldsDataGridView.AutoGenerateColumns = False
                ActiveActionFieldsDataGridView.AutoSize = True

                ActiveActionFieldsDataGridView.DataSource = Nothing
                ActiveActionFieldsDataGridView.DataSource = ActActionPage.FormFields
                ActiveActionFieldsDataGridView.Columns.Clear()

                Dim cselectedfieldnames As New List(Of String)
                cselectedfieldnames.Add("")
                For Each at As TableField In ActTable.Fields
                    cselectedfieldnames.Add(at.FieldName)
                Next

                With ActiveActionFieldsDataGridView
                    .Columns.Add(CreateDatagridCheckBox("AddPage", "RegisterPage"))
                    .Columns.Add(FormQueryCreator.CreateDatagridTextBox("FieldName", ""))
                End With

                ActiveActionFieldsDataGridView.Columns.Item("AddPage").Width = 80
                TabControlPageControlProperties.SelectTab("TabPageFormTag")
            ElseIf (ActActionPage.Type.ToLower = "add" Or ActActionPage.Type.ToLower = "edit") And (ActActionPage.isSubViewPage) Then

                ActiveActionFieldsDataGridView.AutoGenerateColumns = False
                ActiveActionFieldsDataGridView.AutoSize = True

                ActiveActionFieldsDataGridView.DataSource = Nothing
                ActiveActionFieldsDataGridView.DataSource = ActActionPage.FormFields
                ActiveActionFieldsDataGridView.Columns.Clear()

                Dim cselectedfieldnames As New List(Of String)
                cselectedfieldnames.Add("")
                For Each at As TableField In ActTable.Fields
                    cselectedfieldnames.Add(at.FieldName)
                Next

                With ActiveActionFieldsDataGridView
                    If ActActionPage.Type.ToLower = "add" Then
                        .Columns.Add(CreateDatagridCheckBox("AddPage", ActActionPage.Name & " Add Page"))
                        .Columns.Item("AddPage").Width = 150
                    Else
                        .Columns.Add(CreateDatagridCheckBox("EditPage", ActActionPage.Name & " Edit Page"))
                        .Columns.Item("EditPage").Width = 150
                    End If
                    .Columns.Add(FormQueryCreator.CreateDatagridTextBox("FieldName", ""))
                End With

                TabControlPageControlProperties.SelectTab("TabPageFormTag")
            ElseIf (ActActionPage.Type.ToLower = "add" And Not (ActActionPage.Name.ToLower = "userregister")) Or ActActionPage.Type.ToLower = "edit" Then
                ActiveActionFieldsDataGridView.AutoGenerateColumns = False
                ActiveActionFieldsDataGridView.AutoSize = True

                ActiveActionFieldsDataGridView.DataSource = Nothing

                ' This binds the FormFields of the first page of ActTable whose Type matches
                ' exactly, with case counted, rather than those of ActActionPage itself. If no
                ' page matches, FirstOrDefault gives Nothing, reading FormFields throws and the
                ' outer Catch ends the method with a message.
                ActiveActionFieldsDataGridView.DataSource = ActTable.ActionPages.FirstOrDefault(Function(page) page.Type = ActActionPage.Type).FormFields
                ActiveActionFieldsDataGridView.Columns.Clear()

                Dim cselectedfieldnames As New List(Of String)
                cselectedfieldnames.Add("")
                For Each at As TableField In ActTable.Fields
                    cselectedfieldnames.Add(at.FieldName)
                Next

                With ActiveActionFieldsDataGridView
                    .Columns.Add(CreateDatagridCheckBox("AddPage"))
                    .Columns.Add(CreateDatagridCheckBox("EditPage"))
                    .Columns.Add(FormQueryCreator.CreateDatagridTextBox("FieldName", ""))
                End With

                ActiveActionFieldsDataGridView.Columns.Item("AddPage").Width = 70
                ActiveActionFieldsDataGridView.Columns.Item("EditPage").Width = 70

                TabControlPageControlProperties.SelectTab("TabPageFormTag")

            End If
            Try
                ' Delete pages show no fields, so the grid and the text-box property grid are
                ' emptied. Errors in this step are ignored, so the label update below still runs.
                If ActActionPage.Type.ToLower = "delete" Then
                    ActiveActionFieldsDataGridView.DataSource = Nothing
                    ActiveActionFieldsDataGridView.Columns.Clear()

                    PropertyGridFormTextbox.SelectedObject = Nothing
                End If
            Catch ex As Exception

            End Try

            ' Runs after any branch, but it is skipped when the outer Catch handles an exception.
            SetCurrentLabelActionLabel()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
