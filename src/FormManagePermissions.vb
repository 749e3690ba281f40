''' <summary>
''' Edits the user roles with their page permissions (FormHome.ProjectUsersRoles) and the login's
''' role field. Everything is changed in place. SetProjectAccessLevel (FormHome.ProjectConfig.vb) writes the
''' granted pages of each role into PageAccessManager.php, but only while a role field is set.
''' </summary>
Public Class FormManagePermissions

    ''' <summary>
    ''' Set while the lists are refilled, so the change handlers do not write back.
    ''' </summary>
    Dim Loading As Boolean = False

    Private Sub FormManagePermissions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Loading = True
        ComboBoxRoleField.Items.Clear()
        ' The empty entry turns roles off.
        ComboBoxRoleField.Items.Add("")
        Dim logintable As DBTable = FormHome.ActiveTables.FirstOrDefault(Function(t) t.Name = FormHome.LoginRegistrationConfig.LoginTable)
        If logintable IsNot Nothing Then
            For Each fld As TableField In logintable.Fields
                ComboBoxRoleField.Items.Add(fld.FieldName)
            Next
        End If
        ComboBoxRoleField.SelectedItem = FormHome.LoginRegistrationConfig.RoleField
        Loading = False
        PermissionsGridView.AutoGenerateColumns = False
        FillRoleList(0)
    End Sub

    Private Sub ComboBoxRoleField_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxRoleField.SelectedIndexChanged
        If Not Loading And ComboBoxRoleField.SelectedIndex >= 0 Then
            FormHome.LoginRegistrationConfig.RoleField = ComboBoxRoleField.SelectedItem
        End If
    End Sub

    Private Sub FillRoleList(ByVal selindex As Integer)
        ListBoxRoles.Items.Clear()
        For Each rl As Role In FormHome.ProjectUsersRoles
            ListBoxRoles.Items.Add(rl.RoleID)
        Next
        If selindex >= ListBoxRoles.Items.Count Then
            selindex = ListBoxRoles.Items.Count - 1
        End If
        ListBoxRoles.SelectedIndex = selindex
        If selindex < 0 Then
            PermissionsGridView.DataSource = Nothing
        End If
    End Sub

    Private Sub ListBoxRoles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxRoles.SelectedIndexChanged
        If ListBoxRoles.SelectedIndex < 0 Then Return
        Dim rl As Role = FormHome.ProjectUsersRoles(ListBoxRoles.SelectedIndex)
        ' A role only has entries for the pages that existed when it was made (AppendNewUserRoles)
        ' or that were created later (FormHome.DragDropAndNewPages.vb). The other table pages are added here as not
        ' allowed, so every page can be set. As in TablePermissions' use everywhere, PageName holds
        ' the table name and PageAction the page name.
        For Each table As DBTable In FormHome.ActiveTables
            For Each page As ActionPage In table.ActionPages
                If Not rl.Permissions.Exists(Function(p) p.PageName = table.Name And p.PageAction = page.Name) Then
                    rl.Permissions.Add(New TablePermissions(table.Name, page.Name, False))
                End If
            Next
        Next
        PermissionsGridView.DataSource = Nothing
        PermissionsGridView.DataSource = rl.Permissions
    End Sub

    Private Sub PermissionsGridView_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles PermissionsGridView.CurrentCellDirtyStateChanged
        ' Commits a check box at once, rather than when the cell is left.
        If PermissionsGridView.IsCurrentCellDirty Then
            PermissionsGridView.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub ButtonAddRole_Click(sender As Object, e As EventArgs) Handles ButtonAddRole.Click
        Dim name As String = InputBox("Role Name", "Add Role").Trim
        If name <> "" Then
            FormHome.AppendNewUserRoles(name)
            FillRoleList(FormHome.ProjectUsersRoles.Count - 1)
        End If
    End Sub

    Private Sub ButtonRemoveRole_Click(sender As Object, e As EventArgs) Handles ButtonRemoveRole.Click
        Dim index As Integer = ListBoxRoles.SelectedIndex
        If index >= 0 Then
            If MsgBox("Are you sure you want to remove this role", MsgBoxStyle.YesNo, "Remove Role") = MsgBoxResult.Yes Then
                FormHome.ProjectUsersRoles.RemoveAt(index)
                FillRoleList(index)
            End If
        End If
    End Sub
End Class
