' Runs the project explorer pane of the home form. A tree click, or a double-clicked folder row,
' fills the list view with that folder's subfolders and files, and each row is tagged with its
' full path. Double-clicking a file, or pressing the edit button, passes it to EditCodeInternal.
' That method opens images in an outside program and other files in a modal code editor, and
' writes changes back only after OK. LabelProjectCurrentPath is shared state: listing and
' selection write it, and import reads it to pick the target folder. The dashboard buttons add,
' edit and remove entries in DashboardPages and keep PageCombobox in step.
Imports System.IO

Partial Public Class FormHome
    Inherits Form

    Private Sub TreeViewProjectDirectory_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeViewProjectDirectory.NodeMouseClick
        Dim selectedTreeNode = e.Node
        ' The tree node's Tag must hold a DirectoryInfo; any other Tag makes this cast throw.
        Dim selectedDNodeirInfo As DirectoryInfo = CType(selectedTreeNode.Tag, DirectoryInfo)
        LoadExplorerItems(selectedDNodeirInfo)
    End Sub

    ''' <summary>
    ''' Clears the list and then adds subfolders before files. Each row's Tag is a full path string,
    ''' not a DirectoryInfo, so handlers that read rows must test the path with Directory.Exists or
    ''' File.Exists. The label ends up showing the listed folder.
    ''' </summary>
    Private Sub LoadExplorerItems(nodeDirInfo As DirectoryInfo)
        ListViewDirectoryExplorer.Items.Clear()
        Dim lvi As ListViewItem = Nothing
        Dim lvwsitems As ListViewItem.ListViewSubItem()
        For Each di In nodeDirInfo.GetDirectories()
            lvi = New ListViewItem(di.Name, 15)
            lvi.Tag = di.FullName
            ' A ListViewSubItem(1) array has upper bound 1, so it holds two sub items: the kind
            ' column and the last-access date column.
            lvwsitems = New ListViewItem.ListViewSubItem(1) {}
            lvwsitems(0) = New ListViewItem.ListViewSubItem(lvi, "Directory")
            lvwsitems(1) = New ListViewItem.ListViewSubItem(lvi, di.LastAccessTime.ToShortDateString())

            lvi.SubItems.AddRange(lvwsitems)
            Me.ListViewDirectoryExplorer.Items.Add(lvi)
        Next
        For Each fi In nodeDirInfo.GetFiles()
            ' Extension keeps the leading dot, so ".PHP" becomes "php". For "site.min.js" only
            ' ".js" is returned, giving "js".
            Dim ext As String = fi.Extension.ToLower().Replace(".", "")
            ' The image-list index is chosen by lowercase extension. php and html share one index,
            ' and anything unlisted keeps the default of 10.
            Dim imageIndex As Integer = 10
            If ext = "php" Then
                imageIndex = 14
            ElseIf ext = "css" Then
                imageIndex = 1
            ElseIf ext = "js" Then
                imageIndex = 5
            ElseIf ext = "png" Then
                imageIndex = 7
            ElseIf ext = "jpg" Then
                imageIndex = 4
            ElseIf ext = "gif" Then
                imageIndex = 3
            ElseIf ext = "txt" Then
                imageIndex = 9
            ElseIf ext = "pdf" Then
                imageIndex = 6
            ElseIf ext = "html" Then
                imageIndex = 14
            Else
                imageIndex = 10
            End If


            lvi = New ListViewItem(fi.Name, imageIndex)
            lvi.Tag = fi.FullName
            lvwsitems = New ListViewItem.ListViewSubItem(1) {}
            lvwsitems(0) = New ListViewItem.ListViewSubItem(lvi, "File")
            lvwsitems(1) = New ListViewItem.ListViewSubItem(lvi, fi.LastAccessTime.ToShortDateString())

            lvi.SubItems.AddRange(lvwsitems)
            Me.ListViewDirectoryExplorer.Items.Add(lvi)
        Next
        ' Columns are resized after all rows are added so the widths fit both the headers and the
        ' new contents.
        Me.ListViewDirectoryExplorer.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        LabelProjectCurrentPath.Text = nodeDirInfo.FullName
    End Sub

    Private Sub ListViewDirectoryExplorer_DoubleClick(sender As Object, e As EventArgs) Handles ListViewDirectoryExplorer.DoubleClick
        If ListViewDirectoryExplorer.SelectedItems.Count > 0 Then
            Dim itemPath As String = CType(ListViewDirectoryExplorer.SelectedItems(0).Tag, String)
            ' Folders open by listing them in place, and files go to the editor. A path that no
            ' longer exists on disk is ignored.
            If Directory.Exists(itemPath) Then
                Dim DirectoryInfo2 As New DirectoryInfo(itemPath)
                LoadExplorerItems(DirectoryInfo2)
            ElseIf File.Exists(itemPath) Then
                EditCodeInternal(itemPath)

            End If
        End If
    End Sub
    Private Sub ListViewDirectoryExplorer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListViewDirectoryExplorer.SelectedIndexChanged
        If ListViewDirectoryExplorer.SelectedItems.Count > 0 Then
            ' Selecting a row puts its full path in the label, which is then the import target in
            ' ToolStripButton22_Click.
            LabelProjectCurrentPath.Text = CType(ListViewDirectoryExplorer.SelectedItems(0).Tag, String)
        End If
    End Sub

    ''' <summary>
    ''' LoadPublishFiles runs first so that PublishProjectFilesList is filled before it is searched.
    ''' The file is read as text before the image check, so images are read too, even though they
    ''' open outside the editor.
    ''' </summary>
    Public Sub EditCodeInternal(Filepath As String)
        LoadPublishFiles()
        Dim fileText As String = File.ReadAllText(Filepath)
        WinCodeEditor.EditorCode = fileText
        WinCodeEditor.EditorPropertyDisplayName = "File"
        ' Takes the text after the last dot: "C:\Site\Index.HTML" gives "html". A path with no dot
        ' makes LastIndexOf return -1, so the whole lowercased path becomes the value.
        Dim FileExt As String = Filepath.ToLower.Substring(Filepath.LastIndexOf(".") + 1)
        If FileExt = "png" Or FileExt = "jpg" Or FileExt = "gif" Or FileExt = "ico" Or FileExt = "jpeg" Or FileExt = "bmp" Or FileExt = "svg" Then
            Process.Start(Filepath)
        Else
            Me.Cursor = Cursors.AppStarting

            WinCodeEditor.CodeType = FileExt
            If WinCodeEditor.ShowDialog() = DialogResult.OK Then
                Dim ProjectFile As New FileInfo(Filepath)
                ' Publish entries are matched by file name only, so a file with the same name in
                ' any folder counts as generated.
                Dim ItemProjectFile = SystemConfig.PublishProjectFilesList.FirstOrDefault(Function(f) f.Path = ProjectFile.Name)
                If ItemProjectFile IsNot Nothing Then
                    If MsgBox("""" & ProjectFile.Name & """ is a project  generated file. Editing file manually will make the file not to be published again. " + vbCrLf + vbCrLf + " Do you want to continue editing file manually ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Me.Cursor = Cursors.Default
                        Return
                    Else
                        ' Declining the prompt leaves the file unsaved. Accepting it sets Publish
                        ' to False on the list entry before the write.
                        ItemProjectFile.Publish = False
                    End If
                End If
                WriteProjectFile(Filepath, WinCodeEditor.EditorCode)
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub ToolStripButton25_Click(sender As Object, e As EventArgs) Handles ToolStripButton25.Click
        If ListViewDirectoryExplorer.SelectedItems.Count > 0 Then
            Dim itemPath As String = ListViewDirectoryExplorer.SelectedItems(0).Tag.ToString()
            If File.Exists(itemPath) Then
                EditCodeInternal(itemPath)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same generated-file check as EditCodeInternal, then opens the file with its
    ''' default program instead of the built-in editor. Nothing is written here.
    ''' </summary>
    Private Sub ToolStripButton24_Click(sender As Object, e As EventArgs) Handles ToolStripButton24.Click
        If ListViewDirectoryExplorer.SelectedItems.Count > 0 Then
            Dim itemPath As String = ListViewDirectoryExplorer.SelectedItems(0).Tag.ToString()
            If File.Exists(itemPath) Then
                LoadPublishFiles()
                Dim ProjectFile As New FileInfo(itemPath)
                Dim ItemProjectFile = SystemConfig.PublishProjectFilesList.FirstOrDefault(Function(f) f.Path = ProjectFile.Name)
                If ItemProjectFile IsNot Nothing Then
                    If MsgBox("""" & ProjectFile.Name & """ is a project  generated file. Editing file manually will make the file not to be published. " + vbCrLf + vbCrLf + " Do you wish to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Return
                    Else
                        ItemProjectFile.Publish = False
                    End If
                End If
                Process.Start(itemPath)


            End If
        End If
    End Sub

    Private Sub ToolStripButton22_Click(sender As Object, e As EventArgs) Handles ToolStripButton22.Click
        Try
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                'Import Files 
                Dim folder As String = ""
                ' The label holds either a selected file's path or a listed folder's path. A file
                ' path resolves to its containing folder, and anything else falls back to
                ' ProjectDir.
                If File.Exists(LabelProjectCurrentPath.Text) Then
                    Dim finfo As New FileInfo(LabelProjectCurrentPath.Text)
                    folder = finfo.DirectoryName

                ElseIf Directory.Exists(LabelProjectCurrentPath.Text) Then
                    folder = LabelProjectCurrentPath.Text
                Else
                    folder = ProjectDir
                End If
                For Each importFile In OpenFileDialog1.FileNames
                    Dim NewFilePath As String = Path.Combine(folder, Path.GetFileName(importFile))
                    If File.Exists(NewFilePath) Then
                        If MsgBox("""" + importFile + """ already exit." + vbCrLf + vbCrLf + "Do you want to overwrite file", MsgBoxStyle.OkOnly) = MsgBoxResult.Ok Then
                            ' With AllDialogs the shell shows its progress and replace dialogs,
                            ' and cancelling them leaves the file as it was.
                            My.Computer.FileSystem.CopyFile(importFile, NewFilePath, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                        End If
                    Else
                        ' The True argument allows overwriting, although this branch is reached
                        ' only when no file exists at NewFilePath.
                        My.Computer.FileSystem.CopyFile(importFile, NewFilePath, True)
                    End If
                Next

                ' The target folder is listed again so the imported files show up at once.
                Dim DirectoryInfo2 As New DirectoryInfo(folder)
                LoadExplorerItems(DirectoryInfo2)
            End If
        Catch ex As Exception
            ' Any failure in the dialog, copy or refresh ends the whole import with this message.
            ' Files copied before the failure stay in place.
            MsgBox("Import failed: " + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub BtnAddDashboard_Click(sender As Object, e As EventArgs) Handles BtnAddDashboard.Click
        ' The page starts with an empty name and is edited through ActivePage in the dialog. Its
        ' Name is read only after the dialog returns OK.
        Dim NewPage As New DashboardPage("")
        FormManageDashboards.ActivePage = NewPage
        If FormManageDashboards.ShowDialog() = DialogResult.OK Then
            DashboardPages.Add(NewPage)
            ActiveEditingPage = NewPage.Name
            AddNewPageSections(NewPage)
            ' The new name is inserted at index 0, so selecting index 0 selects the new page. The
            ' page-change routine is then called directly.
            PageCombobox.Items.Insert(0, NewPage.Name)
            PageCombobox.SelectedIndex = 0
            PageCombobox_SelectedIndexChanged()
        End If

    End Sub
    Private Sub BtnEditDashboard_Click(sender As Object, e As EventArgs) Handles BtnEditDashboard.Click
        ' Pages are looked up case-insensitively by the combobox text, so ActivePage is Nothing
        ' when no page has that name.
        FormManageDashboards.ActivePage = DashboardPages.FirstOrDefault(Function(fd) fd.Name.ToLower = PageCombobox.Text.ToLower)
        FormManageDashboards.ShowDialog()
    End Sub

    Private Sub BtnRemoveDashboard_Click(sender As Object, e As EventArgs) Handles BtnRemoveDashboard.Click
        If DashboardPages.FirstOrDefault(Function(fd) fd.Name.ToLower = PageCombobox.Text.ToLower) IsNot Nothing Then
            If MsgBox("Are you sure you want to remove this page", MsgBoxStyle.YesNo, "Remove Page") = MsgBoxResult.Yes Then
                ' Removes the first page whose name matches the combobox text, ignoring case, and
                ' then removes the selected combobox entry. Selection then moves to the first
                ' remaining entry.
                DashboardPages.Remove(DashboardPages.FirstOrDefault(Function(f) f.Name.ToLower = PageCombobox.Text.ToLower))
                PageCombobox.Items.Remove(PageCombobox.SelectedItem)
                PageCombobox.SelectedIndex = 0
                PageCombobox_SelectedIndexChanged()
            End If

        Else
            MsgBox("No Page Seleceted")
        End If
    End Sub

End Class
