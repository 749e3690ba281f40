Public Class FormEditMenuItems
    ''' <summary>
    ''' Set before the dialog is shown. Items are added, removed and edited in this same list.
    ''' </summary>
    Public Property MenuList As List(Of ProjectMenu)
    ' The item the text boxes edit; Nothing while none is selected.
    Private ActiveMenu As ProjectMenu

    Private Sub FormEditMenuItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActiveMenu = Nothing
        PanelEdit.Enabled = False
        MenuTreeView.Nodes.Clear()
        Addtreenode(MenuList, MenuTreeView.Nodes)
        MenuTreeView.ExpandAll()
    End Sub

    Private Sub Addtreenode(Menus As List(Of ProjectMenu), nodes As TreeNodeCollection)
        For Each x In Menus
            Dim tnew = New TreeNode(x.label)
            tnew.Tag = x
            nodes.Add(tnew)
            Addtreenode(x.submenu, tnew.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' The list that holds the node's menu: MenuList for a top item, the parent's submenu
    ''' otherwise.
    ''' </summary>
    Private Function GetNodeMenuList(node As TreeNode) As List(Of ProjectMenu)
        If node.Parent Is Nothing Then
            Return MenuList
        End If
        Dim pmenu As ProjectMenu = node.Parent.Tag
        Return pmenu.submenu
    End Function

    Private Sub ButtonAddItem_Click(sender As Object, e As EventArgs) Handles ButtonAddItem.Click
        Dim TotalRow = MenuList.Count
        Dim menuitem As New ProjectMenu("menu" & TotalRow + 1, "Menu " & TotalRow + 1)
        MenuList.Add(menuitem)
        Dim childnode As New TreeNode(menuitem.label)
        childnode.Tag = menuitem
        MenuTreeView.Nodes.Add(childnode)
        MenuTreeView.SelectedNode = childnode
    End Sub

    Private Sub ButtonAddSubItem_Click(sender As Object, e As EventArgs) Handles ButtonAddSubItem.Click
        ' The page menu is generated two levels deep, so sub items go under top items only.
        Dim node As TreeNode = MenuTreeView.SelectedNode
        If node Is Nothing OrElse node.Level > 0 Then
            Exit Sub
        End If
        Dim parentMenu As ProjectMenu = node.Tag
        Dim TotalRow = parentMenu.submenu.Count
        ' The child inherits the parent's path, as in FormMenuConfiguration.
        Dim menuitem2 As New ProjectMenu(parentMenu.path, "Menu " & TotalRow + 1)
        parentMenu.submenu.Add(menuitem2)
        Dim childnode2 As New TreeNode(menuitem2.label)
        childnode2.Tag = menuitem2
        node.Nodes.Add(childnode2)
        node.ExpandAll()
        MenuTreeView.SelectedNode = childnode2
    End Sub

    Private Sub ButtonRemove_Click(sender As Object, e As EventArgs) Handles ButtonRemove.Click
        Dim node As TreeNode = MenuTreeView.SelectedNode
        If node IsNot Nothing Then
            GetNodeMenuList(node).Remove(node.Tag)
            node.Remove()
            ' Nothing is selected afterwards, so the boxes edit no item until a node is picked.
            MenuTreeView.SelectedNode = Nothing
            ActiveMenu = Nothing
            PanelEdit.Enabled = False
        End If
    End Sub

    Private Sub MenuTreeView_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles MenuTreeView.AfterSelect
        ' The boxes are filled with no active item, so their TextChanged handlers write nothing
        ' back while the next item is loaded.
        ActiveMenu = Nothing
        Dim menu As ProjectMenu = e.Node.Tag
        TxtPath.Text = menu.path
        Txtlabel.Text = menu.label
        TxtIcon.Text = menu.icon
        ActiveMenu = menu
        PanelEdit.Enabled = True
    End Sub

    Private Sub TxtPath_TextChanged(sender As Object, e As EventArgs) Handles TxtPath.TextChanged
        If ActiveMenu IsNot Nothing Then
            ActiveMenu.path = TxtPath.Text
        End If
    End Sub

    Private Sub Txtlabel_TextChanged(sender As Object, e As EventArgs) Handles Txtlabel.TextChanged
        If ActiveMenu IsNot Nothing Then
            ActiveMenu.label = Txtlabel.Text
            MenuTreeView.SelectedNode.Text = Txtlabel.Text
        End If
    End Sub

    Private Sub TxtIcon_TextChanged(sender As Object, e As EventArgs) Handles TxtIcon.TextChanged
        If ActiveMenu IsNot Nothing Then
            ActiveMenu.icon = TxtIcon.Text
        End If
    End Sub

    Private Sub ButtonPickIcon_Click(sender As Object, e As EventArgs) Handles ButtonPickIcon.Click
        If FormPickIcon.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtIcon.Text = FormPickIcon.SelectedIcon
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
