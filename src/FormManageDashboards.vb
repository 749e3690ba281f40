''' <summary>
''' Names a dashboard page and picks the user roles it is for. FormHome sets ActivePage: either a
''' new, unnamed page, which FormHome adds after OK, or an existing page, which is changed in
''' place. ActivePage is Nothing when the page to edit was not found, and then nothing is changed.
''' </summary>
Public Class FormManageDashboards
    Public Property ActivePage As DashboardPage

    Private Sub FormManageDashboards_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBoxName.Items.Clear()
        CheckedListBoxRoles.Items.Clear()
        ' The role names are offered as page names too: the generated layout receives only the
        ' lower-cased page names (FormHome.Publish.vb), presumably to match them to the user's role.
        For Each rl As Role In FormHome.ProjectUsersRoles
            ComboBoxName.Items.Add(rl.RoleID)
            CheckedListBoxRoles.Items.Add(rl.RoleID, ActivePage IsNot Nothing AndAlso ActivePage.PageUserRoles.Contains(rl.RoleID))
        Next
        If ActivePage IsNot Nothing Then
            ComboBoxName.Text = ActivePage.Name
        Else
            ComboBoxName.Text = ""
        End If
    End Sub

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        If ActivePage IsNot Nothing Then
            If ComboBoxName.Text.Trim = "" Then
                MsgBox("Please Enter The Page Name")
                Return
            End If
            ActivePage.Name = ComboBoxName.Text.Trim
            Dim roles As New List(Of String)
            For Each item As String In CheckedListBoxRoles.CheckedItems
                roles.Add(item)
            Next
            ActivePage.PageUserRoles = roles
        End If
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
