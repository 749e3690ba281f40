''' <summary>
''' Edits, per table, the user-record settings that BuildUserRecordManagement and
''' BuildActionBtnGroupVisibility (FormHome.ProjectStructures.vb) read: the field holding the owner's id or name,
''' the field holding the assigned user, whether lists show only the user's own records, and, when
''' a role field is set, the roles allowed per page type. Changes are made on the table in place.
''' </summary>
Public Class FormUserRecordSettings

    Dim ActTable As DBTable

    ''' <summary>
    ''' Set while the controls are filled from ActTable, so the change handlers do not write back.
    ''' </summary>
    Dim Loading As Boolean = False

    Private Sub FormUserRecordSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ActTable = Nothing
        RolesGridView.AutoGenerateColumns = False
        ListBoxTables.Items.Clear()
        For Each table As DBTable In FormHome.ActiveTables
            ListBoxTables.Items.Add(table.Name)
        Next
        If ListBoxTables.Items.Count > 0 Then
            ListBoxTables.SelectedIndex = 0
        End If
    End Sub

    Private Sub ListBoxTables_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxTables.SelectedIndexChanged
        If ListBoxTables.SelectedIndex < 0 Then Return
        ActTable = FormHome.ActiveTables(ListBoxTables.SelectedIndex)
        Loading = True

        ComboBoxUserIDField.Items.Clear()
        ComboBoxAssignField.Items.Clear()
        ' The empty entry turns the setting off.
        ComboBoxUserIDField.Items.Add("")
        ComboBoxAssignField.Items.Add("")
        For Each fld As TableField In ActTable.Fields
            ComboBoxUserIDField.Items.Add(fld.FieldName)
            ComboBoxAssignField.Items.Add(fld.FieldName)
        Next
        ComboBoxUserIDField.SelectedItem = ActTable.UserIDRecordField
        ComboBoxAssignField.SelectedItem = ActTable.UserIDRecordAssignField
        ' USER_ID compares the field with the logged-in user's id; any other value makes the
        ' generated code use the username field (FormHome.ProjectStructures.vb).
        ComboBoxUserIDType.SelectedItem = ActTable.UserIDRecordFieldUserRecType
        ComboBoxAssignType.SelectedItem = ActTable.UserIDRecordFieldAssignUserRecType
        CheckBoxListUserRecordsOnly.Checked = ActTable.ListUserRecordsOnly

        ' One entry per role, as BuildUserRecordManagement reads them. Roles without one are added
        ' here with nothing allowed.
        For Each rl As Role In FormHome.ProjectUsersRoles
            If Not ActTable.RecordAccessRoles.Exists(Function(r) r.Role = rl.RoleID) Then
                ActTable.RecordAccessRoles.Add(New RecordRoleAccess(rl.RoleID, False, "False", False))
            End If
        Next
        RolesGridView.DataSource = Nothing
        RolesGridView.DataSource = ActTable.RecordAccessRoles
        RolesGridView.Enabled = FormHome.LoginRegistrationConfig.RoleField <> ""

        Loading = False
    End Sub

    Private Sub ComboBoxUserIDField_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxUserIDField.SelectedIndexChanged
        If Loading Or ActTable Is Nothing Or ComboBoxUserIDField.SelectedIndex < 0 Then Return
        ActTable.UserIDRecordField = ComboBoxUserIDField.SelectedItem
    End Sub

    Private Sub ComboBoxAssignField_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxAssignField.SelectedIndexChanged
        If Loading Or ActTable Is Nothing Or ComboBoxAssignField.SelectedIndex < 0 Then Return
        ActTable.UserIDRecordAssignField = ComboBoxAssignField.SelectedItem
    End Sub

    Private Sub ComboBoxUserIDType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxUserIDType.SelectedIndexChanged
        If Loading Or ActTable Is Nothing Or ComboBoxUserIDType.SelectedIndex < 0 Then Return
        ActTable.UserIDRecordFieldUserRecType = ComboBoxUserIDType.SelectedItem
    End Sub

    Private Sub ComboBoxAssignType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxAssignType.SelectedIndexChanged
        If Loading Or ActTable Is Nothing Or ComboBoxAssignType.SelectedIndex < 0 Then Return
        ActTable.UserIDRecordFieldAssignUserRecType = ComboBoxAssignType.SelectedItem
    End Sub

    Private Sub CheckBoxListUserRecordsOnly_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxListUserRecordsOnly.CheckedChanged
        If Loading Or ActTable Is Nothing Then Return
        ActTable.ListUserRecordsOnly = CheckBoxListUserRecordsOnly.Checked
    End Sub

    Private Sub RolesGridView_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles RolesGridView.CurrentCellDirtyStateChanged
        ' Commits a check box at once, rather than when the cell is left.
        If RolesGridView.IsCurrentCellDirty Then
            RolesGridView.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
End Class
