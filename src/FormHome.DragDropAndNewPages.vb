' Edits the page-component tree and manages the active table's action pages on the home form.
' Dragging nodes in TreeViewPageComponents moves sections, columns, dashboards and tab pages, and
' keeps each node's Tag object in step with the matching model list: AllSectionComponents, a
' parent's Components, or a tab component's Pages. The new-section and new-column buttons change
' only the model, then rebuild the tree with UpdateComponentTreeView. Property grid edits rename
' the selected node. Other handlers create, duplicate and remove action pages, adding or dropping
' role permissions and menu entries. The rest open dialogs or the published view file, or fill a
' project-directory tree by recursing through subfolders. Form state such as SelectedNode,
' ActiveComp, ActActionPage and ActTable is shared by all of these.
Imports System.IO
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.ComponentModel.Design
Imports System.Resources

Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list ButtonDeletePageComponent_Click removes ActiveComp from. It is typed Object, so its
    ''' Remove call is late-bound and resolved against whatever list it holds at run time.
    ''' </summary>
    Dim CurrentDashList As Object

    ''' <summary>
    ''' Every move follows the same pattern. A Clone of the dragged node is inserted at the target,
    ''' and the original node is removed afterwards. The Tag object is taken out of its old model
    ''' list and put into the new one. The branch taken depends on the runtime types of the dragged
    ''' and target Tags. Any exception ends the drop with a generic message. Examples are a cast to
    ''' the wrong component type, or a Parent that is Nothing for a top-level node.
    ''' </summary>
    Public Sub TreeViewPageComponents_DragDrop(sender As Object, e As DragEventArgs) Handles TreeViewPageComponents.DragDrop
        'https://www.codeproject.com/Articles/20780/Drag-and-Drop-Between-Treeviews
        'drag and drop of component in treenode
        Try

            ' Only a dragged TreeNode is handled. Other drag data, such as files or text, falls
            ' through and nothing happens.
            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then

                ' Retrieve the client coordinates of the drop location.
                Dim targetPoint As Point = TreeViewPageComponents.PointToClient(New Point(e.X, e.Y))

                ' The fallback target is the last top-level node, which is a section. On an empty
                ' tree the index is Count - 1 = -1, which throws, and the Catch shows the message.
                Dim SelectedDropNode As TreeNode
                '' Retrieve the node at the drop location.
                If TreeViewPageComponents.GetNodeAt(targetPoint) Is Nothing Then
                    'if its at null that the target is nothing or below the last valid node, consider an append 
                    SelectedDropNode = TreeViewPageComponents.Nodes(TreeViewPageComponents.Nodes.Count - 1)
                Else
                    SelectedDropNode = TreeViewPageComponents.GetNodeAt(targetPoint)
                End If
                ' Get the drop node and make it active
                SelectedTreeIndex = SelectedDropNode.Index
                ' The drop target becomes the shared selection. The delete and new-column buttons
                ' then act on it.
                SelectedNode = SelectedDropNode
                ActiveComp = SelectedDropNode.Tag
                SelectedComp = SelectedDropNode.Name

                ' This is the TreeNode object put into the drag data. Its Parent and Index still
                ' describe where it sits in the tree, and the index arithmetic below relies on
                ' that.
                Dim SelectedDragNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)

                Dim DraggedTagObect As Object
                ' Types are compared by their full type-name strings, so a subclass of a component
                ' type matches none of the branches.
                Dim DraggedTagObectType As String
                'save the dragged object 
                DraggedTagObect = SelectedDragNode.Tag
                'get type of dragged object
                DraggedTagObectType = DraggedTagObect.GetType.ToString

                Dim DroppedComObject As Object
                DroppedComObject = SelectedDropNode.Tag
                Dim DroppedComObjectType As String
                DroppedComObjectType = DroppedComObject.GetType.ToString

                ' A section can be dropped only on another section. A section dropped on a column,
                ' dashboard or tab changes nothing.
                If DraggedTagObectType = GetType(PageSectionsComponents).ToString Then
                    If DroppedComObjectType = GetType(PageSectionsComponents).ToString Then
                        'Add Section Component
                        'Dragging a section component over a section component replace the current node with the dragged node
                        Dim NewNode As TreeNode = CType(SelectedDragNode.Clone, TreeNode)
                        ' TreeNode.Clone copies the Tag reference, so NewNode.Tag is the same
                        ' section object as the dragged Tag. Removing it first and then inserting
                        ' NewNode.Tag moves that one object, without making a duplicate.
                        TreeViewPageComponents.Nodes.Insert(SelectedDropNode.Index, NewNode)
                        Dim TempDragPageComponent As PageSectionsComponents
                        TempDragPageComponent = CType(SelectedDragNode.Tag, PageSectionsComponents)

                        AllSectionComponents.Remove(TempDragPageComponent)
                        Dim TempTargetDragComponent As PageSectionsComponents
                        TempTargetDragComponent = NewNode.Tag
                        ' After the clone is inserted at the drop index, the drop node moves down
                        ' by one, so Index - 1 is the clone's position again. A dragged section
                        ' above the target has already left the model, so there the entry goes in
                        ' at Index - 2. For example, a drop on the node at index 2 puts the clone
                        ' at 2, the target moves to 3, and the model entry goes in at 3 - 1 = 2,
                        ' or at 1 when the dragged section was at 0 or 1.
                        AllSectionComponents.Insert(SelectedDropNode.Index - If(SelectedDragNode.Index < SelectedDropNode.Index, 2, 1), TempTargetDragComponent)

                        'reomove dragged node
                        SelectedDragNode.Remove()
                    End If
                ElseIf DraggedTagObectType = GetType(SectionsColumnsComponents).ToString Then
                    ' A column dropped on a section is appended as that section's last column,
                    ' both as a child node and in the section's Components.
                    If DroppedComObjectType = GetType(PageSectionsComponents).ToString Then

                        Dim NewCSNode As TreeNode = CType(SelectedDragNode.Clone, TreeNode)
                        SelectedDropNode.Nodes().Add(NewCSNode)

                        Dim TempSectionParentComponent As PageSectionsComponents
                        TempSectionParentComponent = CType(SelectedDropNode.Tag, PageSectionsComponents)

                        Dim TempDraggedSectionComponent As SectionsColumnsComponents
                        TempDraggedSectionComponent = CType(NewCSNode.Tag, SectionsColumnsComponents)

                        TempSectionParentComponent.Components.Add(TempDraggedSectionComponent)

                        Dim TempDraggedSectionParentComponent As PageSectionsComponents
                        ' A column node's parent is its section node. The old section therefore
                        ' comes from the dragged node's Parent.Tag.
                        TempDraggedSectionParentComponent = CType(SelectedDragNode.Parent.Tag, PageSectionsComponents)
                        Dim TempDraggedSectionComponent1 As SectionsColumnsComponents
                        TempDraggedSectionComponent1 = CType(SelectedDragNode.Tag, SectionsColumnsComponents)

                        TempDraggedSectionParentComponent.Components.Remove(TempDraggedSectionComponent1)


                    ElseIf DroppedComObjectType = GetType(SectionsColumnsComponents).ToString Then

                        ' A column dropped on another column goes in front of the target. The
                        ' target's section may be the same section or another one.
                        Dim NewCSNode As TreeNode = CType(SelectedDragNode.Clone, TreeNode)

                        Dim TempDraggedSectionParentComponent1 As PageSectionsComponents
                        TempDraggedSectionParentComponent1 = CType(SelectedDragNode.Parent.Tag, PageSectionsComponents)
                        Dim TempDraggedSectionComponent1 As SectionsColumnsComponents
                        TempDraggedSectionComponent1 = CType(SelectedDragNode.Tag, SectionsColumnsComponents)

                        ' The column leaves its old section before the insert below. The one-place
                        ' shift in the insert index relies on this.
                        TempDraggedSectionParentComponent1.Components.Remove(TempDraggedSectionComponent1)


                        Dim SectionDropParentComponent As PageSectionsComponents
                        SectionDropParentComponent = CType(SelectedDropNode.Parent.Tag, PageSectionsComponents)

                        Dim SectionDropDraggedParentComponent As SectionsColumnsComponents
                        SectionDropDraggedParentComponent = CType(NewCSNode.Tag, SectionsColumnsComponents)

                        ' A column dragged from above the target in the same section has left
                        ' the Components already, so the target sits one place higher there.
                        SectionDropParentComponent.Components.Insert(SelectedDropNode.Index - If(SelectedDragNode.Parent Is SelectedDropNode.Parent AndAlso SelectedDragNode.Index < SelectedDropNode.Index, 1, 0), SectionDropDraggedParentComponent)
                        ' The clone goes in at the target's index, which pushes the target down by
                        ' one. The original node is removed only afterwards.
                        SelectedDropNode.Parent.Nodes.Insert(SelectedDropNode.Index, NewCSNode)


                    End If
                    ' For every column drag, the original node leaves the tree once the branch
                    ' above has run.
                    SelectedDragNode.Remove()
                Else

                    ' A tab page dropped on a tab page is moved only when the target tab sits
                    ' directly under a dashboard node. The dragged tab's own parent is also cast
                    ' as a dashboard, so a tab can move between two tab dashboards.
                    If DraggedTagObectType = GetType(TabPage).ToString And DroppedComObjectType = GetType(TabPage).ToString Then
                        If SelectedDropNode.Parent.Tag.GetType = GetType(DashboardComponents) Then

                            Dim TempTabGraggedObject As TabPage = CType(SelectedDragNode.Tag, TabPage)
                            Dim CurrentDashBoardPageComp As DashboardComponents = CType(SelectedDragNode.Parent.Tag, DashboardComponents)
                            ' The dashboard's Component holds a TabPageComponent. Its Pages list
                            ' holds the TabPage objects that the tab nodes show.
                            Dim CurrentDashBoardTabPageComp As TabPageComponent = CType(CurrentDashBoardPageComp.Component, TabPageComponent)
                            CurrentDashBoardTabPageComp.Pages.Remove(TempTabGraggedObject)

                            Dim DroppedDashBoardPageComp As DashboardComponents = CType(SelectedDropNode.Parent.Tag, DashboardComponents)
                            Dim TempTabGraggingReplacedObject As TabPage = CType(SelectedDragNode.Tag, TabPage)
                            Dim DroppedDashBoardTabPageComp As TabPageComponent = CType(DroppedDashBoardPageComp.Component, TabPageComponent)
                            ' The tab goes into the target dashboard's Pages ahead of the tab it
                            ' was dropped on: at the drop node's index, one less when the tab came
                            ' from above it in the same Pages. The tree node goes in at the drop
                            ' node's index, before the dragged node is removed.
                            DroppedDashBoardTabPageComp.Pages.Insert(SelectedDropNode.Index - If(SelectedDragNode.Parent Is SelectedDropNode.Parent AndAlso SelectedDragNode.Index < SelectedDropNode.Index, 1, 0), TempTabGraggingReplacedObject)

                            SelectedDropNode.Parent.Nodes.Insert(SelectedDropNode.Index, SelectedDragNode.Clone)
                            SelectedDragNode.Remove()

                        End If


                    ElseIf DraggedTagObectType = GetType(DashboardComponents).ToString Then
                        'IF DRAGGED AND DROPPED OBJECT IS A DASH BOARD COMPONENT
                        'Dropped node either DashboardComponents, Column, or then page
                        'If dashboard is dragged to Dashboard ,delete   inherent tab from existing component
                        'if is dropped on column component, add dashboard component to column component
                        '' if Is dropped on TabPage, add component to new tabpage
                        If DroppedComObjectType = GetType(SectionsColumnsComponents).ToString Then
                            ' A dashboard dropped on a column is appended to that column's
                            ' Components and added as its last child node.
                            Dim NewNode As TreeNode = CType(SelectedDragNode.Clone, TreeNode)
                            SelectedDropNode.Nodes.Add(NewNode)

                            Dim TempDropDashboardObject As Object
                            Dim TempDragDashboardObject As DashboardComponents

                            ' The drop Tag and the old parent are both held as Object. Their
                            ' Components calls are late-bound, so any parent type that exposes
                            ' Components works here.
                            TempDropDashboardObject = SelectedDropNode.Tag
                            TempDragDashboardObject = CType(NewNode.Tag, DashboardComponents)

                            TempDropDashboardObject.Components.Add(TempDragDashboardObject)

                            'remove node from current dash list position 
                            Dim TempCurrentDragDashboardParentObject As Object
                            Dim TempCurrentDragDashboardObject As DashboardComponents
                            TempCurrentDragDashboardParentObject = CType(SelectedDragNode.Parent.Tag, Object)
                            TempCurrentDragDashboardObject = CType(SelectedDragNode.Tag, DashboardComponents)
                            TempCurrentDragDashboardParentObject.Components.Remove(TempCurrentDragDashboardObject)

                        ElseIf DroppedComObjectType = GetType(DashboardComponents).ToString Then
                            'get parent componet of  dragged component
                            If SelectedDragNode.Parent.Tag.GetType = GetType(TabPage) Then
                                Dim ParentDraggeTabParentComponent As TabPage
                                Dim TempDragDashboardObject As DashboardComponents
                                ParentDraggeTabParentComponent = CType(SelectedDragNode.Parent.Tag, TabPage)
                                TempDragDashboardObject = CType(SelectedDragNode.Tag, DashboardComponents)
                                ParentDraggeTabParentComponent.Components.Remove(TempDragDashboardObject)
                            ElseIf SelectedDragNode.Parent.Tag.GetType = GetType(SectionsColumnsComponents) Then
                                Dim ParentDraggeTabParentComponent As SectionsColumnsComponents
                                Dim TempDragDashboardObject As DashboardComponents
                                ParentDraggeTabParentComponent = CType(SelectedDragNode.Parent.Tag, SectionsColumnsComponents)
                                TempDragDashboardObject = CType(SelectedDragNode.Tag, DashboardComponents)
                                ParentDraggeTabParentComponent.Components.Remove(TempDragDashboardObject)
                            End If

                            Dim TempCurrentDragDashboardParentObject As Object
                            ' The target dashboard's parent may be a column or a tab page, so it
                            ' is held as Object. Components.Insert is resolved at run time.
                            TempCurrentDragDashboardParentObject = CType(SelectedDropNode.Parent.Tag, Object)
                            Dim CloneCurrentDropNode As TreeNode = CType(SelectedDragNode.Clone, TreeNode)
                            ' The dashboard is inserted in front of the dashboard it was dropped
                            ' on, in both the parent's Components and the parent node. One that
                            ' came from above it in the same parent has left the Components
                            ' already, so there it goes in one place higher.
                            TempCurrentDragDashboardParentObject.Components.Insert(SelectedDropNode.Index - If(SelectedDragNode.Parent Is SelectedDropNode.Parent AndAlso SelectedDragNode.Index < SelectedDropNode.Index, 1, 0), CloneCurrentDropNode.Tag)
                            SelectedDropNode.Parent.Nodes.Insert(SelectedDropNode.Index, CloneCurrentDropNode)

                        ElseIf DroppedComObjectType = GetType(TabPage).ToString Then
                            'get parent componet of  dragged component
                            If SelectedDragNode.Parent.Tag.GetType = GetType(TabPage) Then
                                Dim ParentDraggeTabParentComponent As TabPage
                                Dim TempDragDashboardObject As DashboardComponents
                                ParentDraggeTabParentComponent = CType(SelectedDragNode.Parent.Tag, TabPage)
                                TempDragDashboardObject = CType(SelectedDragNode.Tag, DashboardComponents)
                                ParentDraggeTabParentComponent.Components.Remove(TempDragDashboardObject)
                            ElseIf SelectedDragNode.Parent.Tag.GetType = GetType(SectionsColumnsComponents) Then
                                Dim ParentDraggeTabParentComponent As SectionsColumnsComponents
                                Dim TempDragDashboardObject As DashboardComponents
                                ParentDraggeTabParentComponent = CType(SelectedDragNode.Parent.Tag, SectionsColumnsComponents)
                                TempDragDashboardObject = CType(SelectedDragNode.Tag, DashboardComponents)
                                ParentDraggeTabParentComponent.Components.Remove(TempDragDashboardObject)
                            End If


                            Dim TempDroppedTabParentComponent As TabPage
                            Dim TempDropDashboardObject As DashboardComponents
                            TempDroppedTabParentComponent = CType(SelectedDropNode.Tag, TabPage)
                            Dim CloneCurrentDropNode As TreeNode = CType(SelectedDragNode.Clone, TreeNode)
                            TempDropDashboardObject = CType(CloneCurrentDropNode.Tag, DashboardComponents)
                            TempDroppedTabParentComponent.Components.Add(TempDropDashboardObject)
                            SelectedDropNode.Nodes.Add(CloneCurrentDropNode)

                        ElseIf DroppedComObjectType = GetType(PageSectionsComponents).ToString Then
                            'get current dragged object dash board grandparent, last node
                            Dim CloneColParentNode As TreeNode = CType(SelectedDragNode.Parent.Clone, TreeNode)
                            ' The cloned column node keeps the source column's text and look, but
                            ' loses its other children. It then holds only the dragged dashboard.
                            CloneColParentNode.Nodes.Clear()
                            CloneColParentNode.Nodes.Add(CType(SelectedDragNode.Clone, TreeNode))

                            SelectedDropNode.Nodes.Add(CloneColParentNode)

                            Dim TempDraggedColumnParentComponent As SectionsColumnsComponents
                            Dim TempDragDashboardObject As DashboardComponents
                            TempDraggedColumnParentComponent = CType(SelectedDragNode.Parent.Tag, SectionsColumnsComponents)
                            TempDragDashboardObject = CType(SelectedDragNode.Tag, DashboardComponents)
                            TempDraggedColumnParentComponent.Components.Remove(TempDragDashboardObject)

                            'add the dashboard component to a new column object and add it to section page
                            Dim TempInsertedSectionColumnComponent As New SectionsColumnsComponents
                            Dim TempInsertedDashboardComponent As DashboardComponents
                            TempInsertedDashboardComponent = CType(SelectedDragNode.Tag, DashboardComponents)
                            ' The new column takes its width class from the column the dashboard
                            ' came from. It is then appended after the section's existing columns.
                            TempInsertedSectionColumnComponent.ColumnWidth = TempDraggedColumnParentComponent.ColumnWidth

                            TempInsertedSectionColumnComponent.Components.Add(TempInsertedDashboardComponent)
                            Dim TempSectionComponent1 As PageSectionsComponents
                            TempSectionComponent1 = CType(SelectedDropNode.Tag, PageSectionsComponents)
                            TempSectionComponent1.Components.Add(TempInsertedSectionColumnComponent)

                        End If


                        ' After any dashboard branch, the original node is removed from the tree.
                        SelectedDragNode.Remove()
                    Else
                        ' This handles any other dragged Tag type, including a tab page dropped on
                        ' something other than a tab page. The node is handed to
                        ' AddNewComponentView.
                        AddNewComponentView(SelectedDragNode)
                    End If

                End If

            End If
        Catch ex As Exception
            MsgBox("Sorry cannot drop the component at this place")
            Return
        End Try

    End Sub

    Public Sub TreeView_DragEnter(sender As Object, e As DragEventArgs) Handles TreeViewPageComponents.DragEnter
        ' The move cursor is accepted for any data entering the tree. The drop handler decides
        ' what is actually handled.
        e.Effect = DragDropEffects.Move
    End Sub


    ''' <summary>
    ''' The new column is added only to the model, and then the tree is rebuilt from it. So no node
    ''' is inserted by hand here.
    ''' </summary>
    Private Sub ButtonNewColumnComponent_Click(sender As Object, e As EventArgs) Handles ButtonNewColumnComponent.Click
        'If selectednode is at level 1 to depth 1 component bring parent node up to depth 0 for all sections and column el
        Dim CurrentDraggedParentNode As TreeNode
        ' Walks up to the level 0 section node. Level 2 is something inside a column and level 1
        ' is a column. Deeper nodes, such as a tab or a dashboard in a tab, walk up to their
        ' section as well.
        If SelectedNode.Level = 2 Then
            CurrentDraggedParentNode = SelectedNode.Parent.Parent
        ElseIf SelectedNode.Level > 2 Then
            ' Sections are the root nodes, so the loop climbs until Parent is Nothing. For
            ' example, a level 4 node starts at its level 2 grandparent, and the loop climbs twice
            ' more to reach level 0.
            CurrentDraggedParentNode = SelectedNode.Parent.Parent
            Do While CurrentDraggedParentNode.Parent IsNot Nothing
                CurrentDraggedParentNode = CurrentDraggedParentNode.Parent
            Loop

        ElseIf SelectedNode.Level = 1 Then
            CurrentDraggedParentNode = SelectedNode.Parent
        Else
            ' Level 0 is a section itself, and the column goes into it.
            CurrentDraggedParentNode = SelectedNode
        End If

        Dim CurrentSectionParentComponent As PageSectionsComponents
        CurrentSectionParentComponent = CType(CurrentDraggedParentNode.Tag, PageSectionsComponents)
        Dim SectionColumnComponent As New SectionsColumnsComponents
        ' Every new column gets the same starting width class. It can be changed later in the
        ' property grid, which also retitles the node.
        SectionColumnComponent.ColumnWidth = "col-md-4"

        CurrentSectionParentComponent.Components.Add(SectionColumnComponent)

        UpdateComponentTreeView()
    End Sub

    Private Sub ButtonNewSectionComponent_Click(sender As Object, e As EventArgs) Handles ButtonNewSectionComponent.Click
        ' A new section is created with one empty column, so there is somewhere to place
        ' dashboards. It is appended after all existing sections and then shown by rebuilding the
        ' tree.
        Dim SectionComponent As New PageSectionsComponents
        Dim SectionColumnComponent As New SectionsColumnsComponents
        SectionComponent.Components.Add(SectionColumnComponent)
        AllSectionComponents.Add(SectionComponent)
        UpdateComponentTreeView()
    End Sub

    ''' <summary>
    ''' The selected node's text follows the property that was edited. An empty width class shows
    ''' "No Grid". Exceptions are swallowed, for example when nothing is selected.
    ''' </summary>
    Private Sub PageComponentPropertyGrid_PropertyValueChanged(s As Object, e As PropertyValueChangedEventArgs) Handles PageComponentPropertyGrid.PropertyValueChanged
        Try
            'change node name when column class is changed
            If e.ChangedItem.Label = "ColumnWidthClass" Then
                If e.ChangedItem.Value = "" Then
                    SelectedNode.Text = "No Grid"

                Else
                    SelectedNode.Text = e.ChangedItem.Value
                End If
            ElseIf e.ChangedItem.Label = "ContainerClass" Then
                SelectedNode.Text = "Section - Row - " & e.ChangedItem.Value

            ElseIf e.ChangedItem.Label = "Title" Then
                SelectedNode.Text = e.ChangedItem.Value
            ElseIf e.ChangedItem.Label = "PageLink" Then
                ' A changed PageLink is stored in CurrentButtonLinkInDesignPage before
                ' SetBrowsableButtonComponent is called.
                CurrentButtonLinkInDesignPage = e.ChangedItem.Value
                SetBrowsableButtonComponent()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButtonDeletePageComponent_Click(sender As Object, e As EventArgs) Handles ButtonDeletePageComponent.Click
        Try
            ' Deletion runs only when a tree index has been recorded. The component is removed
            ' from CurrentDashList first, then the node. Any error is swallowed without a message.
            If SelectedTreeIndex > -1 Then
                CurrentDashList.Remove(ActiveComp)
                SelectedNode.Remove()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs)
        FormProjectSettings.ShowDialog()
    End Sub

    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        FormMultiLanguageSupport.ShowDialog()
    End Sub


    Private Sub ToolStripButton20_Click(sender As Object, e As EventArgs) Handles ToolStripButton20.Click
        ' User record settings open only once login and registration are configured. Otherwise the
        ' user is told so, and the login configuration dialog opens instead.
        If LoginRegistrationConfig.isConfigured = True Then
            FormUserRecordSettings.ShowDialog()
        Else
            MsgBox("Please setup user login & registration before setting user record management", MsgBoxStyle.Information)
            FormConfigureRegistrationLogin.ShowDialog()
        End If
    End Sub

    Private Sub ResetViewButton1_Click(sender As Object, e As EventArgs) Handles ResetViewButton1.Click
        ' Clearing CustomViewCode and then calling SetPageEditorCode refreshes the editor after
        ' the custom code is dropped. This runs only if the user answers Yes.
        If MsgBox("Are Sure You Want to Reset The View Code. Any Changes You Made Will be Overwritten", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ActActionPage.CustomViewCode = ""
            SetPageEditorCode()
        End If
    End Sub

    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        If ActActionPage IsNot Nothing Then
            'current Record detail relationship
            Dim CurrentRecordDetail As RecordDetailRelation
            ' For pages whose Type is "view", ignoring case, the relation is read from the active
            ' view field. Every other page type uses the active list field's relation.
            If ActActionPage.Type.ToLower = "view" Then
                CurrentRecordDetail = ActActionViewField.ViewTagProperty.PlainTextProperties.RecordDetailRelation
            Else
                CurrentRecordDetail = ActActionListField.ListTagProperty.PlainTextProperties.RecordDetailRelation
            End If

            FormMasterDetail.RecordDetail = CurrentRecordDetail
            FormMasterDetail.ShowDialog()
        Else
            MsgBox("No page is set active.")
        End If

    End Sub

    Private Sub ButtonCreateActionPage_Click_1(sender As Object, e As EventArgs) Handles ButtonCreateActionPage.Click
        FormAddActionPage.ShowDialog()
    End Sub

    Private Sub ButtonDuplicateActionPage_Click(sender As Object, e As EventArgs) Handles ButtonDuplicateActionPage.Click
        ' InputBox returns an empty string on Cancel, so cancelling and entering no name both do
        ' nothing.
        Dim NewPageName As String = InputBox("Enter New Page Name", "Duplicate Current Page")
        If NewPageName <> "" Then
            ' An "edit" page is cloned, then gets a clone of every form field of the table's "new"
            ' page appended. It is then added like any other duplicate.
            If ActActionPage.Name.ToLower = "edit" Then
                Dim NewActionEditclonedPage As ActionPage
                NewActionEditclonedPage = CType(ActActionPage.Clone, ActionPage)
                'get the defaut edit insert page created when table was created
                Dim DefaultEditPage As ActionPage

                DefaultEditPage = ActTable.ActionPages.FirstOrDefault(Function(p) p.Name.ToLower = "new")
                'get also insertheader, insert footer codes 
                For Each field As ActionFormField In DefaultEditPage.FormFields
                    NewActionEditclonedPage.FormFields.Add(CType(field.Clone, ActionFormField))
                Next

                ' With isclone True, the copied fields are kept rather than rebuilt from the
                ' table. The page is added to the table's submenu but not to the main menu.
                AddNewActionPage(NewPageName, NewActionEditclonedPage, True, False, True)
            Else
                Dim NewActionPage As ActionPage

                NewActionPage = CType(ActActionPage.Clone, ActionPage)
                AddNewActionPage(NewPageName, NewActionPage, True, False, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds page ac to ActTable under the sanitized PageName. The steps are: add the page, fill its
    ''' fields unless it is a clone, refresh the page list, give each role a permission, and then
    ''' add optional menu entries. It shows a message and stops on an empty or already-used name.
    ''' Any exception is shown as its message.
    ''' </summary>
    Public Sub AddNewActionPage(ByVal PageName As String, ByVal ac As ActionPage, Optional ByVal isclone As Boolean = False, Optional ByVal AddToMainMenu As Boolean = True, Optional ByVal AddToSubmenu As Boolean = True)
        'adding views by connecicting pages 
        Try
            If PageName <> "" Then
                Dim CurrentViewExit As Integer
                ' The name is checked and stored sanitized, and matched ignoring case, as the
                ' generated controller's functions are.
                PageName = SanitizeStringVariable(PageName)
                ' A name is taken if any existing page matches it when both are lower-cased. For
                ' example, an existing "report" blocks "REPORT".
                CurrentViewExit = ActTable.ActionPages.FindAll(Function(p) p.Name.ToLower = PageName.ToLower).Count
                If CurrentViewExit > 0 Then
                    MsgBox(String.Concat("A Page With the Name ", PageName, " Already Exit"))
                    Return
                Else
                    'add new view list, views, forms to all otable fields
                    ac.Name = PageName
                    ' Every page added through here is flagged as a sub-view page, clones
                    ' included.
                    ac.isSubViewPage = True
                    ActTable.ActionPages.Add(ac)
                    ' A new page gets one field per table field. The kind of field depends on its
                    ' Type, ignoring case: "list" pages get list fields, "view" pages get view
                    ' fields, and "add" or "edit" pages get form fields. Any other type gets no
                    ' fields.
                    If Not isclone Then
                        For Each fld As TableField In ActTable.Fields
                            If ac.Type.ToLower = "list" Then
                                ac.ListFields.Add(New ActionListField(fld.FieldName, ActTable, ac))
                            ElseIf ac.Type.ToLower = "view" Then
                                ac.ViewFields.Add(New ActionViewField(fld.FieldName, ActTable, ac))
                            ElseIf ac.Type.ToLower = "add" Or ac.Type.ToLower = "edit" Then
                                ac.FormFields.Add(New ActionFormField(fld.FieldName, fld.DataType, ActTable, fld.DefaultValue, fld.ExtraFieldInfo))

                            End If
                        Next

                    End If
                    ' The page list data source is refreshed, so the new page shows up in the
                    ' editor.
                    UpdateActionPageDatSource()

                    'apply view permission to only roles that has permission to this table

                    For Each rl As Role In ProjectUsersRoles
                        ' Each role in ProjectUsersRoles gets a permission entry for this table
                        ' and page, created with True.
                        Dim NewTablePermission As New TablePermissions(ActTable.Name, PageName, True)
                        rl.Permissions.Add(NewTablePermission)
                    Next

                    ' The main menu entry goes into the first menu collection. Its path is the
                    ' lower-cased sanitized table name, a slash and the page name. Its label turns
                    ' dashes and underscores into spaces and then applies proper case, so a page
                    ' named sales_report is labelled Sales Report.
                    If AddToMainMenu = True Then
                        'add view to navigation database menu
                        ProjectMenuCollection.First.MenuList.Add(New ProjectMenu(String.Concat(SanitizeStringVariable(ActTable.Name).ToLower, "/", SanitizeStringVariable(PageName)), StrConv(PageName.Replace("-", " ").Replace("_", " "), VbStrConv.ProperCase)))

                    End If

                    'add view to first submenu of page
                    If AddToSubmenu = True Then
                        Dim Firstpm As ProjectMenu
                        ' The table's menu is the first menu whose path contains the table name as
                        ' a substring, ignoring case. When there is none, no submenu entry is
                        ' added.
                        Firstpm = ProjectMenuCollection.First.MenuList.FirstOrDefault(Function(p) p.path.ToLower.Contains(SanitizeStringVariable(ActTable.Name).ToLower))
                        If Firstpm IsNot Nothing Then
                            ' In dropdown style, a menu with no submenu first gets an Index entry
                            ' that copies its label and icon. The dropdown then lists the table's
                            ' own page ahead of the new one.
                            If SystemConfig.SelectedMenuStyle.SubMenuStyle.ToLower = "dropdown" And Firstpm.submenu.Count = 0 Then
                                Dim IndexView As New ProjectMenu(String.Concat(Firstpm.path, "/Index"), Firstpm.label)
                                IndexView.icon = Firstpm.icon
                                Firstpm.submenu.Add(IndexView)
                            End If
                            Firstpm.submenu.Add(New ProjectMenu(String.Concat(Firstpm.path, "/", SanitizeStringVariable(PageName)), StrConv(PageName.Replace("-", " ").Replace("_", " "), VbStrConv.ProperCase)))
                        End If

                    End If

                End If
            Else
                MsgBox("Please Enter The New Page Name")
                Return
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub ButtonRemoveDataView_Click_1(sender As Object, e As EventArgs) Handles ButtonRemoveDataView.Click
        ' Removes the active page and, from every role, each permission whose table and page name
        ' match it. The page list is then refreshed.
        ActTable.ActionPages.Remove(ActActionPage)
        For Each rl As Role In ProjectUsersRoles
            rl.Permissions.RemoveAll(Function(p) p.PageName = ActTable.Name And p.PageAction = ActActionPage.Name)
        Next
        UpdateActionPageDatSource()
    End Sub

    Private Sub OpenDatabase_Click(sender As Object, e As EventArgs) Handles BtnManageDB.Click
        ' The database manager is not offered when the database type is "POSTGRE". An information
        ' message is shown instead.
        If SystemConfig.DatabaseType = "POSTGRE" Then
            MsgBox("Sorry, PHPRad does not support management of POSTGRE database." & vbNewLine & "It is better to use POSTGRE managment tool Like [pgAdmin]", MsgBoxStyle.Information, "POSTGRE DBM NOT Supported")
        Else
            FormManageDb.ShowDialog()
        End If
    End Sub

    Private Sub SyncDatabase_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        SyncDataBase()
    End Sub

    Private Sub ViewHelperToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewHelperToolStripMenuItem.Click
        Formhelp.Show()
        Formhelp.Activate()
    End Sub

    Private Sub BrowseFilePathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrowseFilePathToolStripMenuItem.Click
        Try
            If IsProjectPublished = True Then
                ' The published view file's path is the project directory, the view pages folder,
                ' the table name sanitized with "_", and then the lower-cased page name with
                ' ".php". Nothing happens before the project has been published.
                Dim CurView As String = ProjectDir & ViewPagesDir & SanitizeStringVariable(ActTable.Name, "_") & "\" & ActActionPage.Name.ToLower & ".php"
                CurView = CurView.Replace("/", IO.Path.DirectorySeparatorChar)
                ' Forward slashes are turned into the platform separator. The explorer "/select,"
                ' argument then opens the folder with that file highlighted.
                Process.Start("explorer.exe", "/select,""" & CurView & """")
            End If
        Catch ex As Exception
            MsgBox("Error Browsing File: " & ex.Message)
        End Try
    End Sub

    Private Sub OpenWithToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenWithToolStripMenuItem.Click
        If IsProjectPublished = True Then
            Dim CurView As String = ProjectDir & ViewPagesDir & SanitizeStringVariable(ActTable.Name, "_") & "\" & ActActionPage.Name.ToLower & ".php"
            CurView = CurView.Replace("/", IO.Path.DirectorySeparatorChar)
            Dim CurViewFile As System.Diagnostics.Process = New System.Diagnostics.Process()
            ' With UseShellExecute, the file opens in whatever program the shell associates with
            ' its extension.
            Dim CurViewFilefile As New ProcessStartInfo(CurView)
            CurViewFilefile.UseShellExecute = True
            CurViewFilefile.WindowStyle = ProcessWindowStyle.Normal
            CurViewFile.StartInfo = CurViewFilefile
            CurViewFile.Start()
        End If

    End Sub

    Private Sub PropertyGridFormTextbox_Click(sender As Object, e As EventArgs) Handles PropertyGridFormTextbox.Click

    End Sub


    Private Sub PageComponentPropertyGrid_Click(sender As Object, e As EventArgs) Handles PageComponentPropertyGrid.Click

    End Sub

    Private Sub BtnPrevBack_Click(sender As Object, e As EventArgs) Handles BtnPrevBack.Click
        PreviewWebView.GoBack()
    End Sub

    Private Sub BtnWebForward_Click(sender As Object, e As EventArgs) Handles BtnWebForward.Click
        PreviewWebView.GoForward()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        FormGeneralSettings.ShowDialog()
    End Sub

    Private Sub ToolStripButton19_Click(sender As Object, e As EventArgs) Handles ToolStripButton19.Click
        ' The editor is loaded with the current view code. Only an OK result stores the edited
        ' text in CustomViewCode and applies it, and any other result leaves the page unchanged.
        WinCodeEditor.EditorCode = GetPageViewCode()
        If WinCodeEditor.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ActActionPage.CustomViewCode = WinCodeEditor.EditorCode
            SetPageViewCode(ActActionPage.CustomViewCode)
        End If


    End Sub

    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
        ' Rebuilds the component tree from the model.
        UpdateComponentTreeView()
    End Sub

    'project resources
    Public Sub PopulateProjectDirectoryStructure()
        ' The tree is rebuilt from ProjectDir each time. When the directory does not exist, the
        ' tree is left empty. Each node's Tag holds its DirectoryInfo, and only the root is
        ' expanded.
        TreeViewProjectDirectory.Nodes.Clear()
        ListViewDirectoryExplorer.View = View.List
        Dim dir As DirectoryInfo = New DirectoryInfo(ProjectDir)

        If dir.Exists Then
            Dim tds As TreeNode = New TreeNode(dir.FullName)
            tds.Tag = dir
            GetDirectories(dir.GetDirectories, tds)
            TreeViewProjectDirectory.Nodes.Add(tds)
            TreeViewProjectDirectory.Nodes(0).Expand()
        End If
    End Sub

    ''' <summary>
    ''' Works depth first: each folder node gets its whole subtree before it is added to its parent.
    ''' Recursion stops at folders with no subfolders. Every node uses image index 0 and the
    ''' "folder" image key.
    ''' </summary>
    Private Sub GetDirectories(ByVal subDirs() As DirectoryInfo, ByVal nodeToAddTo As TreeNode)
        Dim aNode As TreeNode

        For Each subDir As DirectoryInfo In subDirs
            aNode = New TreeNode(subDir.Name, 0, 0)
            aNode.Tag = subDir
            aNode.ImageKey = "folder"
            Dim subSubDirs() As DirectoryInfo
            subSubDirs = subDir.GetDirectories
            If subSubDirs.Length <> 0 Then
                GetDirectories(subSubDirs, aNode)
            End If
            nodeToAddTo.Nodes.Add(aNode)
        Next

    End Sub

End Class
