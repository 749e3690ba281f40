' Turns items picked from a palette tree into dashboard component objects, attaches them to the
' layout of the page being designed, and switches the designer between pages. A double-click on a
' palette item calls AddNewComponentView. It first builds a DashboardComponents wrapper from the
' node's tag, parent category or depth. It then places the wrapper according to the runtime type
' of ActiveComp and, for sibling inserts, the selected tree node's parent and SelectedTreeIndex.
' Choosing a page in the combo box points AllSectionComponents at that page's sections and resets
' the selection, so later adds land in that page; both trees start move drags for their items.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Class FormHome
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two phases: build retComp from the palette node, then attach it to the design tree.
    ''' Early Exit Sub paths show a message and skip the tree refresh, and any exception is shown as
    ''' its message.
    ''' </summary>
    Private Sub AddNewComponentView(node As TreeNode)

        Dim retComp As DashboardComponents
        Dim newComp As Object
        Dim colNum As String

        Try
            retComp = Nothing
            ' Default Bootstrap width, used only when the new component has to be wrapped in a
            ' fresh column of a row. Record counts narrow it and subpages widen it.
            colNum = "col-md-6"

            ' Map nodes are matched by text tag prefix before the level check, so a map tag at any
            ' depth creates a map.
            If TypeOf node.Tag Is String AndAlso node.Tag.StartsWith("GoogleMap") Then

                Dim gMap As String = node.Tag
                Dim ngMap As New GoogleMap
                retComp = New DashboardComponents(ngMap, "GoogleMap")

            Else

                ' Level 1 nodes are palette items under a category node. The category's Name,
                ' stored in SelectedComp, chooses which kind of component is built.
                If node.Level = 1 Then

                    SelectedComp = node.Parent.Name

                    If SelectedComp = "recordcounts" Then

                        ' Record-count items carry a DBTable in their Tag. Its Name and
                        ' DisplayLabel go to the counter.
                        Dim dbTb As DBTable = node.Tag
                        Dim dbName As String = dbTb.Name
                        Dim newRC As New RecordCountComponent(dbName, dbTb.DisplayLabel)
                        retComp = New DashboardComponents(newRC, "RecordCount")
                        colNum = "col-md-3 col-sm-4 col-6"

                    ElseIf SelectedComp = "charts" Then

                        ' ChartNum numbers the default chart titles and moves on after each chart.
                        ' For example, if it is 3 the title is "New Chart 3" and the counter
                        ' becomes 4.
                        newComp = New ChartComponent("New Chart " & ChartNum, node.Tag)
                        retComp = New DashboardComponents(newComp, "Chart")
                        ChartNum = ChartNum + 1

                    ElseIf SelectedComp = "GoogleMap" Then

                        If node.Tag = "GoogleMap" Then

                            Dim newGoogleMap As New GoogleMap
                            retComp = New DashboardComponents(newGoogleMap, "GoogleMap")

                        End If

                    ElseIf SelectedComp = "pagecomponent" Then

                        ' Buttons can go on any page. Every other page component is a filter and
                        ' needs the current design page to exist and to be a list page.
                        If node.Tag <> "Button" Then

                            If IsNothing(GetCurrentDesignPage) Then
                                MsgBox("Page filter components cannot be added to " & PageCombobox.Text & " Page")
                                Exit Sub
                            End If
                            ' The page type is compared in lower case, so "List" and "list" both
                            ' pass.
                            If GetCurrentDesignPage.Type.ToLower <> "list" Then
                                MsgBox("Page filter components can ONLY be added to List Page", MsgBoxStyle.Information, "Component Not supported on the Page")
                                Exit Sub
                            End If
                            Dim dataTable As DBTable = GetCurrentDesignTable()
                            If Not dataTable Is Nothing Then
                                ' The table name is sanitized with "_" and lower-cased. Only the
                                ' choice-style fields (select, multi, single, dropdown, nav)
                                ' receive it; search, range and date fields are built without it.
                                Dim tableName As String = AppFunc.SanitizeStringVariable(dataTable.Name, "_").ToLower
                                If node.Tag = "SearchField" Then

                                    Dim newControl As New SearchComponent
                                    retComp = New DashboardComponents(newControl, "SearchField")

                                ElseIf node.Tag = "SelectField" Then

                                    Dim newControl As New SelectFieldComponent
                                    newControl.TableName = tableName
                                    retComp = New DashboardComponents(newControl, "SelectField")

                                ElseIf node.Tag = "MultiChoiceField" Then

                                    Dim newControl As New MultiChoiceListComponent
                                    newControl.TableName = tableName
                                    retComp = New DashboardComponents(newControl, "MultiChoiceField")

                                ElseIf node.Tag = "SingleChoiceField" Then

                                    Dim newControl As New SingleChoiceListComponent
                                    newControl.TableName = tableName
                                    retComp = New DashboardComponents(newControl, "SingleChoiceField")

                                ElseIf node.Tag = "DropDownMenuField" Then

                                    Dim newControl As New DropDownMenuListComponent
                                    newControl.TableName = tableName
                                    retComp = New DashboardComponents(newControl, "DropDownMenuField")

                                ElseIf node.Tag = "NavMenuField" Then

                                    Dim newControl As New NavMenuListComponent
                                    newControl.TableName = tableName
                                    retComp = New DashboardComponents(newControl, "NavMenuField")

                                ElseIf node.Tag = "RangeField" Then

                                    Dim newControl As New RangeFieldComponent
                                    retComp = New DashboardComponents(newControl, "RangeField")

                                ElseIf node.Tag = "DateField" Then

                                    Dim newControl As New DateFieldComponent
                                    retComp = New DashboardComponents(newControl, "DateField")

                                End If
                            End If
                        Else

                            ' Buttons skip the page and table checks entirely.
                            Dim newComponent As New ButtonComponent
                            retComp = New DashboardComponents(newComponent, "Button")
                        End If

                    ElseIf SelectedComp = "customview" Then

                        ' Tab pages, accordions, wizards and modals are all TabPageComponent
                        ' wrapped as CompType "TabPage" and differ only in DisplayAs and their
                        ' starter pages. This lets the attach phase add pages to any of them the
                        ' same way.
                        If node.Tag = "TabPage" Then

                            Dim newTabPage As New TabPageComponent
                            ' A plain tab set starts with two pages, "Tab 1" and "Tab 2".
                            For i As Integer = 1 To 2
                                Dim newPage As New TabPage
                                newPage.ButtonText = "Tab " & i
                                newTabPage.Pages.Add(newPage)
                            Next
                            retComp = New DashboardComponents(newTabPage, "TabPage")

                        ElseIf node.Tag = "Accordion" Then

                            Dim newTabPage As New TabPageComponent
                            newTabPage.DisplayAs = "Accordion"
                            For i As Integer = 1 To 4
                                Dim newPage As New TabPage
                                newPage.ButtonText = "Title " & i
                                newTabPage.Pages.Add(newPage)
                            Next
                            retComp = New DashboardComponents(newTabPage, "TabPage")

                        ElseIf node.Tag = "FormWizard" Then

                            ' A wizard starts with five steps. Step 1 holds the start HTML and
                            ' does not submit, step 4's Next button reads "Submit", and step 5
                            ' holds the end HTML and also does not submit.
                            Dim newTabPage As New TabPageComponent
                            newTabPage.DisplayAs = "FormWizard"
                            For i As Integer = 1 To 5
                                Dim newPage As New TabPage
                                newPage.ButtonText = "Step " & i
                                If i = 1 Then
                                    newPage.SubmitOnNext = False
                                    newPage.NextButtonText = "Getting Started"
                                    Dim newCustom As New CustomHtmlComponent
                                    ' The start and end HTML come from the CodeViews lookup under
                                    ' fixed keys and are wrapped as CustomView components inside
                                    ' their step.
                                    newCustom.CustomCode = CodeViews("formwizardstart")
                                    Dim startWizard As New DashboardComponents(newCustom, "CustomView")
                                    newPage.Components.Add(startWizard)
                                End If
                                If i = 4 Then
                                    newPage.NextButtonText = "Submit"
                                End If
                                If i = 5 Then
                                    newPage.SubmitOnNext = False
                                    Dim newCustom As New CustomHtmlComponent
                                    newCustom.CustomCode = CodeViews("formwizardend")
                                    Dim endWizard As New DashboardComponents(newCustom, "CustomView")
                                    newPage.Components.Add(endWizard)
                                End If
                                newTabPage.Pages.Add(newPage)
                            Next
                            retComp = New DashboardComponents(newTabPage, "TabPage")

                        ElseIf node.Tag = "Modal" Then

                            ' A modal has a single page holding its contents.
                            Dim newTabPage As New TabPageComponent
                            newTabPage.DisplayAs = "Modal"
                            Dim newPage As New TabPage
                            newPage.ButtonText = "Modal Contents"
                            newTabPage.Pages.Add(newPage)
                            retComp = New DashboardComponents(newTabPage, "TabPage")

                        ElseIf node.Tag = "CustomView" Then
                            Dim newComponent As New CustomHtmlComponent
                            retComp = New DashboardComponents(newComponent, "CustomView")
                        ElseIf node.Tag = "Header" Then
                            Dim newComponent As New HeaderElementComponent("")
                            retComp = New DashboardComponents(newComponent, "Header")
                        End If

                    ElseIf SelectedComp = "layout" Then

                        ' A new row is a PageSectionsComponents that already contains one
                        ' full-width column, so it never starts empty.
                        If node.Tag = "Row" Then

                            Dim newPageSection As New PageSectionsComponents
                            Dim newSection As New SectionsColumnsComponents
                            newSection.ColumnWidth = "col-sm-12"
                            newPageSection.Components.Add(newSection)
                            retComp = New DashboardComponents(newPageSection, "Row")

                        ElseIf node.Tag = "Column" Then

                            Dim newSection As New SectionsColumnsComponents
                            newSection.ColumnWidth = "col-sm-12"
                            retComp = New DashboardComponents(newSection, "Column")

                        End If

                    ElseIf SelectedComp = "menu" Then

                        ' Menu items are told apart by node Name, not by Tag as in the other
                        ' categories.
                        If node.Name = "dynamicmenu" Then
                            Dim newComponent As New DynamicMenuComponent
                            retComp = New DashboardComponents(newComponent, "DynamicMenu")
                        Else
                            Dim newComponent As New MenuComponent
                            retComp = New DashboardComponents(newComponent, "Menu")
                        End If


                    End If

                ElseIf node.Level = 2 Then

                    ' Level 2 nodes stand for existing pages, and their tag is the page key,
                    ' lower-cased for the comparison below.
                    Dim tabTag As String = node.Tag.ToString.ToLower
                    Dim parentTag As String = PageCombobox.Text.ToLower

                    ' Refuses to embed a page in itself. For example, tag "customers" against the
                    ' current page "customers/list" is refused, while against "orders/list" it
                    ' makes a full-width SubPage.
                    If Not parentTag.StartsWith(tabTag) Then
                        Dim newComponent As New PageComponent(tabTag)
                        retComp = New DashboardComponents(newComponent, "SubPage")
                        colNum = "col-md-12"

                    Else
                        MsgBox("Cannot Render Subview in Its Page", MsgBoxStyle.Exclamation, "Redundancy Check")
                        Exit Sub

                    End If

                End If
            End If

                ' Every new component, a map included, is attached relative to ActiveComp.
                If ActiveComp.GetType = GetType(DashboardComponents) Then

                    ' Attach phase when the active item is a wrapper. Each branch below tests a
                    ' pair of (active type, new type).
                    Dim currentComp As DashboardComponents = ActiveComp
                    ' Adding any tab-style component while a tab-style component is active adds
                    ' one more page to the active one. The freshly built retComp is not attached.
                    If currentComp.CompType = retComp.CompType And currentComp.CompType = "TabPage" Then

                        Dim tabPageComponent As TabPageComponent = currentComp.Component
                        Dim newPage As New TabPage
                        ' The label is derived from DisplayAs plus the next page number. For
                        ' example, an "Accordion" with 4 pages gets "Title 5"; a DisplayAs the
                        ' replacements do not cover, such as "Modal", is kept as is, giving "Modal
                        ' 2".
                        newPage.ButtonText = tabPageComponent.DisplayAs.Replace("FormWizard", "Step").Replace("TabPage", "Tab").Replace("Accordion", "Title") & " " & (tabPageComponent.Pages.Count + 1)
                        tabPageComponent.Pages.Add(newPage)

                    ElseIf retComp.CompType = "Column" And currentComp.CompType = "Column" Then

                        ' A column dropped on a column is wrapped in a new Row and nested inside
                        ' the active column, not placed beside it.
                        Dim newSectionComp As New PageSectionsComponents
                        Dim newSection As SectionsColumnsComponents = retComp.Component
                        newSectionComp.Components.Add(newSection)
                        currentComp.Component.Components.Add(New DashboardComponents(newSectionComp, "Row"))

                    ElseIf currentComp.CompType = "Row" And retComp.CompType = "Column" Then

                        ' A column dropped on a row becomes one more column of that row.
                        Dim pageSection As PageSectionsComponents = currentComp.Component
                        Dim sectionComponent As SectionsColumnsComponents = retComp.Component
                        pageSection.Components.Add(sectionComponent)

                    ElseIf currentComp.CompType = "Column" Then

                        ' Anything else dropped on a column is appended to that column's
                        ' components.
                        Dim currentSection As SectionsColumnsComponents = currentComp.Component
                        currentSection.Components.Add(retComp)

                    Else

                        ' Otherwise the new item becomes a sibling of the active one, inserted at
                        ' SelectedTreeIndex in the parent container. Only a TabPage or column
                        ' parent receives it; other parents leave it unattached.
                        If SelectedNode.Parent.Tag.GetType = GetType(TabPage) Then
                            Dim parentTab As TabPage = SelectedNode.Parent.Tag
                            parentTab.Components.Insert(SelectedTreeIndex, retComp)

                        ElseIf SelectedNode.Parent.Tag.GetType = GetType(SectionsColumnsComponents) Then
                            Dim parentSection As SectionsColumnsComponents = SelectedNode.Parent.Tag
                            parentSection.Components.Insert(SelectedTreeIndex, retComp)

                        End If
                    End If

                ElseIf ActiveComp.GetType = GetType(PageSectionsComponents) Then

                    ' With a row active, a column joins the row and a row is handled separately.
                    ' Any other component is wrapped in a new column of width colNum, for example
                    ' "col-md-3 col-sm-4 col-6" for a record count.
                    If retComp.CompType = "Column" Then
                        Dim pageSection As PageSectionsComponents = ActiveComp
                        Dim newColumn As SectionsColumnsComponents = retComp.Component
                        pageSection.Components.Add(newColumn)
                    ElseIf retComp.CompType = "Row" Then
                        ' A new row gets its own empty column and goes before the active row in
                        ' the page's top-level list. If the active row sits at index 2, the new
                        ' row takes index 2 and the old one moves to 3.
                        Dim currentPSection As PageSectionsComponents = ActiveComp
                        Dim newPSection As New PageSectionsComponents
                        Dim newSColumns As New SectionsColumnsComponents
                        newPSection.Components.Add(newSColumns)
                        AllSectionComponents.Insert(AllSectionComponents.IndexOf(currentPSection), newPSection)
                    Else
                        Dim newSColumns As New SectionsColumnsComponents
                        newSColumns.Components.Add(retComp)
                        newSColumns.ColumnWidth = colNum
                        Dim currentPSection As PageSectionsComponents = ActiveComp
                        currentPSection.Components.Add(newSColumns)
                    End If


                ElseIf ActiveComp.GetType = GetType(SectionsColumnsComponents) Then

                    If retComp.CompType = "Column" Then

                        ' A column dropped on a column here becomes a sibling at
                        ' SelectedTreeIndex. The bare SectionsColumnsComponents is inserted, not
                        ' its wrapper.
                        Dim currentSColumn As SectionsColumnsComponents = ActiveComp
                        ' A wrapper parent keeps its children on its inner component. Any other
                        ' parent is reached late-bound and must expose a Components list.
                        If SelectedNode.Parent.Tag.GetType = GetType(DashboardComponents) Then
                            Dim parentComp As DashboardComponents = SelectedNode.Parent.Tag
                            parentComp.Component.Components.Insert(SelectedTreeIndex, retComp.Component)
                        Else
                            SelectedNode.Parent.Tag.Components.Insert(SelectedTreeIndex, retComp.Component)
                        End If
                    Else

                        'Column can only have row or Components
                        ActiveComp.Components.Add(retComp)
                    End If

                ElseIf ActiveComp.GetType = GetType(TabPage) Then

                    ' Columns cannot sit directly in a tab page, so a new Row is made around the
                    ' column first.
                    If retComp.CompType = "Column" Then

                        Dim newSComp As New PageSectionsComponents
                        Dim newSColumn As SectionsColumnsComponents = retComp.Component
                        newSComp.Components.Add(newSColumn)
                        ActiveComp.Components.Add(New DashboardComponents(newSComp, "Row"))

                    Else

                        ' The parent node's Tag is cast to a DashboardComponents holding a
                        ' TabPageComponent before the add. If that cast fails, the exception goes
                        ' to the message box and nothing is added.
                        Dim tabPage As TabPage = ActiveComp
                        Dim parentDash As DashboardComponents = SelectedNode.Parent.Tag
                        Dim tabComponent As TabPageComponent = parentDash.Component
                        tabPage.Components.Add(retComp)

                    End If

                End If

            ' Rebuilds the component tree from the changed model, so the new item shows up. It
            ' runs even when no branch above attached anything.
            UpdateComponentTreeView()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' A double-click on a palette item adds it to the page. Level 0 category nodes are ignored.
    ''' </summary>
    Private Sub TreeViewComponents_DoubleClick() Handles TreeViewComponents.DoubleClick
        Dim node As TreeNode = TreeViewComponents.SelectedNode

        If Not node Is Nothing Then
            If node.Level > 0 Then
                AddNewComponentView(node)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the chosen page into the designer. Names without "/" are dashboard pages, and names
    ''' with "/" are design pages of an action.
    ''' </summary>
    Private Sub PageCombobox_SelectedIndexChanged() Handles PageCombobox.SelectedIndexChanged
        ' With no page chosen (the chosen item was removed) there is nothing to load.
        If PageCombobox.SelectedIndex < 0 Then Exit Sub

        Try
            If PageCombobox.Text.Contains("/") = False Then
                If PageCombobox.Text = "Index" Then
                    ' The Index page keeps its sections in IndexPageSections; other dashboards are
                    ' looked up by name in DashboardPages.
                    AllSectionComponents = IndexPageSections
                Else
                    ' If no dashboard has this name, FirstOrDefault returns Nothing and reading
                    ' PageSection throws. The exception is shown in the Catch block.
                    AllSectionComponents = DashboardPages.FirstOrDefault(Function(x) x.Name = PageCombobox.Text).PageSection
                End If
                ' Index and Home cannot be removed, so the remove button is enabled only for other
                ' dashboards.
                If PageCombobox.Text <> "Index" And PageCombobox.Text <> "Home" Then
                    BtnRemoveDashboard.Enabled = True
                Else
                    BtnRemoveDashboard.Enabled = False
                End If

            Else
                BtnRemoveDashboard.Enabled = False
                ' Bind fields are refreshed before the page object is read, so its view components
                ' and field lists are current.
                UpdateCurrentDesignPageBindFields()
                Dim activePage As ActionPage = GetCurrentDesignPage()
                AllSectionComponents = activePage.ViewComponents
                Dim strType As String = activePage.Type.ToLower
                ' The field-name list is rebuilt per page type: list pages use ListFields, view
                ' pages ViewFields, and edit or add pages FormFields. Any other type leaves it
                ' empty.
                Me.ActiveDesignPageFieldsList.Clear()
                If activePage.Type.ToLower = "list" Then
                    For Each field As ActionListField In activePage.ListFields
                        Me.ActiveDesignPageFieldsList.Add(field.FieldName)
                    Next
                ElseIf activePage.Type.ToLower = "view" Then
                    For Each field As ActionViewField In activePage.ViewFields
                        Me.ActiveDesignPageFieldsList.Add(field.FieldName)
                    Next
                ElseIf activePage.Type.ToLower = "edit" Or activePage.Type.ToLower = "add" Then
                    For Each field As ActionFormField In activePage.FormFields
                        Me.ActiveDesignPageFieldsList.Add(field.FieldName)
                    Next
                End If
            End If

            ' Selection state belongs to the previous page, so the index, property grid and tree
            ' are reset before ActiveEditingPage records the new page.
            SelectedTreeIndex = -1
            PageComponentPropertyGrid.SelectedObject = Nothing
            UpdateComponentTreeView()
            ActiveEditingPage = PageCombobox.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Runs even after an exception above. "/" becomes "-" before proper casing, so
        ' "customers/list" is titled from "customers-list" plus " Components".
        LabelCurrentPageComponent.Text = StrConv(PageCombobox.Text.Replace("/", "-"), VbStrConv.ProperCase) + " Components"
    End Sub

    Public Sub TreeViewComponents_ItemDrag(sender As Object, e As System.Windows.Forms.ItemDragEventArgs) Handles TreeViewComponents.ItemDrag

        Try
            ' Only items can be dragged, not categories. Any exception cancels the drag without a
            ' message.
            If CType(e.Item, TreeNode).Level > 0 Then
                DoDragDrop(e.Item, DragDropEffects.Move)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Page-component nodes can be dragged at any level, with no check and no exception handling.
    ''' </summary>
    Public Sub TreeViewPageComponents_ItemDrag(sender As Object, e As System.Windows.Forms.ItemDragEventArgs) Handles TreeViewPageComponents.ItemDrag
        DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

End Class
