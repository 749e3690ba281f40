''' <summary>
''' Window for editing the project's menu tree and choosing a menu style. Each entry of
''' FormHome.ProjectMenuCollection whose Include flag is set becomes a root node named by its Key.
''' Its ProjectMenu items and their submenus become children, and each child node's Tag holds the
''' ProjectMenu it shows. Selecting a node fills ActiveMenuList, ActiveMenu, SelectedIndex and
''' ActiveTreeNode, which the add, delete, move and drag handlers use to change the menu lists and
''' the tree together. Choosing a style switches which entries are included and rebuilds the tree,
''' and the OK button writes the style back before closing.
''' </summary>
Public Class FormMenuConfiguration

    Private ActiveMenuList As New List(Of ProjectMenu)
    Private ActiveMenu As ProjectMenu
    Private SelectedIndex As Integer = -1
    Private ActiveTreeNode As TreeNode

    Private SelectedParentIndex As Integer = -1
    Private TotalRow As Integer = 0


    Private Sub FormMenuConfiguration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The tree is built before the style combo is filled below. Setting that combo's
            ' selection raises SelectedIndexChanged, which toggles the included groups and
            ' rebuilds the tree again.
            UpdateDataGridView()
            TxtPath.Items.Clear()
            TxtPath.Items.Add("/")
            TxtPath.Items.Add("home")
            ' Offers a path for each table's add and list pages; for example, table users with a
            ' page named List gives users/list.
            For Each DBTable In FormHome.ActiveTables
                For Each ActionPage In DBTable.ActionPages
                    If ActionPage.Type = "add" Or ActionPage.Type = "list" Then
                        TxtPath.Items.Add(DBTable.Name & "/" & ActionPage.Name.ToLower)
                    End If

                Next
            Next
            'Binding Table
            ClearBindings(TxtMenuBg)
            ClearBindings(TxtMenuPos)
            ClearBindings(TxtCheckLightText)

            ' These three controls edit SelectedMenuStyle directly. Their bindings are cleared
            ' just above because a control cannot take a second binding for the same property.
            TxtMenuBg.DataBindings.Add("Text", FormHome.SystemConfig.SelectedMenuStyle, "SideNavBgColor")
            TxtMenuPos.DataBindings.Add("Text", FormHome.SystemConfig.SelectedMenuStyle, "SideNavPosition")
            TxtCheckLightText.DataBindings.Add("Checked", FormHome.SystemConfig.SelectedMenuStyle, "SideNavTextLight")
            TxtMenuStyle.Items.Clear()
            For Each x In FormHome.MenuStylesList

                TxtMenuStyle.Items.Add(x)
            Next
            ' An empty DirName falls back to the first style in the list; otherwise the stored
            ' style name is selected.
            If FormHome.SystemConfig.SelectedMenuStyle.DirName = "" Then
                TxtMenuStyle.SelectedIndex = 0
            Else
                TxtMenuStyle.SelectedItem = FormHome.SystemConfig.SelectedMenuStyle.DirName
            End If

            If FormHome.SystemConfig.SelectedMenuStyle.SubMenuStyle = "" Then
                TxtSubMenuStyle.SelectedIndex = 0
            Else
                ' FindString matches by prefix and ignores case, so the first item starting with
                ' the stored text is chosen.
                TxtSubMenuStyle.SelectedIndex = TxtSubMenuStyle.FindString(FormHome.SystemConfig.SelectedMenuStyle.SubMenuStyle)

            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds one tree node per ProjectMenu under node, stores the ProjectMenu in that node's Tag,
    ''' and recurses into submenus so every depth is shown expanded. Here i is the position of the
    ''' node just added, which equals tnew because node has no children before the loop in each call
    ''' made here.
    ''' </summary>
    Private Sub Addtreenode(MenuList As List(Of ProjectMenu), node As TreeNode)
        Dim i = 0

        For Each x In MenuList

            Dim tnew = New TreeNode(x.label)
            node.Nodes.Add(tnew)
            node.Nodes.Item(i).Tag = x
            If x.submenu.Count > 0 Then
                Addtreenode(x.submenu, tnew)
            End If
            i = i + 1
        Next
        node.ExpandAll()

    End Sub


    ''' <summary>
    ''' Rebuilds the whole tree from scratch. Clearing the nodes drops the selection, while
    ''' ActiveTreeNode and the other selection fields keep their old values until AfterSelect runs
    ''' again.
    ''' </summary>
    Private Sub UpdateDataGridView()
        Try


            MenuTreeView.Nodes.Clear()

            For Each x In FormHome.ProjectMenuCollection
                ' Only included groups appear. The root text is the group Key, which
                ' GetMenuListByKey later uses to find the list again.
                If x.Include Then
                    Dim tn = New TreeNode(x.Key)
                    MenuTreeView.Nodes.Add(tn)
                    Addtreenode(x.MenuList, tn)

                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

#Region "MenuTreeView"
    ''' <summary>
    ''' Removes the selected item from the list that holds it and removes its node from the tree.
    ''' AfterSelect disables this button for root nodes, so a group itself is not deleted here.
    ''' </summary>
    Private Sub deletemenuButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try


            If SelectedIndex >= 0 Then

                ActiveMenuList.Remove(ActiveMenu)
                ' The node to select next is the following sibling, else the previous sibling,
                ' else the parent. It is taken before Remove detaches the node.
                Dim neighbourNode As TreeNode = If(ActiveTreeNode.NextNode, If(ActiveTreeNode.PrevNode, ActiveTreeNode.Parent))
                ActiveTreeNode.Remove()
                If neighbourNode IsNot Nothing Then
                    ' Selecting the neighbour raises AfterSelect, which points the selection
                    ' fields and bindings at that node.
                    MenuTreeView.SelectedNode = neighbourNode
                End If
            End If
        Catch ex As Exception


            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected item one place up, both in its list and among its parent's nodes. Roots
    ''' and first children are left where they are.
    ''' </summary>
    Private Sub moveupButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            If SelectedIndex > 0 AndAlso ActiveTreeNode.Level > 0 Then
                Dim item = ActiveMenuList.Item(SelectedIndex)
                ' Inserting first shifts the original down one place, so it is removed at
                ' SelectedIndex + 1. With [A, B, C] and C selected (2), inserting gives [A, C, B,
                ' C], and removing index 3 gives [A, C, B].
                ActiveMenuList.Insert(SelectedIndex - 1, item)
                ActiveMenuList.RemoveAt(SelectedIndex + 1)

                ' A clone is moved rather than the node itself. The clone keeps the same Tag, so
                ' it still refers to the same ProjectMenu.
                Dim itemclone As TreeNode = ActiveTreeNode.Clone
                ActiveTreeNode.Parent.Nodes.Insert(SelectedIndex - 1, itemclone)
                ActiveTreeNode.Parent.Nodes.RemoveAt(SelectedIndex + 1)

                ' Selecting the clone runs AfterSelect, which sets SelectedIndex to the new
                ' position.
                MenuTreeView.SelectedNode = itemclone
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub movedownButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try


            ' The last item in its list cannot move down, and roots are excluded.
            If SelectedIndex >= 0 And SelectedIndex + 1 < ActiveMenuList.Count AndAlso ActiveTreeNode.Level > 0 Then
                Dim i = SelectedIndex
                Dim item = ActiveMenuList.Item(i)
                ' Inserting two places ahead and then removing the original moves the item down
                ' one place. With [A, B, C] and A selected (0), inserting at 2 gives [A, B, A, C],
                ' and removing index 0 gives [B, A, C]. The tree nodes follow the same steps.
                ActiveMenuList.Insert(i + 2, item)
                ActiveMenuList.RemoveAt(i)

                Dim itemclone As TreeNode = ActiveTreeNode.Clone
                ActiveTreeNode.Parent.Nodes.Insert(SelectedIndex + 2, itemclone)
                ActiveTreeNode.Parent.Nodes.RemoveAt(SelectedIndex)

                MenuTreeView.SelectedNode = itemclone
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Applies the chosen style to SelectedMenuStyle and stores the sub-menu style when one is
    ''' given, then closes. With no style selected, the form only closes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If TxtMenuStyle.SelectedItem <> "" Then

            FormHome.SystemConfig.SelectedMenuStyle.SetMenu(TxtMenuStyle.SelectedItem)
            If TxtSubMenuStyle.Text <> "" Then
                FormHome.SystemConfig.SelectedMenuStyle.SubMenuStyle = TxtSubMenuStyle.Text
            End If
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Adds a menu item under the selected node. On a root node the item joins that group's list
    ''' and is named from the list's size: with three items it becomes menu4 with label Menu 4. On
    ''' any other node it becomes the last child of the selected item and takes the parent's path.
    ''' </summary>
    Private Sub AddMenuButton_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            If MenuTreeView.SelectedNode.Level = 0 Then
                TotalRow = ActiveMenuList.Count
                Dim menuitem As New ProjectMenu("menu" & TotalRow + 1, "Menu " & TotalRow + 1)
                ActiveMenuList.Add(menuitem)
                Dim childnode As New TreeNode(menuitem.label)
                ' Nodes.Item(SelectedNode.Index) is the selected root itself, and ActiveTreeNode
                ' is that same root as set by AfterSelect.
                MenuTreeView.Nodes.Item(MenuTreeView.SelectedNode.Index).Nodes.Add(childnode)
                childnode.Tag = menuitem
                ActiveTreeNode.ExpandAll()
                Exit Sub
            End If
            ' The count is taken before any Index entry is added, so the first real child is
            ' labelled Menu 1 even in dropdown style.
            TotalRow = ActiveMenu.submenu.Count

            ' In dropdown sub-menu style, the first child added to an item is preceded by an entry
            ' for path/Index with the parent's label and icon, for example "users" gives
            ' "users/Index". That entry gets its own tree node as well.
            If (FormHome.SystemConfig.SelectedMenuStyle.SubMenuStyle.ToLower = "dropdown" OrElse (TxtSubMenuStyle.SelectedItem IsNot Nothing AndAlso TxtSubMenuStyle.SelectedItem.ToString.ToLower = "dropdown")) And ActiveMenu.submenu.Count = 0 Then
                Dim defaulmenu As New ProjectMenu(ActiveMenu.path & "/Index", ActiveMenu.label)
                defaulmenu.icon = ActiveMenu.icon
                ActiveMenu.submenu.Add(defaulmenu)
                Dim defaulnode As New TreeNode(defaulmenu.label)
                ActiveTreeNode.Nodes.Add(defaulnode)
                defaulnode.Tag = defaulmenu

            End If

            Dim menuitem2 As New ProjectMenu(ActiveMenu.path, "Menu " & TotalRow + 1)
            ActiveMenu.submenu.Add(menuitem2)
            Dim childnode2 As New TreeNode(menuitem2.label)

            ActiveTreeNode.Nodes.Add(childnode2)
            childnode2.Tag = menuitem2
            ActiveTreeNode.ExpandAll()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "MenuTreeView"
    ''' <summary>
    ''' Points the shared fields at the selected node. For a first-level item, the list that holds
    ''' it is the group list found by the root's text; deeper items live in their parent
    ''' ProjectMenu's submenu.
    ''' </summary>
    Private Sub MenuTreeView_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles MenuTreeView.AfterSelect
        SelectedIndex = e.Node.Index
        If e.Node.Level > 0 Then
            If e.Node.Level = 1 Then
                ActiveMenuList = GetMenuListByKey(e.Node.Parent.Text)
            Else
                Dim pmenu As ProjectMenu = e.Node.Parent.Tag
                ActiveMenuList = pmenu.submenu
            End If

            'Binding Table
            ClearBindings(TxtPath)
            ' Old bindings are removed before rebinding to the new item. OnPropertyChanged writes
            ' each edit straight into ActiveMenu.
            ClearBindings(Txtlabel)
            ClearBindings(TxtTarget)
            ClearBindings(TxtIcon)

            ActiveMenu = e.Node.Tag

            ActiveTreeNode = e.Node
            TxtPath.DataBindings.Add("Text", ActiveMenu, "Path", True, DataSourceUpdateMode.OnPropertyChanged)
            Txtlabel.DataBindings.Add("Text", ActiveMenu, "Label", True, DataSourceUpdateMode.OnPropertyChanged)
            TxtTarget.DataBindings.Add("Text", ActiveMenu, "Target", True, DataSourceUpdateMode.OnPropertyChanged)
            TxtIcon.DataBindings.Add("Text", ActiveMenu, "Icon", True, DataSourceUpdateMode.OnPropertyChanged)
            ' Delete is allowed only for items, never for group roots.
            ToolStripButton3.Enabled = True

        ElseIf e.Node.Level = 0 Then
            ' For a root, ActiveMenuList is the group's own list, which AddMenuButton_Click
            ' appends to. ActiveMenu keeps its previous value.
            ActiveMenuList = GetMenuListByKey(e.Node.Text)
            ActiveTreeNode = e.Node
            ToolStripButton3.Enabled = False
        End If
    End Sub

    Private Sub Txtlabel_LostFocus(sender As Object, e As EventArgs) Handles Txtlabel.LostFocus, TxtPath.LostFocus

    End Sub

    Private Sub Txtlabel_TextChanged(sender As Object, e As EventArgs) Handles Txtlabel.TextChanged
        ' Copies the label into the selected item's node as it is typed. Root text is left alone
        ' because it must stay equal to the group Key.
        If MenuTreeView.SelectedNode.Level > 0 Then
            MenuTreeView.SelectedNode.Text = Txtlabel.Text
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If FormPickIcon.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Setting Text passes through the binding into ActiveMenu's Icon.
            TxtIcon.Text = FormPickIcon.SelectedIcon
        End If
    End Sub

    '
    ' The ItemDrag handler is called when the user starts dragging
    ' an item in the treeview.
    ' This code initiates the drag-and-drop operation by calling
    ' DoDragDrop. DoDragDrop blocks until the drop operation is
    ' completed (or cancelled). Effects allowed are Move.
    ' An object containing the Item to be dragged is passed to DoDragDrop.
    Public Sub TreeView_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles MenuTreeView.ItemDrag
        Try
            ' Only item nodes can be dragged; group roots stay fixed.
            If CType(e.Item, TreeNode).Level > 0 Then
                DoDragDrop((e.Item), DragDropEffects.Move)
            End If
        Catch ex As Exception

        End Try


    End Sub
    '
    ' The DragDrop handler is called when the user drops an object
    ' onto the treeview.
    ' First, ensure the object is of the type we want, a TreeNode.
    ' Second, get a reference to the target node, a clone of the dragged node,
    '   and the dragged node's own current parent.
    ' Third, first add the clone to the target node, then remove the 
    '   dragged node from its current parent.
    Public Sub TreeView_DragDrop(sender As Object, e As DragEventArgs) Handles MenuTreeView.DragDrop
        Try

            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
                'Get TargetNode
                Dim thisTree As TreeView = CType(sender, TreeView)
                Dim pt As Point = New Point(e.X, e.Y)
                Dim targetPoint As Point = thisTree.PointToClient(pt)
                Dim targetNode As TreeNode = CType(sender, TreeView).GetNodeAt(targetPoint)
                Dim draggedNode As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
                ' Walks up from the target so a node cannot be dropped onto itself or onto one of
                ' its own descendants, which would place it inside its own subtree.
                Dim ancestorNode As TreeNode = targetNode
                Do While ancestorNode IsNot Nothing
                    If ancestorNode Is draggedNode Then Exit Sub
                    ancestorNode = ancestorNode.Parent
                Loop

                ' A drop on empty space has no target node, so this line fails and the catch ends
                ' the drop before any list changes.
                targetNode.Nodes.Add(draggedNode.Clone)
                targetNode.Expand()
                ' Set tag
                Dim menuspeak As ProjectMenu = draggedNode.Tag
                ' The ProjectMenu is appended to the target's list before it is removed from its
                ' source list. Dropping an item on its own parent therefore moves it to the end:
                ' [A, B, C] with A dropped becomes [A, B, C, A], and Remove takes the first A,
                ' giving [B, C, A].
                If targetNode.Level = 0 Then

                    GetMenuListByKey(targetNode.Text).Add(menuspeak)
                Else
                    Dim targetmenu As ProjectMenu = targetNode.Tag

                    targetmenu.submenu.Add(menuspeak)
                End If

                ' draggedNode is still attached at this point, so its Level and Parent describe
                ' where the item came from.
                If draggedNode.Level = 1 Then
                    GetMenuListByKey(draggedNode.Parent.Text).Remove(menuspeak)
                Else

                    Dim parentmenu As ProjectMenu = draggedNode.Parent.Tag

                    parentmenu.submenu.Remove(menuspeak)
                End If
                draggedNode.Remove()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the menu list of the included group whose Key equals key. Callers pass root node
    ''' text, which UpdateDataGridView sets to that Key.
    ''' </summary>
    Private Function GetMenuListByKey(key As String) As List(Of ProjectMenu)
        Return FormHome.ProjectMenuCollection.FirstOrDefault(Function(f) f.Key = key And f.Include = True).MenuList
    End Function

    '
    ' The DragEnter handler is necessary to ensure that the drop operation is
    ' enabled for the treeview.
    Public Sub TreeView_DragEnter(sender As Object, e As DragEventArgs) Handles MenuTreeView.DragEnter
        ' Every drag over the tree is accepted as a move; DragDrop itself checks the data type and
        ' the target.
        e.Effect = DragDropEffects.Move
    End Sub

#End Region

    ''' <summary>
    ''' A style change alters which groups are included, so the tree is rebuilt to show only those
    ''' groups.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtMenuStyle.SelectedIndexChanged
        SetMenu(TxtMenuStyle.SelectedItem)
        UpdateDataGridView()
    End Sub

    ''' <summary>
    ''' Turns groups on or off by their position in ProjectMenuCollection and enables the side
    ''' navigation fields that fit the style. Item(2) requires at least three groups. Any style
    ''' other than the two named ones includes the first and last groups.
    ''' </summary>
    Sub SetMenu(MenuStyle As String)
        If MenuStyle = "Fixed Top Left" Then

            'Reset Menu Object
            FormHome.ProjectMenuCollection.First.Include = False

            FormHome.ProjectMenuCollection.Last.Include = True
            FormHome.ProjectMenuCollection.Item(1).Include = True
            FormHome.ProjectMenuCollection.Item(2).Include = True

            ' Only this style enables the background, light text and position settings together.
            TxtCheckLightText.Enabled = True
            TxtMenuBg.Enabled = True
            TxtMenuPos.Enabled = True

        ElseIf MenuStyle = "Static Left" Then

            FormHome.ProjectMenuCollection.Item(0).Include = False
            FormHome.ProjectMenuCollection.Item(1).Include = True
            FormHome.ProjectMenuCollection.Item(2).Include = False
            FormHome.ProjectMenuCollection.Last.Include = False


            TxtMenuBg.Enabled = False
            TxtCheckLightText.Enabled = False
            TxtMenuPos.Enabled = True

        Else

            FormHome.ProjectMenuCollection.Last.Include = True
            FormHome.ProjectMenuCollection.First.Include = True
            FormHome.ProjectMenuCollection.Item(1).Include = False
            FormHome.ProjectMenuCollection.Item(2).Include = False

            TxtMenuBg.Enabled = False
            TxtCheckLightText.Enabled = False
            TxtMenuPos.Enabled = False


        End If
    End Sub

    Private Sub TxtMenuBg_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtMenuBg.SelectedIndexChanged

    End Sub

    Private Sub TxtMenuPos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtMenuPos.SelectedIndexChanged

    End Sub
End Class
