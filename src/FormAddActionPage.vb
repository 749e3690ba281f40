Public Class FormAddActionPage

    Private Sub FormAddActionPage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default instance is reused, so each showing starts with an empty name.
        TxtPageName.Text = ""
        If ComboPageType.SelectedIndex = -1 Then
            ComboPageType.SelectedIndex = 0
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ac As New ActionPage(SanitizeStringVariable(TxtPageName.Text), ComboPageType.Text, FormHome.ActTable)
        ' AddNewActionPage checks the name, adds the page with its fields, permissions and menu
        ' entries, and only reports a refusal by message, so the table is checked afterwards.
        FormHome.AddNewActionPage(TxtPageName.Text, ac)
        If FormHome.ActTable.ActionPages.Contains(ac) Then
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
