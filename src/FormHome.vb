Imports System.IO, Newtonsoft.Json, System.Net, System.Runtime.Serialization.Formatters.Binary, FastColoredTextBoxNS.Language
Imports System.Collections.ObjectModel

Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnAddDashboard As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnRemoveDashboard As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelDashboardStatus As System.Windows.Forms.ToolStripLabel

    ''' <summary>
    ''' Compares the upper-cased DatabaseType against three names and falls back to MySqlDB for any
    ''' other value. For example, "sqlite" or "SQLite" both give SqliteDB, while "postgres" gives
    ''' MySqlDB, because the match is exact. Every call builds a new instance from the current
    ''' ConnectionString.
    ''' </summary>
    Public Function GetSelectedDatabase() As iDB
        If SystemConfig.DatabaseType.ToUpper() = "POSTGRE" Then
            Return New PostgreDB(SystemConfig.ConnectionString)
        ElseIf SystemConfig.DatabaseType.ToUpper() = "SQLITE" Then
            Return New SqliteDB(SystemConfig.ConnectionString)
        ElseIf SystemConfig.DatabaseType.ToUpper() = "MSSQL" Then
            Return New MSSqlDB(SystemConfig.ConnectionString)
        Else
            Return New MySqlDB(SystemConfig.ConnectionString)
        End If
    End Function
    ''' <summary>
    ''' Reads the installed WebBrowser control's major version, maps it to a DWORD, and writes that
    ''' DWORD under HKEY_CURRENT_USER plus BrowserKeyPath. The value is named after this process's
    ''' executable. RemoveBrowerKey deletes the same value name.
    ''' </summary>
    Private Sub CreateBrowserKey(Optional IgnoreIDocDirective As Boolean = False)
        'First get the registry folder of our current application
        Dim FOLDER_ROOT As String = Microsoft.Win32.Registry.CurrentUser.ToString
        Dim APP_NAME As String = My.Application.Info.AssemblyName & ".exe"
        ' The control is created only to read its Version and is disposed at once.
        Dim Wb As New System.Windows.Forms.WebBrowser
        Dim WbMajor As Integer = Wb.Version.Major
        Wb.Dispose()
        Dim IEVersion As Integer

        'The following code will bring the best version of browser that is located in the machine.
        'For example, if the machine has Internet Explorer 10 but the page only contains
        'HTML 4.0 code, the browser will still use Internet Explorer 10 for better 
        'performance. 
        Select Case WbMajor
            ' For each supported version, the flag picks the second value of the pair. For
            ' example, a version 11 control gives 11001 with the flag and 11000 without it.
            Case 8 : If IgnoreIDocDirective = True Then IEVersion = 8888 Else IEVersion = 8000
            Case 9 : If IgnoreIDocDirective = True Then IEVersion = 9999 Else IEVersion = 9000
            Case 10 : If IgnoreIDocDirective = True Then IEVersion = 10001 Else IEVersion = 10000
            Case 11 : If IgnoreIDocDirective = True Then IEVersion = 11001 Else IEVersion = 11000
            ' Any major version outside 8 to 11 leaves the method before the registry is touched,
            ' so nothing is written.
            Case Else : Exit Sub
        End Select

        ' BrowserKeyPath is joined without a separator, so it must begin with one. RemoveBrowerKey
        ' relies on this when it drops the first character to make the path relative to
        ' CurrentUser.
        FOLDER_ROOT += BrowserKeyPath
        Microsoft.Win32.Registry.SetValue(FOLDER_ROOT, Diagnostics.Process.GetCurrentProcess.ProcessName & ".exe", IEVersion, Microsoft.Win32.RegistryValueKind.DWord)
    End Sub

    Private Sub RemoveBrowerKey()
        ' Substring(1) removes the leading separator that CreateBrowserKey needs. Passing False to
        ' DeleteValue means a value that is already absent raises no error.
        Using currentUserKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(BrowserKeyPath.Substring(1), True)
            Dim AppName As String = Diagnostics.Process.GetCurrentProcess.ProcessName & ".exe"
            currentUserKey.DeleteValue(AppName, False)
        End Using
    End Sub

    ''' <summary>
    ''' The toolbar button and the New Project menu item share this handler.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click, NewProjectToolStripMenuItem.Click
        FormNewProject.ShowDialog()
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        FormConfigureRegistrationLogin.ShowDialog()
    End Sub

    ''' <summary>
    ''' Permissions depend on login settings. Until those are configured, the login configuration
    ''' dialog opens instead.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        If LoginRegistrationConfig.isConfigured = True Then
            FormManagePermissions.ShowDialog()
        Else
            MsgBox("Please Configure Login Before You SetUp System Permission And Role Access", MsgBoxStyle.Information)
            FormConfigureRegistrationLogin.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' A project that has never been saved and has tables gets a save prompt. Choosing Yes with a
    ''' failed save, or choosing Cancel, keeps the form open. Choosing No, or closing the file
    ''' dialog without OK, lets the form close unsaved. Any exception is swallowed, so closing
    ''' always proceeds.
    ''' </summary>
    Private Sub FormHome_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            If IsProjectSavedFirstTime = False And ActiveTables.Count > 0 Then
                Dim action As DialogResult = MsgBox("Save Project Before Closing ?", MsgBoxStyle.YesNoCancel, "Save Project")
                If action = DialogResult.Yes Then
                    If DailogSaveProject.ShowDialog = DialogResult.OK Then
                        If Not SaveProjectObject(DailogSaveProject.FileName) Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                ElseIf action = DialogResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                ' This branch runs both for a project saved before and for a never-saved project
                ' with no tables. Either way it writes to whatever ProjectObjectFilePath holds.
                SaveProjectObject(ProjectObjectFilePath)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Startup order matters. Settings load first because SaveAppSettings and SetAppTheme read
    ''' them. Component folders are checked before SetCodeStructures, which sets the directories
    ''' that ResetProjectCodes and the template scan use. The licence check can end the app before
    ''' any UI setup. SystemConfig is built before SetAppTheme and before a project from the command
    ''' line is opened.
    ''' </summary>
    Private Sub FormHome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cursor = Cursors.AppStarting
        AppSettings = New SystemDefaultSettings
        ' The settings file lives in the all-users application data folder, so every account on
        ' the machine shares one copy.
        AppSettingPath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, "PHPVueRadDefaultSettings.bin")
        If File.Exists(AppSettingPath) Then
            Using stream As Stream = New FileStream(AppSettingPath, FileMode.Open)
                Dim formatter As New BinaryFormatter()
                formatter.Binder = New KnownTypesBinder()
                AppSettings = CType(formatter.Deserialize(stream), SystemDefaultSettings)
                stream.Close()
            End Using
        Else
            ' When no settings file exists, the defaults are written at once, so the next start
            ' takes the deserialize branch. AppSettingPath is already set by this point, which
            ' SaveAppSettings needs.
            AppSettings = New SystemDefaultSettings
            SaveAppSettings()
        End If
        ' Both animation name arrays are sorted in place, so later readers see them in
        ' alphabetical order.
        Array.Sort(PageEnterAnimateNames)
        Array.Sort(PageLeaveAnimateNames)
        Text = "PHPRad Studio " & AppVersion

        AppComponentRootDir = Path.Combine(Application.StartupPath, "Components\")
        ' Everything after this point reads from the Components folder. If it is absent, the form
        ' closes and the rest of Load is skipped.
        If Not My.Computer.FileSystem.DirectoryExists(AppComponentRootDir) Then
            MsgBox("Missing Required Components. Please make sure that the directory '" & AppComponentRootDir & "' Exist or Readable." & vbNewLine & vbNewLine & "For More Information Visit https://studio-tools.example/info/missingcomponents" & vbNewLine & vbNewLine & "Application Cannot Continue", MsgBoxStyle.Critical, "Missing Dependencies")
            Close()
            Exit Sub
        End If
        ' SetCodeStructures must run before ResetProjectCodes, because it assigns
        ' SystemFrameworkDirectory and SystemTemplateDirectory, which ResetProjectCodes reads.
        SetCodeStructures()
        ResetProjectCodes()

        Dim AppLicenceDir As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, "licence")
        ' The licence file name is the MD5 of the machine name. Each machine therefore gets its
        ' own file in the shared licence folder.
        AppLicencePath = Path.Combine(AppLicenceDir, AppFunc.md5(My.Computer.Name) & ".bin")

        If Not My.Computer.FileSystem.DirectoryExists(AppLicenceDir) Then
            My.Computer.FileSystem.CreateDirectory(AppLicenceDir)
        End If
        ' CheckTrialPeriod sets CloseApp when it fails, and that failure ends the application
        ' here.
        CheckAppActivated()
        If CloseApp Then
            System.Windows.Forms.Application.Exit()
            Exit Sub
        End If
        ' This call passes no flag, so the non-flag value of each pair is written.
        CreateBrowserKey()

        Dim ProjectBackupDir = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "PHPRad Projects")
        ' A failure to create the backup folder is ignored. Both file dialogs still start in it.
        Try
            If Not My.Computer.FileSystem.DirectoryExists(ProjectBackupDir) Then
                My.Computer.FileSystem.CreateDirectory(ProjectBackupDir)
            End If
        Catch ex As Exception

        End Try

        Control.CheckForIllegalCrossThreadCalls = False

        '-------project loading dailog
        Dim FilterString = "Project File | *." & ProjectFileExtention
        ' Both dialogs share one filter built from ProjectFileExtention, and only filter index 1
        ' exists.
        DailogSaveProject.Filter = FilterString
        DailogSaveProject.FilterIndex = 1
        DailogSaveProject.InitialDirectory = ProjectBackupDir

        DailogOpenProject.Filter = FilterString
        DailogOpenProject.FilterIndex = 1
        DailogOpenProject.InitialDirectory = ProjectBackupDir

        ' SystemConfig is recreated here. GetSelectedDatabase, SetAppTheme and OpenProjectObject
        ' below all read it, so this line must run before them.
        SystemConfig = New SystemConfigurationSettings() With {.UserCssHelperCode = CodeSys.Item("defaultpagecss")}
        SystemConfig.SelectedMenuStyle.SetMenu(AppSettings.MenuStyle)
        SetProjectIconStructure()

        SetProjectLanguageStructure()
        'Set Project Default Theme
        SetAppTheme()
        ' Only the first argument is considered. Its path is lower-cased before the EndsWith test,
        ' so a path in any case matches only when ProjectFileExtention is written in lower case.
        If My.Application.CommandLineArgs.Count > 0 Then
            Dim ProjectFilePath As String = My.Application.CommandLineArgs.Item(0)
            If ProjectFilePath.ToLower.EndsWith(ProjectFileExtention) Then
                OpenProjectObject(ProjectFilePath)
            End If
        End If

        ' With ObjectForScripting set, script in the icon page can call the public members of
        ' FormPickIcon through window.external.
        FormPickIcon.WebBrowser1.ObjectForScripting = FormPickIcon

        '-------------
        PageViewEditorBrowser.ObjectForScripting = Me
        WinCodeEditor = New FormCodeEditor

        ' Both browsers load the same editor page. SetTheme, SetPageViewCode and GetPageViewCode
        ' invoke functions in that page, so they only work once navigation has completed.
        Dim editirI As String = Path.Combine(SystemSampleCodesDirectory, "samplehtml", "ace-editor", "editor.html")
        WinCodeEditor.WebBrowser1.Navigate(editirI)
        PageViewEditorBrowser.Navigate(editirI)
        ' Each item's text is a theme name. ThemeToolStripMenuItem_DropDownItemClicked passes the
        ' clicked text straight to SetTheme.
        For Each tname As String In EditorThemes
            ThemeToolStripMenuItem.DropDownItems.Add(tname)
        Next

        ' Each subfolder of templates is one template, and each file in its themes subfolder adds
        ' one entry at the same index to ThemeList, the combo box and AppThemeList. For example,
        ' templates\x\themes\a.css becomes "x - a.css".
        Dim TemplateDirectories As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetDirectories(SystemTemplateDirectory & "templates")
        FormProjectTheme.ComboBoxThemeSelect.Items.Clear()
        AppThemeList.Clear()
        For Each tempdir In TemplateDirectories
            ' FileInfo is used on a directory path only to take its last segment as the template
            ' name.
            Dim Fi As New System.IO.FileInfo(tempdir)
            'for all theme in the theme folder
            Dim Themefiles As ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(tempdir & "\themes")
            For Each thds In Themefiles
                Dim tFi As New System.IO.FileInfo(thds)
                Dim TemplateInfo As TemplateDirInfo = New TemplateDirInfo(tempdir, tFi.FullName)
                FormProjectTheme.ThemeList.Add(TemplateInfo)
                FormProjectTheme.ComboBoxThemeSelect.Items.Add(Fi.Name & " - " & tFi.Name)
                AppThemeList.Add(tFi.Name)
            Next
        Next
        FormProjectTheme.WebBrowser1.Navigate(SystemSampleCodesDirectory & "samplehtml\listpage.html")
        ' The update check runs only when the PromptNewUpdate user setting is on.
        If My.Settings.PromptNewUpdate Then
            CheckAppUpdate()
        End If
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Always uses the bootswatches template and picks the theme file named by
    ''' AppSettings.DefaultAppTheme.
    ''' </summary>
    Sub SetAppTheme()
        Dim TemplateDir As String = SystemTemplateDirectory & "templates\bootswatches"
        SystemConfig.TemplateInfo = New TemplateDirInfo(TemplateDir, TemplateDir & "\themes\" & AppSettings.DefaultAppTheme)
    End Sub

    ''' <summary>
    ''' FileMode.Create overwrites any existing file. Errors are shown in a message box instead of
    ''' being raised to the caller.
    ''' </summary>
    Public Sub SaveAppSettings()
        Try
            Dim stream As Stream = New FileStream(AppSettingPath, FileMode.Create, FileAccess.Write, FileShare.None)
            Dim formatter As BinaryFormatter = New BinaryFormatter
            formatter.Serialize(stream, AppSettings)
            stream.Close()
        Catch ex As Exception
            MsgBox("Error Saving Application Settings. Error Message: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Calls the setTheme function inside the editor page. With no argument, the page gets
    ''' "monokai".
    ''' </summary>
    Public Sub SetTheme(Optional theme As String = "monokai")
        PageViewEditorBrowser.Document.InvokeScript("setTheme", New String() {theme})
    End Sub

    Public Sub SetLanguage(Optional lang As String = "php")
    End Sub

    ''' <summary>
    ''' The clicked item's text is stored in My.Settings before it is applied, so SetTheme receives
    ''' the stored value.
    ''' </summary>
    Private Sub ThemeToolStripMenuItem_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ThemeToolStripMenuItem.DropDownItemClicked
        Dim selectdTheme As String = e.ClickedItem.Text
        My.Settings.SelectedEditorTheme = selectdTheme
        SetTheme(My.Settings.SelectedEditorTheme)
    End Sub

    Public Sub SetPageViewCode(EditorCode As String)
        PageViewEditorBrowser.Document.InvokeScript("setText", New String() {EditorCode})
    End Sub

    ''' <summary>
    ''' Returns whatever the page's getText function returns.
    ''' </summary>
    Public Function GetPageViewCode() As String
        Return PageViewEditorBrowser.Document.InvokeScript("getText")
    End Function

    ''' <summary>
    ''' A missing licence file counts as inactive. The decrypted content must equal "Active"
    ''' exactly, case included, or the trial check runs. Errors here only show a message and do not
    ''' set CloseApp.
    ''' </summary>
    Private Sub CheckAppActivated()
        Try
            Dim licencestatus As String = "inactive"
            Dim Licencepath As String = AppLicencePath
            If My.Computer.FileSystem.FileExists(Licencepath) Then
                licencestatus = My.Computer.FileSystem.ReadAllText(Licencepath)
                licencestatus = AppFunc.AES_Decrypt(licencestatus, "LICENCE_FILE_KEY_PLACEHOLDER")
            End If
            If licencestatus <> "Active" Then
                CheckTrialPeriod()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The encrypted first-run time is stored under an HKEY_CURRENT_USER key, with a value name
    ''' that is also the MD5 of the machine name. On the first run it is written and the trial
    ''' dialog shown. On later runs the days left are computed from it.
    ''' </summary>
    Private Sub CheckTrialPeriod()
        Try
            Dim ComputerName As String = AppFunc.md5(My.Computer.Name)
            Dim ComputerTime As DateTime
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ComputerName, ComputerName, Nothing) IsNot Nothing Then
                Dim timeCode As String = AppFunc.AES_Decrypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & ComputerName, ComputerName, Nothing), "TRIAL_KEY_PLACEHOLDER")
                ' Date.Parse reads the text that DateTime.Now.ToString wrote. A change of culture
                ' in between can make parsing fail, which lands in the Catch and sets CloseApp.
                ComputerTime = Date.Parse(timeCode)

                Dim AppInstalledDate As DateTime = System.IO.Directory.GetCreationTime(Application.StartupPath)
                ' This branch is taken when the current time is on or after the creation time of
                ' the startup folder. An earlier clock means it has been set back, and the form
                ' closes.
                If DateTime.Compare(DateTime.Now, AppInstalledDate) >= 0 Then

                    Dim SystemTime As DateTime = DateTime.Now
                    ' TimeSpan.Days counts only whole days, so 2 days and 23 hours counts as 2. If
                    ' TrialMaxPeriod were 14 and 20 days had passed, 14 - 20 = -6, which is
                    ' clamped to 0.
                    Dim dayDifference As TimeSpan = SystemTime - ComputerTime
                    TrialDaysRem = TrialMaxPeriod - dayDifference.Days
                    If (TrialDaysRem <= 0) Then
                        TrialDaysRem = 0
                    End If
                    FormTrialExpired.ShowDialog()
                Else
                    '------System Clock is Set Back     
                    MsgBox("System Clock Information has been changed. Please Contact Our Support https://studio-tools.example", MsgBoxStyle.Critical, "PHPRad trial software cannot continue")
                    Me.Close()
                End If
            Else
                Dim closingCode As String = AppFunc.AES_Encrypt(DateTime.Now.ToString(), "TRIAL_KEY_PLACEHOLDER")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & ComputerName, ComputerName, closingCode)
                FormTrialExpired.ShowDialog()
            End If
        Catch ex As Exception
            MsgBox("Something went wrong. Please Visit https://studio-tools.example for more info" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Trial Software Failed to Start")
            ' FormHome_Load checks this flag right after CheckAppActivated and exits the
            ' application.
            CloseApp = True
        End Try
    End Sub

    ''' <summary>
    ''' The request path carries the app version and the machine's MAC address. The handler is
    ''' attached before the async download starts and removes itself when it finishes, so repeated
    ''' checks do not stack handlers on wc.
    ''' </summary>
    Private Sub CheckAppUpdate()
        Try
            Dim webserviceaddress = PHPRadSiteAddr & "info/checkappupdate/" & AppVersion & "/" & AppFunc.GetMacAddress()
            Dim wsuri As New Uri(webserviceaddress)
            AddHandler wc.DownloadStringCompleted, AddressOf DownloadAppUpdateCompletedHander
            wc.DownloadStringAsync(wsuri)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub DownloadAppUpdateCompletedHander(ByVal sender As Object, ByVal e As System.Net.DownloadStringCompletedEventArgs)
        Try
            ' e.Result is read only when the download was neither cancelled nor failed, because
            ' reading it in those cases throws.
            If Not ((e.Cancelled) OrElse (Not (e.Error Is Nothing))) Then
                Dim resp = e.Result
                If (Not (resp = "")) Then
                    ' The response body is used directly as the address for the update form's
                    ' browser. An empty response does nothing.
                    FormShowNewAppUpdate.WebBrowser1.Navigate(resp)
                End If
            End If
            ' The handler is detached whatever the outcome, so a later CheckAppUpdate attaches it
            ' once again.
            RemoveHandler wc.DownloadStringCompleted, AddressOf DownloadAppUpdateCompletedHander
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetCodeStructures()
        Try
            ' These directory globals are assigned before anything that reads them, including the
            ' optionlist scan below and ResetProjectCodes.
            SystemSampleCodesDirectory = Path.Combine(AppComponentRootDir, "syscodes\")
            SystemComponentDirectory = AppComponentRootDir & "\Bootstrap-4\"
            SystemFrameworkDirectory = Path.Combine(SystemComponentDirectory, "systemframework\")
            SystemFramework_libDirectory = Path.Combine(SystemComponentDirectory, "systemframework_libs\")
            SystemTemplateDirectory = Path.Combine(SystemComponentDirectory, "systemtemplates\")
            SetProjectViewStructure("material")
            SetProjectActionStructure("pageactionsdetails")
            SetProjectCodeSysStructure("syscodes")

            QuickControleOptionDatasourc.Clear()
            ' Each file in optionlist adds one entry. ".json" is removed and the rest is
            ' proper-cased, so "country list.json" becomes "Country List".
            For Each jsfi As String In My.Computer.FileSystem.GetFiles(SystemSampleCodesDirectory & "optionlist").ToList()
                Dim Fi As New System.IO.FileInfo(jsfi)
                QuickControleOptionDatasourc.Add(StrConv(Fi.Name.Replace(".json", ""), VbStrConv.ProperCase))
            Next

        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every layout file whose name contains "layout" in any case, lists the menu style and
    ''' login design folder names, and caches framework source files in globals. A read failure
    ''' skips the remaining reads and is logged. Values already assigned stay in place.
    ''' </summary>
    Private Sub ResetProjectCodes()
        Try
            Dim LayoutCodes As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(SystemFrameworkDirectory & LayoutDir)
            ProjectLayoutCodes.Clear()
            For Each lfiles In LayoutCodes
                Dim Fi As New System.IO.FileInfo(lfiles)
                If Fi.Name.ToLower.Contains("layout") Then
                    ProjectLayoutCodes.Add(New ProjectLayoutCode(Fi.Name, My.Computer.FileSystem.ReadAllText(lfiles)))
                End If
            Next
            MenuStylesList.Clear()
            FormDesignList.Clear()
            For Each tempdir In My.Computer.FileSystem.GetDirectories(Path.Combine(SystemTemplateDirectory, "menustyles\")).ToList()
                Dim Fi As New System.IO.DirectoryInfo(tempdir)
                MenuStylesList.Add(Fi.Name)
            Next
            ' Ordinal sorting puts upper-case names before lower-case ones. FormDesignList is left
            ' in enumeration order.
            MenuStylesList.Sort(StringComparer.Ordinal)
            For Each tempdir In My.Computer.FileSystem.GetDirectories(Path.Combine(SystemTemplateDirectory, "loginformdesign\")).ToList()
                Dim Fi As New System.IO.DirectoryInfo(tempdir)
                FormDesignList.Add(Fi.Name)
            Next
            VueScriptCode = My.Computer.FileSystem.ReadAllText(Path.Combine(SystemFrameworkDirectory & JsDir, "vue-script.js"))
            CustomCssHelperCode = My.Computer.FileSystem.ReadAllText(Path.Combine(SystemFrameworkDirectory & CssDir, "custom-style.css"))
            HtmlHelperCode = My.Computer.FileSystem.ReadAllText(SystemFrameworkDirectory & HelperDir & "Html.php")
            AppFooterTemplate = My.Computer.FileSystem.ReadAllText(SystemFrameworkDirectory & ViewPagesDir & "components/appfooter.php")
            AppHeaderTemplate = My.Computer.FileSystem.ReadAllText(SystemFrameworkDirectory & ViewPagesDir & "components/appheader.php")
            UtilComponentTemplate = My.Computer.FileSystem.ReadAllText(SystemFrameworkDirectory & ViewPagesDir & "components/utils.php")
            ResourceAccessLevelCode = My.Computer.FileSystem.ReadAllText(SystemFrameworkDirectory & LibsDir & "PageAccessManager.php")
            ProjectConfigCode = My.Computer.FileSystem.ReadAllText(SystemFrameworkDirectory & "config.php")
            ProjectSystemControllerCode = My.Computer.FileSystem.ReadAllText(SystemFrameworkDirectory & "system/BaseController.php")
        Catch ex As Exception
            Writelog("ReloadProjectCodes : " & ex.Message, True)
        End Try
    End Sub

    Private Sub ActionsAfterProjectloads()
        SetDesignerComponents()
        SetProjectIconStructure()
        Writelog("<!--- Project Publish Infomation: Any Error Msg During Project publishing  Will Be Logged Here --- >", False)
    End Sub

    ''' <summary>
    ''' Rebuilds a new project's defaults: two roles, two layouts, a menu with a single Home entry,
    ''' and the English phrases. It then refreshes the database tree and resets the UI. Any failure
    ''' is logged, and the steps after it are skipped.
    ''' </summary>
    Private Sub ResetProjectObjects()
        Try
            ProjectUsersRoles.Clear()
            AppendNewUserRoles("Administrator", True)
            AppendNewUserRoles("User", True)
            '-----------ProjectLayout
            ProjectLayouts.Clear()
            AddNewCodeLayout("default_layout.php")
            AddNewCodeLayout("main_layout.php")
            '-------Menu-----
            ProjectMenuCollection.Clear()
            ProjectMenuList.Clear()
            Dim hmenu As New ProjectMenu("home", "Home")
            ProjectMenuList.Add(hmenu)
            ListProjectMenu()
            ProjectMenuCollection.Add(New ProjectMenuObject("Navbar Top Left", ProjectMenuList, True))
            ProjectMenuCollection.Add(New ProjectMenuObject("Navbar Side Left", ProjectMenuList, True))
            ProjectMenuCollection.Add(New ProjectMenuObject("Navbar Top Left", New List(Of ProjectMenu), False))
            ProjectMenuCollection.Add(New ProjectMenuObject("Navbar Top Right", New List(Of ProjectMenu), True))
            '-----------------------Set ProjectLanguage------------------
            AppLanguagePhrases = CodeLang.Where(Function(x) (x.ID.ToUpper = "EN")).FirstOrDefault.Phrases
            UpdateDatabaseTreeView()
            ' Selects the first child of the first root node, so the tree must have at least one
            ' root with a child.
            DatabaseTreeView.SelectedNode = DatabaseTreeView.Nodes(0).Nodes(0)
            FlashFooterMsg("Project Connected Successfully")
            TabControlWholePage.SelectTab(0)

            DailogSaveProject.FileName = ProjectName & ".ppm"
        Catch ex As Exception
            Writelog("ResetProjectObjects : " & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Removes whitespace-only lines, then lets FCTxtbox re-indent the text as XML and returns its
    ''' content. If anything fails, the string with blank lines removed is returned without
    ''' indentation.
    ''' </summary>
    Public Function IndentXML(str As String) As String
        Try
            ' In Multiline mode, ^\s+$ matches a line made only of whitespace. Trailing line
            ' breaks are removed too, so "<a>\n   \n<b/></a>" becomes "<a>\n<b/></a>".
            str = System.Text.RegularExpressions.Regex.Replace(str, "^\s+$[\r\n]*", String.Empty, System.Text.RegularExpressions.RegexOptions.Multiline)
            FCTxtbox.AutoIndent = True
            FCTxtbox.Language = FastColoredTextBoxNS.Language.XML
            FCTxtbox.AutoIndentExistingLines = True
            FCTxtbox.Text = str
            FCTxtbox.SelectAll()
            FCTxtbox.DoAutoIndent()
            Return FCTxtbox.Text
        Catch ex As Exception

        End Try
        Return str
    End Function

    ''' <summary>
    ''' Replaces any existing sections on the page with a single header section. That section holds
    ''' one column containing a Header component, whose text is the dashboard title phrase.
    ''' </summary>
    Public Sub AddNewPageSections(ByRef dashpage As DashboardPage)
        dashpage.PageSection = New List(Of PageSectionsComponents)
        Dim Sec As New PageSectionsComponents() With {.SectionClass = PageHeaderClass}
        dashpage.PageSection.Add(Sec)

        Dim SectionColumn As New SectionsColumnsComponents
        ' The column width is set to an empty string.
        SectionColumn.ColumnWidth = ""

        Dim HeaderElement As New HeaderElementComponent("")
        HeaderElement.Text = GetPhraseText("TXT_dashboard_title")
        Dim HeaderComponent As New DashboardComponents(HeaderElement, "Header")
        SectionColumn.Components.Add(HeaderComponent)

        dashpage.PageSection.First.Components.Add(SectionColumn)
    End Sub


End Class
