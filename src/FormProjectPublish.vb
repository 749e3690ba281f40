''' <summary>
''' Publish dialog (ToolStripButton2). Lists FormHome.SystemConfig.PublishProjectFilesList, which
''' LoadPublishFiles fills just before, so each file's Publish flag can be switched; then starts a
''' full publish (not a preview) through FormHome.StartProjectPublish.
''' </summary>
Public Class FormProjectPublish

    Private Sub FormProjectPublish_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' LoadPublishFiles replaces the list object when it sorts it, so it is read on every show.
        LabelProjectDir.Text = "Publish To: " & FormHome.ProjectDir
        PublishFilesListBox.Items.Clear()
        For Each pf As ProjectFilePublish In FormHome.SystemConfig.PublishProjectFilesList
            PublishFilesListBox.Items.Add(pf.DisplayText, pf.Publish)
        Next
    End Sub

    Private Sub PublishFilesListBox_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles PublishFilesListBox.ItemCheck
        ' Items are added in list order, so the item index is the list index.
        FormHome.SystemConfig.PublishProjectFilesList(e.Index).Publish = (e.NewValue = CheckState.Checked)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DialogResult = DialogResult.OK
        FormHome.StartProjectPublish()
    End Sub
End Class
