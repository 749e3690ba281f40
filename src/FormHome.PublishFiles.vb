' Collects the generated project files that can be published, copies directory trees, and writes
' generated text to disk while honouring each listed file's Publish flag. LoadPublishFiles
' proposes candidate files through AddToPublishList, which keeps a file only if it already exists
' under ProjectDir and its Path is not yet in SystemConfig.PublishProjectFilesList. The list is
' then sorted by Path. WriteProjectFile later looks up each target path in that same shared list
' to decide whether to write it. SetPublishLog accumulates bracketed entries in PublishLogs.
Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

    Sub SetPublishLog(ByVal log As String)
        ' Each entry is appended rather than replacing earlier ones, so entries accumulate in call
        ' order; for example "abc" adds "[", two CRLFs, "abc]" and two more CRLFs.
        PublishLogs += "[" + vbCrLf + vbCrLf + log + "]" + vbCrLf + vbCrLf
    End Sub
    Sub AddToPublishList(ByVal PublishFile As ProjectFilePublish)
        Try
            ' Duplicates are judged by Path alone, so the first registration of a path wins and
            ' later ones are ignored. Any exception leaves the list unchanged.
            If My.Computer.FileSystem.FileExists(System.IO.Path.Combine(ProjectDir, PublishFile.Path)) AndAlso Not SystemConfig.PublishProjectFilesList.Exists(Function(sp As ProjectFilePublish) sp.Path = PublishFile.Path) Then
                SystemConfig.PublishProjectFilesList.Add(PublishFile)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only existing files get listed, so this should run after the project files have been
    ''' generated, or absent files are silently skipped.
    ''' </summary>
    Sub LoadPublishFiles()
        Try
            Dim CssTemplatePath As String
            If LoginRegistrationConfig.isConfigured Then
                AddToPublishList(New ProjectFilePublish("PasswordmanagerController.php", ControllerDir + "PasswordmanagerController.php", True))
                AddToPublishList(New ProjectFilePublish("AccountController.php", ControllerDir + "AccountController.php", True))
            End If
            For Each tb As DBTable In ActiveTables
                ' Each active table gets one controller, named from FormatClassName of the table
                ' name plus "Controller.php".
                AddToPublishList(New ProjectFilePublish(FormatClassName(tb.Name) + "Controller.php", ControllerDir + FormatClassName(tb.Name) + "Controller.php", True))
            Next
            AddToPublishList(New ProjectFilePublish("HomeController.php", ControllerDir + "HomeController.php", True))
            AddToPublishList(New ProjectFilePublish("ReportController.php", ControllerDir + "ReportController.php", True))
            AddToPublishList(New ProjectFilePublish("IndexController.php", ControllerDir + "IndexController.php", True))
            If LoginRegistrationConfig.isConfigured Then
                AddToPublishList(New ProjectFilePublish("index.php", ViewPagesDir + "index\index.php", True))
                AddToPublishList(New ProjectFilePublish("login.php", ViewPagesDir + "index\login.php", True))
                AddToPublishList(New ProjectFilePublish("edit.php", ViewPagesDir + "account\edit.php", True))
                AddToPublishList(New ProjectFilePublish("index.php", ViewPagesDir + "account\index.php", True))
            End If
            For Each table As DBTable In ActiveTables
                Dim tbn As String = table.Name.ToLower
                For Each ap As ActionPage In table.ActionPages
                    ' Action pages with empty ViewCode produce no view file, so they are not
                    ' registered.
                    If ap.ViewCode <> "" Then
                        ' A page named userregister, in any letter case, is published as
                        ' index\register.php instead of under its table's folder.
                        If ap.Name.ToLower = "userregister" Then
                            AddToPublishList(New ProjectFilePublish("register.php", ViewPagesDir + "index\register.php", True))
                        Else
                            ' For example, table "Orders" with page "Edit" yields edit.php at
                            ' ViewPagesDir + "orders\edit.php".
                            AddToPublishList(New ProjectFilePublish(ap.Name.ToLower + ".php", ViewPagesDir + tbn + "\" + ap.Name.ToLower + ".php", True))
                        End If
                    End If
                Next
            Next
            AddToPublishList(New ProjectFilePublish("index.php", ViewPagesDir + "home\index.php", True))
            AddToPublishList(New ProjectFilePublish("config.php", "config.php", True))
            AddToPublishList(New ProjectFilePublish("Menu.php", HelperDir + "Menu.php", True))
            AddToPublishList(New ProjectFilePublish("PageAccessManager.php", LibsDir + "PageAccessManager.php", True))
            AddToPublishList(New ProjectFilePublish("custom-style.css", CssDir + "custom-style.css", True))
            ' The theme stylesheet name comes from the template name in lower case; for example, a
            ' template named "Dark" gives "bootstrap-theme-dark.css".
            CssTemplatePath = "bootstrap-theme-" + SystemConfig.TemplateInfo.Name.ToLower + ".css"
            AddToPublishList(New ProjectFilePublish(CssTemplatePath, CssDir + CssTemplatePath, True))
            For Each lc As ProjectLayoutCode In ProjectLayoutCodes
                AddToPublishList(New ProjectFilePublish(lc.Name, LayoutDir + lc.Name, True))
            Next
            'order publish files
            SystemConfig.PublishProjectFilesList = SystemConfig.PublishProjectFilesList.OrderBy(Function(fi) fi.Path).ToList()
            ' This is added after the sort, so the language file, e.g. "languages/en.ini" for
            ' DefaultLanguage "EN", sits at the end of the list.
            If SystemConfig.EnableMultiLanguage Then
                Dim LanguageFile As String = SystemConfig.DefaultLanguage.ToLower + ".ini"
                AddToPublishList(New ProjectFilePublish(LanguageFile, "languages/" + LanguageFile, True))
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies files first and then recurses into each subdirectory, passing Overwrite down so the
    ''' whole tree follows one policy.
    ''' </summary>
    Sub CopyDirectory(ByVal SourcePath As String, ByVal DestPath As String, Optional ByVal Overwrite As Boolean = False)
        Dim SourceDir As New System.IO.DirectoryInfo(SourcePath)
        Dim DestDir As New System.IO.DirectoryInfo(DestPath)

        If SourceDir.Exists Then
            ' Only the immediate parent must exist. Recursive calls always satisfy this, because
            ' each child's parent is the DestDir created just before.
            If Not DestDir.Parent.Exists Then
                Throw New System.IO.DirectoryNotFoundException("Destination directory does not exist: " + DestDir.Parent.FullName)
            End If
            If Not DestDir.Exists Then
                DestDir.Create()
            End If

            For Each file As System.IO.FileInfo In SourceDir.GetFiles
                If Overwrite Then
                    file.CopyTo(System.IO.Path.Combine(DestDir.FullName, file.Name), True)
                Else
                    ' Without Overwrite, files already at the destination are skipped, so CopyTo
                    ' never meets an existing target and never throws for that reason.
                    If Not System.IO.File.Exists(System.IO.Path.Combine(DestDir.FullName, file.Name)) Then
                        file.CopyTo(System.IO.Path.Combine(DestDir.FullName, file.Name), False)
                    End If
                End If
            Next

            For Each subdir As System.IO.DirectoryInfo In SourceDir.GetDirectories
                CopyDirectory(subdir.FullName, System.IO.Path.Combine(DestDir.FullName, subdir.Name), Overwrite)
            Next
        Else
            ' A missing source raises an error rather than doing nothing, and this also applies to
            ' the top-level call.
            Throw New System.IO.DirectoryNotFoundException("Source directory does not exist: " + SourceDir.FullName)
        End If
    End Sub
    Sub WriteProjectFile(ByVal fullpath As String, ByVal txt As String)
        ' The match is an exact, case-sensitive string comparison on ProjectDir & Path. Files not in the list
        ' are always written. Listed files are written only when Publish is True.
        Dim pf As ProjectFilePublish = SystemConfig.PublishProjectFilesList.Find(Function(sp As ProjectFilePublish) ProjectDir & sp.Path = fullpath)

        If IsNothing(pf) Then
            Try
                ' Overwrites any existing file (append is False) using the utf8withoutbom
                ' encoding.
                My.Computer.FileSystem.WriteAllText(fullpath, txt, False, utf8withoutbom)
                ' BeginInvoke posts the label update to the form's UI thread without waiting, so
                ' this can run from a worker thread.
                BeginInvoke(New MethodInvoker(Sub() PublishCurrentFilePath.Text = fullpath))
            Catch ex As Exception
                ' Write failures are logged rather than rethrown, so the caller carries on with
                ' the next file.
                Writelog("Error writing to the file" + fullpath + ":Error Message" + ex.Message, True)
            End Try
        Else
            If pf.Publish Then
                Try
                    My.Computer.FileSystem.WriteAllText(fullpath, txt, False, utf8withoutbom)
                    BeginInvoke(New MethodInvoker(Sub() PublishCurrentFilePath.Text = fullpath))
                Catch ex As Exception
                    Writelog("Error writing to the file" + fullpath + ":Error Message" + ex.Message, True)
                End Try

            End If
        End If
    End Sub
End Class
