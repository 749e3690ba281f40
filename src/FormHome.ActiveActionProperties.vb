' Tracks which action page and which field of the active table the designer is editing, and loads
' the matching settings objects into the property grids. SetActiveActionProperties is the entry
' point: it first saves the custom code of the page still selected, then picks ActActionPage by
' ActActionPageIndex, rebuilds the ActionPageList route strings and shows the page settings. For a
' custom page it then switches to the code editor; otherwise it binds the field list and calls
' setActiveActionFieldProperties. That method resolves a field name from ActActionFieldIndex, and
' SetOtherFieldsActiveProperties uses that name to point the list, view and form field references
' at the same-named field on the sibling pages. Grid rows are shown or hidden through
' SetBrowsableProperty before an object is handed to a grid, and the remaining handlers edit the
' shared project lists of tables, menus, roles and layouts.
Partial Public Class FormHome
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Form field of the active field on an add or edit page. It is set by
    ''' setActiveActionFieldProperties and SetOtherFieldsActiveProperties, and read by
    ''' SetFieldTagProperties and the tag radio handler. It is Nothing when no add or edit page has
    ''' a field of that name.
    ''' </summary>
    Public ActActionFormField As ActionFormField

    ''' <summary>
    ''' List-page field whose name is ActActionFieldName, or Nothing if the list page lacks that
    ''' field.
    ''' </summary>
    Public ActActionListField As ActionListField

    ''' <summary>
    ''' View-page field whose name is ActActionFieldName, or Nothing if the view page lacks that
    ''' field.
    ''' </summary>
    Public ActActionViewField As ActionViewField

    ''' <summary>
    ''' Page chosen by ActActionPageIndex in SetActiveActionProperties. Of the methods here, only
    ''' BindPageEditorCode checks it for Nothing before use.
    ''' </summary>
    Public ActActionPage As ActionPage

#Region "views management"

    ''' <summary>
    ''' Points the active list, view and form field references at the field named
    ''' ActActionFieldName on the other action pages of the active table. A page without that
    ''' field (a custom field of another page) leaves its reference Nothing.
    ''' </summary>
    Private Sub SetOtherFieldsActiveProperties()
        ' Each matching page overwrites the reference. If a table has two pages of one kind with
        ' fields, the later one in ActionPages order decides the result.
        For Each page As ActionPage In ActTable.ActionPages

            ' And does not short-circuit in VB, so both the type test and the Count test are
            ' always evaluated. The Count test skips pages with no fields of their kind, such as
            ' an edit page that takes its fields from the add page.
            If (page.Type.ToLower = "list") And (page.ListFields.Count > 0) Then
                ActActionListField = page.ListFields.FirstOrDefault(Function(x) x.FieldName = ActActionFieldName)
            ElseIf (page.Type.ToLower = "view") And (page.ViewFields.Count > 0) Then
                ActActionViewField = page.ViewFields.FirstOrDefault(Function(x) x.FieldName = ActActionFieldName)
            ElseIf (((page.Type.ToLower = "add") Or (page.Type.ToLower = "edit")) And (page.FormFields.Count > 0)) Then
                ActActionFormField = page.FormFields.FirstOrDefault(Function(x) x.FieldName = ActActionFieldName)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Picks the radio button and the property object that match ActActionFormField.FormTag.
    ''' ActActionFormField must not be Nothing. The tag match is case-sensitive, and a tag outside
    ''' these cases leaves both the radio buttons and the grid unchanged.
    ''' </summary>
    Public Sub SetFieldTagProperties()
        Select Case ActActionFormField.FormTag

            Case "Textbox"
                ' Setting Checked from code does not raise Click, so the radio handler below is
                ' not re-entered from here.
                RadioButtonTextboxField.Checked = True
                ' The textbox subtype picks which property set the grid edits. For example,
                ' "Range" selects TextBoxNumberProperties, and any unlisted subtype falls to
                ' TextBoxProperties.
                Select Case ActActionFormField.TextboxType
                    Case "Password"
                        PropertyGridFormTextbox.SelectedObject = ActActionFormField.TextBoxPasswordProperties
                    Case "Email", "Url"
                        PropertyGridFormTextbox.SelectedObject = ActActionFormField.TextBoxOtherProperties
                    Case "Number", "Range", "Decimal"
                        PropertyGridFormTextbox.SelectedObject = ActActionFormField.TextBoxNumberProperties
                    Case "Hidden"
                        PropertyGridFormTextbox.SelectedObject = ActActionFormField.TextBoxHiddenProperties
                    Case "Date", "Datetime", "Time"
                        PropertyGridFormTextbox.SelectedObject = ActActionFormField.TextBoxDateProperties
                    Case Else
                        PropertyGridFormTextbox.SelectedObject = ActActionFormField.TextBoxProperties
                End Select

            Case "Select"
                RadioButtonSelectField.Checked = True
                PropertyGridFormTextbox.SelectedObject = ActActionFormField.SelectProperties

            Case "None"

                RadioButtonNoneField.Checked = True
                PropertyGridFormTextbox.SelectedObject = ActActionFormField.NoneProperties
            Case "Radio"

                RadioButtonRadioField.Checked = True
                PropertyGridFormTextbox.SelectedObject = ActActionFormField.RadioProperties
            Case "Checkbox"

                RadioButtonCheckboxField.Checked = True
                If (ActActionFormField.CheckboxProperties.DisplayAs = "Single Switch") Then
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("CheckedLabel", True)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("CheckedValue", True)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("UnCheckedLabel", True)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("UnCheckedValue", True)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("OptionLabel", False)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("OptionValue", False)

                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("MaxSelect", False)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("OptionListDataSource", False)
                Else:
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("UnCheckedLabel", False)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("UnCheckedValue", False)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("CheckedLabel", False)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("CheckedValue", False)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("OptionLabel", True)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("OptionValue", True)

                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("MaxSelect", True)
                    Me.SetBrowsableProperty(Of FormTagCheckboxProperties)("OptionListDataSource", True)

                End If
                PropertyGridFormTextbox.SelectedObject = ActActionFormField.CheckboxProperties
            Case "Textarea"

                RadioButtonTextareaField.Checked = True
                PropertyGridFormTextbox.SelectedObject = ActActionFormField.TextareaProperties
            Case "File"

                RadioButtonFileField.Checked = True
                PropertyGridFormTextbox.SelectedObject = ActActionFormField.FileProperties
        End Select

    End Sub

    ''' <summary>
    ''' Resolves the active field on the active page, syncs the three field references, shows the
    ''' field's tag settings and sets the Add, Edit and Delete button states. Any exception, such as
    ''' indexing an empty field list, ends the method inside the empty Catch, and
    ''' SetCurrentLabelActionLabel is then skipped.
    ''' </summary>
    Public Sub setActiveActionFieldProperties()
        Try
            If (ActActionPage.Type.ToLower = "list") Then
                ' An index past the last field resets to the first one; for example, index 5 on a
                ' page with 3 fields becomes 0. A negative index is not reset.
                If (ActActionFieldIndex > (ActActionPage.ListFields.Count() - 1)) Then
                    ActActionFieldIndex = 0
                End If
                ActActionFieldName = ActActionPage.ListFields(ActActionFieldIndex).FieldName
                ' The other pages' fields are looked up by ActActionFieldName, so it is set first.
                SetOtherFieldsActiveProperties()
                ' Re-reads the list field from the active page itself after the sibling sync. This
                ' matters when the table has more than one list page, because the loop's last
                ' match would otherwise stand.
                ActActionListField = ActActionPage.ListFields.FirstOrDefault(Function(x) x.FieldName = ActActionFieldName)
                ' DisplayType is compared in lower case. Any other value leaves the grid showing
                ' its previous object.
                If (ActActionListField.ListTagProperty.DisplayType.ToLower() = "plaintext") Then
                    PropertyGridListTagProperty.SelectedObject = ActActionListField.ListTagProperty.PlainTextProperties
                ElseIf (ActActionListField.ListTagProperty.DisplayType.ToLower() = "image") Then
                    PropertyGridListTagProperty.SelectedObject = ActActionListField.ListTagProperty.ImageTagProperties
                ElseIf (ActActionListField.ListTagProperty.DisplayType.ToLower() = "custom") Then
                    PropertyGridListTagProperty.SelectedObject = ActActionListField.ListTagProperty.CustomTagProperties
                ElseIf (ActActionListField.ListTagProperty.DisplayType.ToLower() = "none") Then
                    PropertyGridListTagProperty.SelectedObject = ActActionListField.ListTagProperty.NoneTagProperties
                End If
                ' Edit and Delete are only enabled for custom fields, while Add stays enabled on
                ' list pages.
                If (ActActionListField.IsCustom = True) Then
                    ButtonDeleteActionField.Enabled = True
                    ButtonEditActionField.Enabled = True
                Else
                    ButtonDeleteActionField.Enabled = False
                    ButtonEditActionField.Enabled = False
                End If
                ButtonAddActionField.Enabled = True

            ElseIf (ActActionPage.Type.ToLower = "view") Then
                ' Same steps as the list branch, applied to the view page's fields and grid.
                If (ActActionFieldIndex > (ActActionPage.ViewFields.Count() - 1)) Then
                    ActActionFieldIndex = 0
                End If
                ActActionFieldName = ActActionPage.ViewFields(ActActionFieldIndex).FieldName
                SetOtherFieldsActiveProperties()
                ActActionViewField = ActActionPage.ViewFields.FirstOrDefault(Function(x) x.FieldName = ActActionFieldName)
                If (ActActionViewField.ViewTagProperty.DisplayType.ToLower() = "plaintext") Then
                    PropertyGridViewTagProperty.SelectedObject = ActActionViewField.ViewTagProperty.PlainTextProperties
                ElseIf (ActActionViewField.ViewTagProperty.DisplayType.ToLower() = "image") Then
                    PropertyGridViewTagProperty.SelectedObject = ActActionViewField.ViewTagProperty.ImageTagProperties
                ElseIf (ActActionViewField.ViewTagProperty.DisplayType.ToLower() = "custom") Then
                    PropertyGridViewTagProperty.SelectedObject = ActActionViewField.ViewTagProperty.CustomTagProperties
                ElseIf (ActActionViewField.ViewTagProperty.DisplayType.ToLower() = "none") Then
                    PropertyGridViewTagProperty.SelectedObject = ActActionViewField.ViewTagProperty.NoneTagProperties
                End If
                If (ActActionViewField.IsCustom = True) Then
                    ButtonDeleteActionField.Enabled = True
                    ButtonEditActionField.Enabled = True
                Else
                    ButtonDeleteActionField.Enabled = False
                    ButtonEditActionField.Enabled = False
                End If
                ButtonAddActionField.Enabled = True
            ElseIf (ActActionPage.Type.ToLower = "add") Then
                ' Add pages own their form fields, and adding a field is disabled here.
                If (ActActionFieldIndex > (ActActionPage.FormFields.Count - 1)) Then
                    ActActionFieldIndex = 0
                End If
                ActActionFieldName = ActActionPage.FormFields(ActActionFieldIndex).FieldName
                SetOtherFieldsActiveProperties()
                ActActionFormField = ActActionPage.FormFields.FirstOrDefault(Function(x) x.FieldName = ActActionFieldName)
                ButtonAddActionField.Enabled = False
                SetFieldTagProperties()
            ElseIf (ActActionPage.Type.ToLower = "edit") Then
                ' A page with isSubViewPage set reads its form fields from itself.
                If (ActActionPage.isSubViewPage = True) Then
                    If (ActActionFieldIndex > (ActActionPage.FormFields.Count - 1)) Then
                        ActActionFieldIndex = 0
                    End If
                    ActActionFieldName = ActActionPage.FormFields(ActActionFieldIndex).FieldName
                    SetOtherFieldsActiveProperties()
                    ActActionFormField = ActActionPage.FormFields.FirstOrDefault(Function(x) x.FieldName = ActActionFieldName)
                Else
                    ' Any other edit page takes its fields, its index range and its field name
                    ' from the first page of the table with isSubViewPage set. If the table has no
                    ' such page, FirstOrDefault gives Nothing, the FormFields access throws, and
                    ' the Catch ends the method.
                    If (ActActionFieldIndex > (ActActionPage.Table.ActionPages.FirstOrDefault(Function(x) x.isSubViewPage = True).FormFields.Count - 1)) Then
                        ActActionFieldIndex = 0
                    End If
                    ActActionFieldName = ActActionPage.Table.ActionPages.FirstOrDefault(Function(x) x.isSubViewPage = True).FormFields(ActActionFieldIndex).FieldName
                    SetOtherFieldsActiveProperties()

                    ActActionFormField = ActActionPage.Table.ActionPages.FirstOrDefault(Function(x) x.isSubViewPage = True).FormFields.FirstOrDefault(Function(y) y.FieldName = ActActionFieldName)
                End If

                ButtonAddActionField.Enabled = False
                SetFieldTagProperties()
            End If
            ' Runs after whichever branch matched. It also runs for delete pages, which match no
            ' branch and keep their earlier field references.
            SetCurrentLabelActionLabel()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides list-template rows in two passes. Custom-view tables first hide the query and
    ''' action-button options, and other tables show them. The display type then sets the styling
    ''' rows.
    ''' </summary>
    Public Sub UpdateListActionPageDisplayTypeOption()
        If (ActActionPage.Table.Type.ToLower() = "customview") Then
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("Join", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("Filters", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("Having", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("OrderField", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ModalEdit", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ModalView", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("DeleteButton", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("EditButton", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ViewButton", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("IncludeCheckbox", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("SearchField", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ActionButtonDisplayStyle", False)
        Else:
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("Join", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("Filters", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("Having", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("OrderField", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ModalEdit", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ModalView", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("DeleteButton", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("EditButton", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ViewButton", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("IncludeCheckbox", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("SearchField", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ActionButtonDisplayStyle", True)
        End If

        ' Unlike the page type tests, this comparison is case-sensitive. "Tabular List" shows the
        ' table styling rows and hides CompWrapperClass and CompColClass, and every other display
        ' type inverts that.
        If (ActActionPage.ListPageProperty.DisplayType = "Tabular List") Then
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableBorderStyle", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableStriped", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableDark", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableCompact", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableHeaderBackground", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableHeaderTextColor", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableHoverable", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableResponsive", True)
            ' IncludeCheckbox is also set in the first block, so this pass decides it. A
            ' custom-view table shown as a Tabular List therefore still shows IncludeCheckbox.
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("IncludeCheckbox", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ListSequence", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("WrapperClass", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("CompWrapperClass", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("CompColClass", False)
        Else
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableBorderStyle", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableStriped", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableDark", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableCompact", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableHeaderBackground", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableHeaderTextColor", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableHoverable", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("TableResponsive", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("IncludeCheckbox", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("ListSequence", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("WrapperClass", False)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("CompWrapperClass", True)
            Me.SetBrowsableProperty(Of ActionPageTableListTemplate)("CompColClass", True)

        End If

        ' Assigned after every visibility change, so the grid is built from the final row set.
        PropertyGridPageProperty.SelectedObject = ActActionPage.ListPageProperty.TableTemplateOptions
    End Sub

    ''' <summary>
    ''' Puts the view page's table template settings into the page grid. Unlike the list version, it
    ''' toggles no row visibility.
    ''' </summary>
    Public Sub UpdateViewActionPageDisplayTypeOption()
        PropertyGridPageProperty.SelectedObject = ActActionPage.ViewPageProperty.TableTemplateProperty
        If (ActActionPage.ViewPageProperty.DisplayType = "Tabular List") Then

        End If
    End Sub
    ''' <summary>
    ''' Applies one button flag to every list and view page of the active table, writing both the
    ''' list template and the view page settings on each page whatever its type. "delete" and "edit"
    ''' touch both settings, while "view" and "add" touch the list template only. The btn match is
    ''' case-sensitive, and an unknown name changes nothing.
    ''' </summary>
    Public Sub SetActiveListPageButtons(btn As String, visible As Boolean)
        For Each page As ActionPage In ActTable.ActionPages
            If ((page.Type.ToLower = "list") Or (page.Type.ToLower = "view")) Then
                If (btn = "delete") Then
                    page.ListPageProperty.TableTemplateOptions.DeleteButton = visible
                    page.ViewPageProperty.DeleteButton = visible
                ElseIf (btn = "view") Then
                    page.ListPageProperty.TableTemplateOptions.ViewButton = visible

                ElseIf (btn = "edit") Then
                    page.ListPageProperty.TableTemplateOptions.EditButton = visible
                    page.ViewPageProperty.EditButton = visible
                ElseIf (btn = "add") Then
                    page.ListPageProperty.TableTemplateOptions.AddButton = visible
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Switches to the second design tab, enables the reset button and the editor menu, and loads
    ''' the page's saved custom code. Failures are swallowed.
    ''' </summary>
    Public Sub SetPageEditorCode()
        Try
            TabControlPageDesign.SelectedIndex = 1
            ResetViewButton1.Enabled = True
            EditorToolStripMenuItem.Enabled = True
            SetPageViewCode(ActActionPage.CustomViewCode)
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Writes the editor text back to whatever page ActActionPage still holds. Callers run it
    ''' before ActActionPage is reassigned, so the text lands on the page it was typed for.
    ''' </summary>
    Public Sub BindPageEditorCode()
        If ((ActActionPage IsNot Nothing) AndAlso (ActActionPage.Custom = True)) Then
            ActActionPage.CustomViewCode = GetPageViewCode()
        End If
    End Sub

    ''' <summary>
    ''' Passing SetPrevBind as False skips saving the editor text into the page that was selected
    ''' before this call.
    ''' </summary>
    Public Sub SetActiveActionProperties(Optional SetPrevBind As Boolean = True)
        Try
            If (SetPrevBind) Then
                BindPageEditorCode()
            End If
            ' A negative index means no page is selected, and everything is left as it was.
            If (ActActionPageIndex >= 0) Then

                ActActionPage = ActTable.ActionPages(ActActionPageIndex)
                ' Rebuilds the route expressions: one empty entry, then one per non-delete page.
                ' For a table "Orders", an edit page "edit" gives '/orders/edit/' + this.id, a
                ' page named "list" gives '/orders', and a page "add" gives '/orders/add'. Only
                ' the table name is lowercased, and the list case tests the page name, not its
                ' type.
                ActionPageList.Clear()
                ActionPageList.Add("")
                For Each page As ActionPage In ActTable.ActionPages
                    If (page.Type.ToLower <> "delete") Then
                        If (page.Type.ToLower() = "edit") Or (page.Type.ToLower = "view") Then
                            ActionPageList.Add("'/" & ActTable.Name.ToLower() & "/" & page.Name & "/' + this.id")
                        ElseIf (page.Name.ToLower = "list") Then
                            ActionPageList.Add("'/" & ActTable.Name.ToLower() & "'")
                        Else
                            ActionPageList.Add("'/" & ActTable.Name.ToLower() & "/" & page.Name & "'")
                        End If

                    End If

                Next
                ' The page type decides which settings object the page grid edits.
                Select Case (ActActionPage.Type.ToLower())

                    Case "list"
                        UpdateListActionPageDisplayTypeOption()

                    Case "add"
                        PropertyGridPageProperty.SelectedObject = ActActionPage.AddPageProperty
                    Case "edit"
                        PropertyGridPageProperty.SelectedObject = ActActionPage.EditPageProperty
                    Case "view"
                        UpdateViewActionPageDisplayTypeOption()

                    Case "delete"
                        PropertyGridPageProperty.SelectedObject = ActActionPage.DeletePageProperty

                End Select
                ' Only pages with isSubViewPage set can be removed as a data view.
                If (ActActionPage.isSubViewPage = True) Then
                    ButtonRemoveDataView.Enabled = True
                Else
                    ButtonRemoveDataView.Enabled = False
                End If
                ' Custom pages go to the code editor and skip field handling. Other pages return
                ' to the first tab and bind the field list before the active field is resolved
                ' from it.
                If (ActActionPage.Custom = True) Then
                    SetPageEditorCode()

                Else
                    TabControlPageDesign.SelectedIndex = 0
                    SetActActionFieldsDataSource()

                    setActiveActionFieldProperties()


                End If
            End If



        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all seven tag radio buttons. The clicked button's Text becomes the new FormTag, so
    ''' each Text must equal a Case label in SetFieldTagProperties, for example "Checkbox".
    ''' ActActionFormField must be set before the user clicks.
    ''' </summary>
    Private Sub RadioButtonCheckboxField_Click(sender As Object, e As EventArgs) Handles RadioButtonTextboxField.Click, RadioButtonSelectField.Click, RadioButtonRadioField.Click, RadioButtonCheckboxField.Click, RadioButtonTextareaField.Click, RadioButtonFileField.Click, RadioButtonNoneField.Click
        Dim clickedRadio As RadioButton = sender
        If (clickedRadio.Checked = True) Then
            ActActionFormField.FormTag = sender.Text
            SetFieldTagProperties()
        End If
    End Sub

    ''' <summary>
    ''' Binds the active tables and shows only the columns whose header text is in the list. Because
    ''' matching uses HeaderText, a renamed header hides its column.
    ''' </summary>
    Private Sub SetActiveTableGridView()


        DataGridViewTablesDetail.DataSource = ActiveTables


        Dim properties As String() = {"Name", "Generate Page", "Set as Home Page", "Enable Delete",
                                      "Searchable", "Type", "DisplayLabel", "ServerSideValidation"}

        For Each column As DataGridViewColumn In DataGridViewTablesDetail.Columns
            If (properties.Contains(column.HeaderText)) Then
                column.Visible = True
            Else
                column.Visible = False
            End If
        Next

    End Sub

    Private Sub DatabaseTreeView_ControlAdded(sender As Object, e As ControlEventArgs) Handles DatabaseTreeView.ControlAdded

    End Sub

    ''' <summary>
    ''' viewtype is set before ShowDialog so the dialog can read it. The database is only resynced
    ''' when the dialog returns OK.
    ''' </summary>
    Private Sub CreateCustomViewButton_Click(sender As Object, e As EventArgs) Handles CreateCustomView.Click
        FormAddView.viewtype = "customview"
        If (FormAddView.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            SyncDataBase()
        End If
    End Sub

    ''' <summary>
    ''' The dialog receives the active table to update. As with creation, a resync follows only an
    ''' OK result.
    ''' </summary>
    Private Sub UpdateCustomViewButton_Click(sender As Object, e As EventArgs) Handles UpdateCustomView.Click
        FormUpdateView.viewtype = "customview"
        FormUpdateView.Acttable = ActTable
        If (FormUpdateView.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            SyncDataBase()
        End If
    End Sub

    ''' <summary>
    ''' Removes the active table and the first menu whose DataTable equals the table's name, then
    ''' redraws the tree. Find returns only one match, so any further menus for that name stay.
    ''' </summary>
    Private Sub RemoveCustomViewButton_Click(sender As Object, e As EventArgs) Handles RemoveCustomView.Click
        If (MsgBox("Are You Sure You Want to Remove This View", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
            ActiveTables.Remove(ActTable)
            Dim menu As ProjectMenu = ProjectMenuList.Find(Function(p) p.DataTable = ActTable.Name)
            If (Not IsNothing(menu)) Then
                ProjectMenuList.Remove(menu)
            End If
            UpdateDatabaseTreeView()
        End If
    End Sub

    ''' <summary>
    ''' Builds one permission per action page of every active table, all set to defaultperm, and
    ''' appends the role. For example, 2 tables with 4 pages each give 8 entries. Tables added later
    ''' get no entry in this role.
    ''' </summary>
    Public Sub AppendNewUserRoles(name As String, Optional defaultperm As Boolean = False)
        Dim permissions As New List(Of TablePermissions)
        For Each table As DBTable In ActiveTables
            For Each action As ActionPage In table.ActionPages
                permissions.Add(New TablePermissions(table.Name, action.Name, defaultperm))
            Next
        Next

        Dim role As New Role(name, permissions)
        ProjectUsersRoles.Add(role)
    End Sub
    ''' <summary>
    ''' Appends a new layout with the given name; the name is not checked against existing layouts.
    ''' </summary>
    Public Sub AddNewCodeLayout(name As String)
        Dim layout As New CodeLayout(name)
        ProjectLayouts.Add(layout)
    End Sub

#End Region

End Class
