Imports System.CodeDom
Imports System.IO
Imports System.Text.RegularExpressions
Imports FastColoredTextBoxNS
Imports System.ComponentModel
Imports System.Security
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MySql.Data.MySqlClient


Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

#Region "Local data structures"

    ''' <summary>
    ''' Transfer database fields intro database table fields
    ''' Database Fields transfer function to actual Database Table 
    ''' </summary>
    ''' <returns>String</returns>
    Public Function AlterTableFieldsSqlite(tb As DBTable) As String
        Dim sql, postqueries As String
        sql = ""
        postqueries = ""
        ' The statement is built only when at least one field is flagged IsPending; with none
        ' pending the result stays an empty string.
        If tb.Fields.FindAll(Function(a) a.IsPending = True).Count > 0 Then
            sql = "CREATE TABLE `" & tb.Name & "` ("
            Dim fids As List(Of TableField) = tb.Fields.FindAll(Function(a) a.IsPending = True)
            For Each fd As TableField In fids
            Next
            sql = sql.Trim(",") & ");" & postqueries
        End If
        Return sql
    End Function

    ''' <summary>
    ''' Builds one SQLite CREATE TABLE statement from the pending, named fields and appends
    ''' per-field index statements after it. For table "users" with a UNIQUE field "email", the
    ''' result is the CREATE TABLE followed by DROP INDEX IF EXISTS `users_email_unique`; then
    ''' CREATE UNIQUE INDEX `users_email_unique` ON users (`email`);. A table with no qualifying
    ''' fields yields an empty string.
    ''' </summary>
    Public Function CreateDbTableSqlite(tb As DBTable) As String
        Dim sql, postqueries As String
        sql = ""
        postqueries = ""
        ' Rows left with an empty name (the editor seeds a new table with blank rows) are skipped,
        ' as in CreateDbTable.
        If tb.Fields.FindAll(Function(a) a.IsPending = True And a.FieldName <> "").Count > 0 Then
            sql = "CREATE TABLE `" & tb.Name & "` ("
            Dim fids As List(Of TableField) = tb.Fields.FindAll(Function(a) a.IsPending = True And a.FieldName <> "")
            For Each fd As TableField In fids
                ' Each column is its name followed by the type-and-constraint text from
                ' CreateDbTableFieldSqlite, always ending in a comma that is removed after the
                ' loop.
                sql = sql & fd.FieldName & " " & CreateDbTableFieldSqlite(fd) & ","

                'https://stackoverflow.com/a/12409951
                ' Index names are shared by the whole database file, so they carry the table name.
                postqueries = postqueries & "DROP INDEX IF EXISTS `" & tb.Name & "_" & fd.FieldName & "_unique`;"
                ' The DROP above runs for every field, but only UNIQUE fields get a new index, so
                ' any other field's index with the same name is removed.
                If fd.KeyType = "UNIQUE" Then
                    postqueries = postqueries & "CREATE UNIQUE INDEX `" & tb.Name & "_" & fd.FieldName & "_unique` " &
                            "ON " & tb.Name & "  (`" & fd.FieldName & "`);"
                End If
            Next
            ' Trim(",") strips the last column's trailing comma so ")" follows directly. The index
            ' statements go after the closing ");" so they run once the table exists.
            sql = sql.Trim(",") & ");" & postqueries
        End If
        Return sql
    End Function

    ''' <summary>
    ''' Returns the column definition text without the column name, in a fixed order: type, optional
    ''' size, default, NULL/NOT NULL, PRIMARY KEY, AUTOINCREMENT. An auto-increment primary key that
    ''' is NOT NULL with size "11" traces to " INTEGER  NOT NULL  PRIMARY KEY  AUTOINCREMENT ",
    ''' because the size is dropped and the type is forced.
    ''' </summary>
    Public Function CreateDbTableFieldSqlite(fd As TableField) As String
        Dim sql As String = ""
        ' Every occurrence of "INT" in the upper-cased type is replaced, so a declared "int"
        ' becomes "INTEGER".
        Dim fieldtype As String = fd.FieldType.ToUpper.Replace("INT", "INTEGER")
        ' Auto-increment overrides whatever type was declared, because SQLite only allows
        ' AUTOINCREMENT on an INTEGER PRIMARY KEY column.
        If fd.AutoIncrement Then fieldtype = "INTEGER"
        sql = sql & " " & fieldtype
        ' The size stays part of the declared type, e.g. "VARCHAR (50)", except on an
        ' auto-increment column, which SQLite accepts only as a bare INTEGER PRIMARY KEY.
        If fd.Size <> "" And Not fd.AutoIncrement Then
            sql = sql & " (" & fd.Size & ") "
        Else
            sql = sql & " "
        End If
        If fd.DefaultValue <> "" Then
            ' CURRENT_TIMESTAMP is a SQL keyword, so it is emitted bare. Any other default is
            ' wrapped in single quotes as a literal: a default of 0 becomes DEFAULT '0'.
            If fd.DefaultValue.ToUpper = "CURRENT_TIMESTAMP" Then
                sql = sql & " DEFAULT " & fd.DefaultValue
            Else
                sql = sql & " DEFAULT '" & fd.DefaultValue & "'"
            End If
        End If
        ' The Null flag always produces an explicit NULL or NOT NULL, never neither.
        If Not fd.Null Then
            sql = sql & " NOT NULL "
        Else
            sql = sql & " NULL "
        End If
        If fd.KeyType = "PRIMARY" Then
            sql = sql & " PRIMARY KEY "
        End If
        ' AUTOINCREMENT is appended after PRIMARY KEY because SQLite accepts it only in that
        ' position.
        If fd.AutoIncrement Then
            sql = sql & " AUTOINCREMENT "
        End If
        Return sql
    End Function

    Public Function DropDBTableSqlite(tb As DBTable) As String
        ' IF EXISTS makes the statement a no-op when the table is not there, so it can run before
        ' a fresh CREATE.
        Dim sql As String = "DROP TABLE IF EXISTS `" & tb.Name & "`; "
        Return sql
    End Function


#End Region

    ''' <summary>
    ''' Refreshes a tab's contents each time it is selected, chosen by tab index; selecting tab 0
    ''' does nothing here. Tab 2 always regenerates and republishes. Tab 3 republishes only when
    ''' needed and otherwise just rebuilds the file tree.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TabControlWholePage.Selected
        If e.TabPageIndex = 2 Then
            'Project Compile Page
            BindPageEditorCode()
            StartProjectPublish(True)
        ElseIf e.TabPageIndex = 1 Then
            'Set Role Based Dashboard Layout
            If LoginRegistrationConfig.isConfigured And LoginRegistrationConfig.RoleField <> "" Then
                ToolStripDashboard.Enabled = True
                LabelDashboardStatus.Text = "Role Base Multi Dashboards: "
            Else
                ToolStripDashboard.Enabled = False
                LabelDashboardStatus.Text = "Set roles to enable multi dashboards"
            End If
            'Set Designer Page Codes when Selected
            SetDesignerPagesComponent()
        ElseIf e.TabPageIndex = 3 Then
            'Project Files Tree structure
            If Not IsProjectPublished Or Not My.Computer.FileSystem.DirectoryExists(ProjectDir) Then
                BindPageEditorCode()
                StartProjectPublish(True)
            Else
                BindPageEditorCode()
                PopulateProjectDirectoryStructure()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads every language and its phrases from Locale.xml into CodeLang. For each entry under the
    ''' first "languages" element, all entries under the first "phrases" element are walked again.
    ''' The phrase text comes from the child element named after the lower-cased language, e.g.
    ''' &lt;english&gt; for "English". DefaultLanguagePhrases is emptied here and must be refilled
    ''' by SetDefaultLanguagePhrases.
    ''' </summary>
    Private Sub SetProjectLanguageStructure()
        Try
            Dim xmlDoc As New Xml.XmlDocument()
            xmlDoc.Load(SystemSampleCodesDirectory & "Locale.xml")
            CodeLang = New List(Of AppLanguage)
            DefaultLanguagePhrases.Clear()
            For Each xmllang As Xml.XmlElement In xmlDoc.GetElementsByTagName("languages").Item(0).ChildNodes
                Dim langName As String = xmllang.InnerText
                ' A language element without an id attribute gets "en".
                Dim langId As String = "en"
                If xmllang.HasAttribute("id") Then
                    langId = xmllang.GetAttribute("id")
                End If
                Dim langPhrases As New List(Of AppLanguagePhrase)
                For Each phrases As Xml.XmlElement In xmlDoc.GetElementsByTagName("phrases").Item(0).ChildNodes
                    Dim pid As String = ""
                    Dim pdesc As String = ""
                    Dim pname As String = ""
                    If phrases.HasAttribute("desc") Then
                        pdesc = phrases.GetAttribute("desc")
                    End If
                    If phrases.HasAttribute("id") Then
                        pid = phrases.GetAttribute("id")
                    End If
                    If phrases.HasAttribute("name") Then
                        pname = phrases.GetAttribute("name")
                    End If
                    Dim pphrase As String = ""
                    ' A phrase with no child for this language is still added, with empty text, so
                    ' every language gets the same number of phrases.
                    If phrases(langName.ToLower) IsNot Nothing Then
                        pphrase = phrases(langName.ToLower).InnerText
                    End If
                    langPhrases.Add(New AppLanguagePhrase(pphrase, pid, pname, pdesc))
                Next
                CodeLang.Add(New AppLanguage(langName, langId, langPhrases))
            Next
        Catch ex As Exception
            ' On a load error the message is shown, and CodeLang keeps whatever languages were
            ' added before the failure.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the name-to-text lookup used by GetPhraseText from the language named by
    ''' SystemConfig.DefaultLanguage. That name must match a language loaded by
    ''' SetProjectLanguageStructure; otherwise FirstOrDefault returns Nothing and reading Phrases
    ''' throws.
    ''' </summary>
    Public Sub SetDefaultLanguagePhrases()
        DefaultLanguagePhrases.Clear()
        Dim defaultlang As List(Of AppLanguagePhrase) = CodeLang.FirstOrDefault(Function(l) l.Name = SystemConfig.DefaultLanguage).Phrases
        For Each pr As AppLanguagePhrase In defaultlang
            DefaultLanguagePhrases.Add(pr.Name, pr.Phrase)
        Next
    End Sub

    Public Function GetPhraseText(key As String) As String
        ' The key is the phrase's name attribute, as stored by SetDefaultLanguagePhrases.
        Return DefaultLanguagePhrases(key)
    End Function

    ''' <summary>
    ''' Reads a theme's component file as plain text and extracts each SYSCOMP block with a regex
    ''' instead of an XML parser. Singleline lets a body span lines, and the lazy (.*?) stops each
    ''' match at its own closing tag. For &lt;SYSCOMP id="card"&gt;body&lt;/SYSCOMP&gt;, "id=" and
    ''' the quotes are stripped, and body is stored under key "card".
    ''' </summary>
    Private Sub SetProjectViewStructure(Optional ByVal themename As String = "material")
        ' The clear happens outside the Try, so a missing theme file leaves CodeViews empty or
        ' partly filled rather than holding the previous theme.
        CodeViews.Clear()
        Try
            Dim xmlDoc As String = My.Computer.FileSystem.ReadAllText(SystemComponentDirectory & themename & ".xml")
            Dim matches As MatchCollection = Regex.Matches(xmlDoc, "<SYSCOMP(.*?)>(.*?)</SYSCOMP>", RegexOptions.Singleline)
            Dim sname As String = ""
            Dim sdesc As String = ""
            For Each match As Match In matches
                sname = match.Groups(1).Value.Replace("id=", "").Replace("""", "").Trim()
                sdesc = match.Groups(2).Value
                CodeViews.Add(sdesc, sname)
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' There is no Try here, so a load error reaches the caller. Each icon element must contain a
    ''' child named after SystemConfig.IconPack; its inner markup is stored under the icon's id. The
    ''' picker browser is then pointed at that pack's preview page.
    ''' </summary>
    Private Sub SetProjectIconStructure()
        CodeIcons.Clear()
        Dim xmlIconListDoc As New Xml.XmlDocument()
        xmlIconListDoc.Load(SystemSampleCodesDirectory & "iconlist.xml")
        For Each xmllang As Xml.XmlElement In xmlIconListDoc.GetElementsByTagName("icons").Item(0).ChildNodes
            CodeIcons.Add(xmllang.GetElementsByTagName(SystemConfig.IconPack).Item(0).InnerXml, xmllang.GetAttribute("id"))
        Next
        Dim allIconsHtml As String = SystemSampleCodesDirectory & "samplehtml\" & SystemConfig.IconPack & "-icons.html"
        FormPickIcon.WebBrowser1.Navigate(allIconsHtml)
    End Sub

    ''' <summary>
    ''' Fills CodeActions with the code template text of each child of "controllerscodes", keyed by
    ''' its id attribute. Callers such as BuildUserRecordManagement look these templates up by key.
    ''' </summary>
    Private Sub SetProjectActionStructure(Optional themename As String = "pageactionsdetails")
        Try
            CodeActions.Clear()
            Dim xmlComponentDoc As New Xml.XmlDocument()
            xmlComponentDoc.Load(SystemSampleCodesDirectory & themename & ".xml")
            For Each xmlcomp As Xml.XmlElement In xmlComponentDoc.GetElementsByTagName("controllerscodes").Item(0).ChildNodes
                CodeActions.Add(xmlcomp.InnerText, xmlcomp.GetAttribute("id"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same loading pattern as SetProjectActionStructure, filling CodeSys from the children of
    ''' "syscodes" keyed by id.
    ''' </summary>
    Private Sub SetProjectCodeSysStructure(Optional themename As String = "syscodes")
        Try
            CodeSys.Clear()
            Dim xmlComponentDoc As New Xml.XmlDocument()
            xmlComponentDoc.Load(SystemSampleCodesDirectory & themename & ".xml")
            For Each xmlcomp As Xml.XmlElement In xmlComponentDoc.GetElementsByTagName("syscodes").Item(0).ChildNodes
                CodeSys.Add(xmlcomp.InnerText, xmlcomp.GetAttribute("id"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Function SanitizeString(str As String) As String
        ' Removes every character other than ASCII letters, digits and underscore, so "user-name
        ' 2" becomes "username2", and an all-symbol input becomes "".
        str = Regex.Replace(str, "[^a-zA-Z0-9_]", "")
        Return str
    End Function

    ''' <summary>
    ''' Snapshots the current project into a ProjectObjects instance and binary-serializes it to
    ''' savepath. FileMode.Create overwrites an existing file. The saved flags and remembered path
    ''' are set only after serialization succeeds. The function returns False for a blank path or on
    ''' any exception.
    ''' </summary>
    Private Function SaveProjectObject(ByVal savepath As String) As Boolean
        Try
            Dim filename As String = savepath
            If Not String.IsNullOrWhiteSpace(filename) Then
                Dim stream As Stream = New FileStream(filename, FileMode.Create, FileAccess.Write, FileShare.None)
                Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                Dim projectObj As New ProjectObjects
                ' SetProjectObjects must run before Serialize; a new ProjectObjects does not yet
                ' hold the form's current state.
                projectObj.SetProjectObjects()
                formatter.Serialize(stream, projectObj)
                stream.Close()
                IsProjectSavedFirstTime = True
                IsProjectSaved = True
                ProjectObjectFilePath = savepath
                FlashFooterMsg("Project Saved Successfully")
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Shows a status message that TimerFlashMsg clears on its next tick. A second call replaces
    ''' the text and starts the timer again.
    ''' </summary>
    Private Sub FlashFooterMsg(ByVal msg As String)
        ProjectMsgStatus.Text = msg
        TimerFlashMsg.Enabled = True
        TimerFlashMsg.Start()
    End Sub

    Private Sub TimerFlashMsg_Tick(sender As Object, e As EventArgs) Handles TimerFlashMsg.Tick
        ProjectMsgStatus.Text = ""
        ' Disabling the timer makes it clear the message once rather than on every interval.
        TimerFlashMsg.Enabled = False
        TimerFlashMsg.Stop()
    End Sub

    ''' <summary>
    ''' Returns a template condition that controls whether row action buttons are shown. It applies
    ''' only to list or view pages with login configured, no role field, at least one user-owner
    ''' field, and not restricted to the user's own records. In every other case it returns "". As a
    ''' side effect, empty record types on the table are defaulted to USER_ID.
    ''' </summary>
    Public Function BuildActionBtnGroupVisibility(ByVal page As ActionPage) As String
        Dim btnCondition As String = ""
        'INCLUDE Table Button Group

        If LoginRegistrationConfig.isConfigured AndAlso (page.Table.UserIDRecordField <> "" Or page.Table.UserIDRecordAssignField <> "") AndAlso (LoginRegistrationConfig.RoleField = "" And
                (page.Type.ToLower = "list" Or page.Type.ToLower = "view") And Not page.Table.ListUserRecordsOnly) Then
            If page.Table.UserIDRecordFieldUserRecType = "" Then page.Table.UserIDRecordFieldUserRecType = "USER_ID"
            If page.Table.UserIDRecordFieldAssignUserRecType = "" Then page.Table.UserIDRecordFieldAssignUserRecType = "USER_ID"
            ' When both an owner field and an assignee field exist, the two-field template is
            ' used. Otherwise the single-field template is filled from whichever field is set.
            ' Each record type picks the login's user-id field for USER_ID, and the username field
            ' for anything else.
            If page.Table.UserIDRecordAssignField <> "" And page.Table.UserIDRecordField <> "" Then
                btnCondition = CodeSys("useractionmanagecondition")
                btnCondition = ReplacePseudoCode(btnCondition, "useridfield", page.Table.UserIDRecordField, False, False)
                btnCondition = ReplacePseudoCode(btnCondition, "assignidfield", page.Table.UserIDRecordAssignField, False, False)
                Dim datarec As String = ""
                If page.Table.UserIDRecordFieldUserRecType = "USER_ID" Then
                    datarec = LoginRegistrationConfig.UserIDField
                Else
                    datarec = LoginRegistrationConfig.UserNameField
                End If
                btnCondition = ReplacePseudoCode(btnCondition, "recfield", datarec, False, False)
                If page.Table.UserIDRecordFieldAssignUserRecType = "USER_ID" Then
                    datarec = LoginRegistrationConfig.UserIDField
                Else
                    datarec = LoginRegistrationConfig.UserNameField
                End If
                btnCondition = ReplacePseudoCode(btnCondition, "assignrecfield", datarec, False, False)
            ElseIf page.Table.UserIDRecordAssignField <> "" Then
                btnCondition = CodeSys("useractionmanageconditionsingle")
                btnCondition = ReplacePseudoCode(btnCondition, "useridfield", page.Table.UserIDRecordAssignField, False, False)
                Dim datarec As String = ""
                If page.Table.UserIDRecordFieldAssignUserRecType = "USER_ID" Then
                    datarec = LoginRegistrationConfig.UserIDField
                Else
                    datarec = LoginRegistrationConfig.UserNameField
                End If
                btnCondition = ReplacePseudoCode(btnCondition, "recfield", datarec, False, False)
            ElseIf page.Table.UserIDRecordField <> "" Then
                btnCondition = CodeSys("useractionmanageconditionsingle")
                btnCondition = ReplacePseudoCode(btnCondition, "useridfield", page.Table.UserIDRecordField, False, False)
                Dim datarec As String = ""
                If page.Table.UserIDRecordFieldUserRecType = "USER_ID" Then
                    datarec = LoginRegistrationConfig.UserIDField
                Else
                    datarec = LoginRegistrationConfig.UserNameField
                End If
                btnCondition = ReplacePseudoCode(btnCondition, "recfield", datarec, False, False)
            End If
        End If

        Return btnCondition
    End Function
    ''' <summary>
    ''' Returns controller code that limits records to the logged-in user, optionally wrapped in a
    ''' role check. It returns "" when login is not configured, when the table has no owner or
    ''' assignee field, and for unrestricted list pages without roles.
    ''' </summary>
    Public Function BuildUserRecordManagement(ByVal page As ActionPage) As String
        Dim usrecmanagement As String = ""
        Dim usrecmanagementwithrole As String = ""
        If LoginRegistrationConfig.isConfigured Then
            If page.Table.UserIDRecordField = "" And page.Table.UserIDRecordAssignField = "" Then Return ""
            Dim allowedroles As String = ""
            If LoginRegistrationConfig.RoleField = "" And page.Type.ToLower = "list" And Not page.Table.ListUserRecordsOnly Then Return ""
            If LoginRegistrationConfig.RoleField <> "" Then
                ' Roles are collected from the flag matching the page type: List for list/view,
                ' Edit for edit, Delete for delete. Any other page type collects none. For roles
                ' admin and Editor allowed to list, "'admin', 'Editor', " is trimmed of the space,
                ' then the comma, then lower-cased to "'admin', 'editor'".
                For Each rc As RecordRoleAccess In page.Table.RecordAccessRoles
                    If (page.Type.ToLower = "list" Or page.Type.ToLower = "view") And rc.List Then
                        allowedroles += "'" & rc.Role & "', "
                    ElseIf page.Type.ToLower = "edit" And rc.Edit Then
                        allowedroles += "'" & rc.Role & "', "
                    ElseIf page.Type.ToLower = "delete" And rc.Delete Then
                        allowedroles += "'" & rc.Role & "', "
                    End If
                Next
                allowedroles = allowedroles.Trim().Trim(",").ToLower()
            End If
            If page.Table.UserIDRecordFieldUserRecType = "" Then page.Table.UserIDRecordFieldUserRecType = "USER_ID"
            If page.Table.UserIDRecordFieldAssignUserRecType = "" Then page.Table.UserIDRecordFieldAssignUserRecType = "USER_ID"
            ' The branch order mirrors BuildActionBtnGroupVisibility: the two-field template comes
            ' first, then the assignee field alone, then the owner field alone.
            If page.Table.UserIDRecordAssignField <> "" And page.Table.UserIDRecordField <> "" Then
                usrecmanagement = CodeActions("userecordmanagementcomplete")
                usrecmanagement = ReplacePseudoCode(usrecmanagement, "useridfield", page.Table.UserIDRecordField, False, False)
                usrecmanagement = ReplacePseudoCode(usrecmanagement, "userassignfield", page.Table.UserIDRecordAssignField, False, False)
                usrecmanagement = ReplacePseudoCode(usrecmanagement, "userrectype", page.Table.UserIDRecordFieldUserRecType, False, False)
                usrecmanagement = ReplacePseudoCode(usrecmanagement, "userassignrectype", page.Table.UserIDRecordFieldAssignUserRecType, False, False)
            ElseIf page.Table.UserIDRecordAssignField <> "" Then
                usrecmanagement = CodeActions("userecordmanagement")
                usrecmanagement = ReplacePseudoCode(usrecmanagement, "useridfield", page.Table.UserIDRecordAssignField, False, False)
                usrecmanagement = ReplacePseudoCode(usrecmanagement, "userrectype", page.Table.UserIDRecordFieldAssignUserRecType, False, False)
            ElseIf page.Table.UserIDRecordField <> "" Then
                usrecmanagement = CodeActions("userecordmanagement")
                usrecmanagement = ReplacePseudoCode(usrecmanagement, "useridfield", page.Table.UserIDRecordField, False, False)
                usrecmanagement = ReplacePseudoCode(usrecmanagement, "userrectype", page.Table.UserIDRecordFieldUserRecType, False, False)
            End If

            ' With allowed roles, the user-record code is substituted into the roles template's
            ' userecordmanagement placeholder. Without them, the bare user-record code is
            ' returned.
            If allowedroles <> "" Then
                usrecmanagementwithrole = CodeActions("userecordmanagementwithroles")
                usrecmanagementwithrole = ReplacePseudoCode(usrecmanagementwithrole, "allowedroles", allowedroles, False, False)
                usrecmanagementwithrole = ReplacePseudoCode(usrecmanagementwithrole, "userecordmanagement", usrecmanagement, False, False)
            Else
                usrecmanagementwithrole = usrecmanagement
            End If
        End If
        Return usrecmanagementwithrole
    End Function

    ''' <summary>
    ''' Loads a saved project file and replaces the form's project state with its contents. If a
    ''' project with tables is already open, the user must confirm; any answer but Yes returns
    ''' False. A never-saved project is offered a Save As, while a previously saved one is silently
    ''' saved to its path. Returns True only after the whole load and the UI refresh complete.
    ''' </summary>
    Private Function OpenProjectObject(ByVal filepath As String) As Boolean
        Try
            If ActiveTables.Count > 0 Then
                If MsgBox("Are Your Sure You Want to Disconnect The Current Project", vbYesNoCancel) = MsgBoxResult.Yes Then
                    If Not IsProjectSavedFirstTime Then
                        Dim msgresult As DialogResult = MsgBox("Do You Want To Save Project ?", vbYesNoCancel, "Save Project")
                        If msgresult = DialogResult.Yes Then
                            If DailogSaveProject.ShowDialog() = DialogResult.OK Then
                                SaveProjectObject(DailogSaveProject.FileName)
                            End If
                        End If
                    Else
                        SaveProjectObject(ProjectObjectFilePath)
                    End If
                    ' The current tables and menus are cleared before the new file is read. A
                    ' later failure therefore leaves no project loaded rather than the previous
                    ' one.
                    ActiveTables.Clear()
                    ProjectMenuCollection.Clear()
                Else
                    Return False
                End If
            End If
            Using stream As FileStream = New FileStream(filepath, FileMode.Open)

                Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                ' A custom binder controls how type names in the file are mapped to types during
                ' deserialization.
                formatter.Binder = New KnownTypesBinder()
                ProjectObject = formatter.Deserialize(stream)
                stream.Close()

            End Using
            ' A file without a project version is refused, and the state cleared above stays
            ' cleared.
            If ProjectObject.SystemConfig.ProjectVersion Is Nothing Then
                MsgBox("This project was designed with old version of " & AppName & ". Application may fail to load." & vbNewLine & vbNewLine & "Application Cannot Continue", MsgBoxStyle.Critical, "Incompatible Project File")
                Return False
            End If
            SystemSampleCodesDirectory = ProjectObject.SystemSampleCodesDirectory
            SystemFrameworkDirectory = ProjectObject.SystemFrameworkDirectory
            ProjectDatabaseServer = ProjectObject.ProjectDatabaseServer
            ProjectDatabaseName = ProjectObject.ProjectDatabaseName
            ProjectDatabaseUser = ProjectObject.ProjectDatabaseUser
            ProjectDatabaseUserPassword = ProjectObject.ProjectDatabaseUserPassword
            ProjectDatabasePort = ProjectObject.ProjectDatabasePort
            ProjectLayouts = ProjectObject.ProjectLayouts
            ProjectName = ProjectObject.ProjectName
            ProjectDir = ProjectObject.ProjectDir
            ProjectDefaultPage = ProjectObject.ProjectDefaultPage
            LoginRegistrationConfig = ProjectObject.LoginRegistrationConfig
            ProjectUsersRoles = ProjectObject.ProjectUsersRoles
            ProjectDatabaseConnectionString = ProjectObject.ProjectDatabaseConnectionString
            SystemConfig = ProjectObject.SystemConfig

            If SystemConfig.DefaultLanguage Is Nothing Then
                SystemConfig.DefaultLanguage = "English"
            End If
            ' CodeLang must already be loaded, and the default language must exist in it;
            ' otherwise FirstOrDefault yields Nothing and reading Phrases throws into the Catch.
            AppLanguagePhrases = CodeLang.FirstOrDefault(Function(l) l.Name = SystemConfig.DefaultLanguage).Phrases
            SetDefaultLanguagePhrases()

            ' Settings missing from older project files get defaults here, so later code can rely
            ' on them being non-null.
            If SystemConfig.PublishProjectFilesList Is Nothing Then
                SystemConfig.PublishProjectFilesList = New List(Of ProjectFilePublish)
            End If

            If SystemConfig.DefaultPage Is Nothing Then
                SystemConfig.DefaultPage = "Home"
            End If
            If SystemConfig.PageEnconding Is Nothing Then
                SystemConfig.PageEnconding = "UTF-8"
            End If
            If SystemConfig.DatabaseCharSet Is Nothing Then
                SystemConfig.DatabaseCharSet = "utf8"
            End If

            ActiveTables = ProjectObject.ActiveTables
            ProjectMenuCollection = ProjectObject.ProjectMenuCollection
            ' A file without dashboard pages gets a single "Home" page, with its sections created
            ' by AddNewPageSections.
            If ProjectObject.DashboardPages Is Nothing Then
                DashboardPages = New List(Of DashboardPage)
                DashboardPages.Add(New DashboardPage("Home"))
                For Each pg As DashboardPage In DashboardPages
                    AddNewPageSections(pg)
                Next
            Else
                DashboardPages = ProjectObject.DashboardPages
            End If
            IndexPageSections = ProjectObject.indexPageSections
            IsProjectSavedFirstTime = True
            IsProjectSaved = True
            ' A freshly opened project is treated as saved but unpublished, so the tab handlers
            ' publish it before showing compiled output or files.
            IsProjectPublished = False
            ProjectObjectFilePath = filepath
            UpdateDatabaseTreeView()
            TabControlWholePage.SelectTab(0)
            ActionsAfterProjectloads()

            FlashFooterMsg("Project Opened Successfully")
            Me.Text = AppTitle & " - " & ProjectName & " [" & ProjectDir & "]"
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes a timestamped line to LastProjectPublishLogs.txt, appending by default or overwriting
    ''' when append is False. Any write error is swallowed, so logging never stops the caller.
    ''' </summary>
    Public Sub Writelog(txt As String, Optional append As Boolean = True)
        Try
            My.Computer.FileSystem.WriteAllText(Path.Combine(AppComponentRootDir, "LastProjectPublishLogs.txt"), Date.Now & vbTab & txt & vbNewLine, append)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Capitalizes the first character and lower-cases the rest, so "hELLO" becomes "Hello". Null
    ''' or empty input returns String.Empty.
    ''' </summary>
    Private Shared Function UppercaseFirst(value As String) As String
        ' Uppercase the first character in this string.
        If String.IsNullOrEmpty(value) Then
            Return String.Empty
        End If
        Return Char.ToUpper(value(0)) & value.Substring(1).ToLower()
    End Function

    ''' <summary>
    ''' Produces a class name from a table name by sanitizing it with "_" as the replacement and
    ''' then applying proper case to the lower-cased result. A sanitized name such as ORDERS becomes
    ''' Orders.
    ''' </summary>
    Public Function FormatClassName(tbname As String) As String
        Dim cname As String = AppFunc.SanitizeStringVariable(tbname, "_")
        Return StrConv(cname.ToLower(), VbStrConv.ProperCase)
    End Function

End Class
