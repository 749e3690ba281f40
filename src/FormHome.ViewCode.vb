' Generates the view files of the output project and builds the Vue route and component-file lists
' that go with them. SaveAllViewCode clears the shared string accumulators, writes the login/index
' pages when login is configured, then turns each generated table's action pages and each
' dashboard page into a PHP file under ProjectDir & ViewPagesDir. Each page goes through the same
' path: a template from CodeViews or CodeSys, pseudo-code markers filled by ReplacePseudoCode,
' icon and language markers replaced, and the markup before "<script>" re-indented by IndentXML.
' Errors around file writes are mostly caught and sent to SetPublishLog, so one failed page does
' not stop the others. SetProjectSystemController separately fills the auth-exclusion list into
' the system controller code.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.Web
Imports FastColoredTextBoxNS
Imports MySql.Data.MySqlClient
Imports Npgsql

Imports System.IO
Imports System.Data.SqlClient
Imports System.Resources

Partial Public Class FormHome
    Inherits Form

    ''' <summary>
    ''' Clears and rebuilds AllVueRouterStatement and AllVueComponentFilename on every run, writing
    ''' the project's view files as it goes, and finally fills the page menu marker in
    ''' AppHeaderTemplate.
    ''' </summary>
    Private Sub SaveAllViewCode()
        ' The accumulators are reset first because everything below appends to them with +=, so a
        ' second run would otherwise list each route and file twice.
        AllVueRouterStatement = ""
        AllVueComponentTemplateStatement = ""
        AllVueComponentFilename = ""
        ' With login configured, the index folder holds the login page and the default route uses
        ' the login-home component; otherwise only a plain empty-path route to the default page is
        ' added.
        If LoginRegistrationConfig.isConfigured Then
            'Write the login form design stylesheet to project layout
            Dim layoutdesign As String = LoginRegistrationConfig.FormDesignStyle
            Dim IndexTemplateFilePath As String = IO.Path.Combine(AppComponentRootDir, "systemtemplates\loginformdesign\" & layoutdesign & "\index.php")
            Try
                ' The CSS file is looked up beside the selected design's index.php, before the
                ' fallback to the Default design below, so a missing design simply leaves
                ' layoutcss unfilled.
                Dim cssfile As String = IndexTemplateFilePath.Replace("index.php", "css.css")
                If My.Computer.FileSystem.FileExists(cssfile) Then
                    ' If no layout code is named "layoutcss", Find returns Nothing and the
                    ' resulting exception is swallowed by the empty Catch, so the build goes on
                    ' without the stylesheet.
                    Dim lytcode As ProjectLayoutCode = ProjectLayoutCodes.Find(Function(p) p.Name = "layoutcss")
                    lytcode.Code = ReplacePseudoCode(lytcode.Code, "layoutcss", My.Computer.FileSystem.ReadAllText(cssfile), False, False)
                End If
            Catch ex As Exception

            End Try
            Try
                If layoutdesign = "" Or Not My.Computer.FileSystem.FileExists(IndexTemplateFilePath) Then
                    IndexTemplateFilePath = IO.Path.Combine(AppComponentRootDir, "systemtemplates\loginformdesign\Default\index.php")
                End If
            Catch ex As Exception

            End Try


            ' The login panel starts from the loginpagepanel view, and each optional control is
            ' filled into its marker only when that option is enabled.
            Dim PageInclude As String = CodeViews.Item("loginpagepanel")
            If LoginRegistrationConfig.AllowUserToRegister Then
                PageInclude = ReplacePseudoCode(PageInclude, "userregisterbutton", CodeViews.Item("userregisterbutton"), False, False)
            End If
            If LoginRegistrationConfig.PasswordReset Then
                PageInclude = ReplacePseudoCode(PageInclude, "passwordresetbtn", CodeViews.Item("passwordresetbtn"), False, False)
            End If
            If LoginRegistrationConfig.RemeberMe Then
                PageInclude = ReplacePseudoCode(PageInclude, "remembermebtn", CodeViews.Item("remembermebtn"), False, False)
            End If
            ' The placeholder mentions email only when an EmailField is set, e.g. AuthMethod
            ' "Email Only" with an empty EmailField falls through to "Username".
            If LoginRegistrationConfig.AuthMethod = "Username Or Email" And LoginRegistrationConfig.EmailField <> "" Then
                PageInclude = ReplacePseudoCode(PageInclude, "usernameplaceholdertext", SetDefaultHtmlTranslation("placeholder_username", "Username Or Email", "login"), False, False)

            ElseIf LoginRegistrationConfig.AuthMethod = "Email Only" And LoginRegistrationConfig.EmailField <> "" Then
                PageInclude = ReplacePseudoCode(PageInclude, "usernameplaceholdertext", SetDefaultHtmlTranslation("placeholder_username", "Email", "login"), False, False)

            Else
                PageInclude = ReplacePseudoCode(PageInclude, "usernameplaceholdertext", SetDefaultHtmlTranslation("placeholder_username", "Username", "login"), False, False)

            End If
            ' The PHP open and close tags are added through markers, so the template text itself
            ' carries no literal PHP tags.
            PageInclude = ReplacePseudoCode(PageInclude, "phpopentag", "<?php", False, False)
            PageInclude = ReplacePseudoCode(PageInclude, "phpclosetag", "?>", False, False)
            PageInclude = ReplacePagePseudoIcons(PageInclude)
            ' This runs after every fill above, so only text that regReplacePseudoCode still
            ' matches, such as the markers of disabled controls, is deleted.
            PageInclude = regReplacePseudoCode.Replace(PageInclude, "")
            Try
                ' A failure to create the folder is only logged; the write into it further down is
                ' guarded by its own Try.
                If Not My.Computer.FileSystem.DirectoryExists(ProjectDir & ViewPagesDir & "index") Then
                    My.Computer.FileSystem.CreateDirectory(ProjectDir & ViewPagesDir & "index")
                End If
            Catch ex As Exception
                SetPublishLog(ex.StackTrace)
            End Try
            ' The login panel is nested twice: into the index page sections, and those into the
            ' indexcomponent view, at each [--pageincludeview--] marker.
            Dim PageSections As String = SetPageComponent(IndexPageSections)
            PageSections = PageSections.Replace("[--pageincludeview--]", PageInclude)
            PageSections = ReplacePagePseudoIcons(PageSections)
            Dim indexcode As String = CodeViews.Item("indexcomponent")
            indexcode = indexcode.Replace("[--pageincludeview--]", PageSections)
            indexcode = ReplacePagePseudoIcons(indexcode)
            indexcode = ReplacePagePseudoHTMLLanguage(indexcode, True)
            ' The page is split at the first "<script>": everything before it is the template,
            ' everything from it onward is the script.
            Dim indextemplateeCode As String = indexcode.Substring(0, indexcode.IndexOf("<script>"))
            Dim indexscriptCode As String = indexcode.Substring(indexcode.IndexOf("<script>"))

            ' Only the template part is re-indented as XML and the script is appended unchanged;
            ' if the page begins with "<script>", the template part is empty and the text is kept
            ' as it is.
            If indextemplateeCode <> "" And indexscriptCode <> "" Then
                indexcode = IndentXML(indextemplateeCode) & indexscriptCode
            End If
            Try
                WriteProjectFile(ProjectDir & ViewPagesDir & "index\index.php", indexcode)
            Catch ex As Exception
                SetPublishLog(ex.StackTrace)
            End Try
            ' register.php is listed here in every login build because it is written later from
            ' the table loop, by the action page named userregister.
            AllVueComponentFilename += "'index/index.php'," & vbCrLf
            AllVueComponentFilename += "'index/register.php'," & vbCrLf

            Dim vueroute As String
            vueroute = CodeViews.Item("VueLoginHomeDefaultComponent")
            ' For a DefaultPage of "Dashboard", compname becomes "dashboard" and comptag
            ' "Dashboard".
            vueroute = ReplacePseudoCode(vueroute, "compname", SystemConfig.DefaultPage.ToLower(), False, False)
            vueroute = ReplacePseudoCode(vueroute, "comptag", SystemConfig.DefaultPage, False, False)

            AllVueRouterStatement += vueroute
            Dim usertable As DBTable
            ' The login table is matched by exact name against LoginRegistrationConfig.LoginTable.
            usertable = ActiveTables.FirstOrDefault(Function(p) p.Name = LoginRegistrationConfig.LoginTable)

            Dim LoginPAge As ActionPage = usertable.ActionPages.FirstOrDefault(Function(p) p.Name.ToLower = "index")
            Dim RegisterPage As ActionPage = usertable.ActionPages.FirstOrDefault(Function(p) p.Name.ToLower = "register")
            Dim DefaultUserPKField As String = usertable.PrimaryKey
            If DefaultUserPKField = "" Then
                DefaultUserPKField = LoginRegistrationConfig.UserIDField
            End If

            Try
                If Not Directory.Exists(IO.Path.Combine(ProjectDir, ViewPagesDir, "passwordmanager")) Then
                    Directory.CreateDirectory(IO.Path.Combine(ProjectDir, ViewPagesDir, "passwordmanager"))
                End If
                If Not File.Exists(IO.Path.Combine(ProjectDir, ViewPagesDir, "passwordmanager", "index.php")) Then
                    Dim passwordpath As String = IO.Path.Combine(SystemComponentDirectory, "systemtemplates\passwordmanager\")
                    For Each filepath As String In My.Computer.FileSystem.GetFiles(passwordpath)
                        Dim code As String = My.Computer.FileSystem.ReadAllText(filepath)
                        code = ReplacePagePseudoHTMLLanguage(code, True)
                        code = ReplacePagePseudoIcons(code)
                        Dim ffile As New IO.FileInfo(filepath)
                        Dim dst As String = IO.Path.Combine(ProjectDir, ViewPagesDir, "passwordmanager\" & ffile.Name)
                        WriteProjectFile(dst, code)
                    Next
                End If
                ' The same rule applies to the index page templates: their presence is tested only
                ' by emailverification.php.
                If Not File.Exists(IO.Path.Combine(ProjectDir, ViewPagesDir, "index", "emailverification.php")) Then
                    Dim templatepath As String = IO.Path.Combine(SystemComponentDirectory, "systemtemplates\indexpages\")
                    For Each filepath As String In My.Computer.FileSystem.GetFiles(templatepath)
                        Dim code As String = My.Computer.FileSystem.ReadAllText(filepath)
                        code = ReplacePagePseudoHTMLLanguage(code, True)
                        code = ReplacePagePseudoIcons(code)
                        Dim ffile As New IO.FileInfo(filepath)
                        Dim dst As String = IO.Path.Combine(ProjectDir, ViewPagesDir, "index\" & ffile.Name)
                        WriteProjectFile(dst, code)
                    Next
                End If
            Catch ex As Exception

            End Try

        Else
            ' With DefaultPage "Home", this gives path "", componentname "HomeComponent" and
            ' routename "home".
            Dim vueroute As String = ""
            vueroute = CodeSys.Item("Vueroute")
            vueroute = ReplacePseudoCode(vueroute, "path", "", False, False)
            vueroute = ReplacePseudoCode(vueroute, "componentname", SystemConfig.DefaultPage & "Component", False, False)
            vueroute = ReplacePseudoCode(vueroute, "routename", SystemConfig.DefaultPage.ToLower(), False, False)
            AllVueRouterStatement += vueroute & vbCrLf


        End If
        ' AllPageMenuList is reset here and written into the header template at the end of this
        ' method.
        AllPageMenuList = ""
        For Each TB As DBTable In Me.ActiveTables
            ' Tables with GeneratePage off produce no folder, file or route.
            If Not TB.GeneratePage Then Continue For
            ' The folder name is the table name with SanitizeStringVariable applied using "_" and
            ' then lower-cased; it is also the first part of each file path and route path below.
            Dim ViewFolder As String = AppFunc.SanitizeStringVariable(TB.Name, "_").ToLower
            For Each ap As ActionPage In TB.ActionPages
                Try
                    If Not My.Computer.FileSystem.DirectoryExists(ProjectDir & ViewPagesDir & ViewFolder) Then
                        My.Computer.FileSystem.CreateDirectory(ProjectDir & ViewPagesDir & ViewFolder)
                    End If
                    Dim MainViewCode As String = ""
                    ' Both branches use SetPageVueTemplate; only the content placed at the marker
                    ' differs, the custom view code or the generated ViewCode.
                    If ap.Custom Then
                        MainViewCode = SetPageVueTemplate(ap)
                        MainViewCode = MainViewCode.Replace("[--pageincludeview--]", ap.CustomViewCode)
                    Else
                        MainViewCode = SetPageVueTemplate(ap)
                        Dim PageSections As String = ap.ViewCode
                        MainViewCode = MainViewCode.Replace("[--pageincludeview--]", PageSections)
                    End If
                    ' This is the same split and indent as the index page, except that language
                    ' markers are replaced after indenting and icon markers are not replaced here.
                    Dim vuetemplatestring As String = MainViewCode.Substring(0, MainViewCode.IndexOf("<script>"))
                    Dim vuescripts As String = MainViewCode.Substring(MainViewCode.IndexOf("<script>"))

                    If vuetemplatestring <> "" And vuescripts <> "" Then
                        MainViewCode = IndentXML(vuetemplatestring) & vuescripts
                    End If
                    MainViewCode = ReplacePagePseudoHTMLLanguage(MainViewCode, True)
                    ' The registration page always goes to index\register.php and gets no route of
                    ' its own; its file name was already added to the list in the login branch.
                    If ap.Name.ToLower = "userregister" Then
                        WriteProjectFile(ProjectDir & ViewPagesDir & "index\register.php", MainViewCode)
                        Continue For
                    End If
                    ' The account edit page is renamed from the table's identifiers to fixed
                    ' account ones and written to account\edit.php instead of the table folder.
                    If ap.Name.ToLower = "accountedit" Then
                        Dim oldname As String = GetVueComponentName(ap.Table.Name, ap.Name)
                        Dim oldID As String = GetVueComponentID(ap.Table.Name, ap.Name)
                        Dim oldpath As String = GetPageApiPath(ap)
                        ' The exact old ID, component name and API path are replaced before the
                        ' broad "/" plus table name replacement, so their full strings still match
                        ' when they are replaced.
                        MainViewCode = MainViewCode.Replace(oldID, "accountEdit")
                        MainViewCode = MainViewCode.Replace(oldname, "AccountEditComponent")
                        MainViewCode = MainViewCode.Replace(oldpath, "account/edit")
                        MainViewCode = MainViewCode.Replace(AppFunc.SanitizeStringVariable(ap.Table.Name, "_").ToLower & "/edit", "account/edit")
                        MainViewCode = MainViewCode.Replace("/" & AppFunc.SanitizeStringVariable(ap.Table.Name, "_").ToLower(), "/account")

                        ' For example, this route gets path "account/edit", name "accountedit",
                        ' and the component name that GetVueComponentName gives for ("account",
                        ' "edit").
                        Dim vueroute2 As String = ""
                        vueroute2 = CodeSys.Item("Vueroute")
                        vueroute2 = ReplacePseudoCode(vueroute2, "path", "account/edit", False, False)
                        vueroute2 = ReplacePseudoCode(vueroute2, "routename", "accountedit", False, False)

                        vueroute2 = ReplacePseudoCode(vueroute2, "componentname", GetVueComponentName("account", "edit"), False, False)
                        AllVueRouterStatement += vueroute2
                        AllVueComponentFilename += "'account/edit.php'," & vbCrLf
                        WriteProjectFile(ProjectDir & ViewPagesDir & "account\edit.php", MainViewCode)
                        Continue For
                    End If
                    ' This mirrors the account edit case with the path "account" and the file
                    ' account\view.php, and adds a whole-word pass over the table name.
                    If ap.Name.ToLower = "accountview" Then
                        Dim oldname As String = GetVueComponentName(ap.Table.Name, ap.Name)
                        Dim oldID As String = GetVueComponentID(ap.Table.Name, ap.Name)
                        Dim oldpath As String = GetPageApiPath(ap)
                        MainViewCode = MainViewCode.Replace(oldID, "accountView")
                        MainViewCode = MainViewCode.Replace(oldname, "AccountViewComponent")
                        MainViewCode = MainViewCode.Replace(oldpath, "account")
                        ' This replaces every whole-word occurrence of the lower-cased table name,
                        ' leaving longer words untouched.
                        MainViewCode = Regex.Replace(MainViewCode, "\b" & Regex.Escape(ap.Table.Name.ToLower) & "\b", "account")
                        ' For a table named "user", the pass above turns "user" into "account" but
                        ' leaves "users" and "user_id" alone; it is case-sensitive, so "User" is
                        ' also left, and any remaining "/user" is caught here.
                        MainViewCode = MainViewCode.Replace("/" & AppFunc.SanitizeStringVariable(ap.Table.Name, "_").ToLower(), "/account")


                        Dim vueroute2 As String = ""
                        vueroute2 = CodeSys.Item("Vueroute")
                        vueroute2 = ReplacePseudoCode(vueroute2, "path", "account", False, False)
                        vueroute2 = ReplacePseudoCode(vueroute2, "routename", "accountview", False, False)

                        vueroute2 = ReplacePseudoCode(vueroute2, "componentname", GetVueComponentName("account", "view"), False, False)
                        AllVueRouterStatement += vueroute2
                        AllVueComponentFilename += "'account/view.php'," & vbCrLf
                        WriteProjectFile(ProjectDir & ViewPagesDir & "account\view.php", MainViewCode)
                        Continue For
                    End If
                    ' Pages with Generate off and delete pages get a built template but no route,
                    ' list entry or file.
                    If ap.Generate And ap.Type.ToLower <> "delete" Then
                        Dim vueroute As String = ""
                        ' Edit pages use the route template that carries an id and view pages the
                        ' view template, and both take the path folder/pagename in lower case.
                        If ap.Type.ToLower = "edit" Or ap.Type.ToLower = "delete" Then
                            vueroute = CodeSys.Item("Vueroutewithid")
                            vueroute = ReplacePseudoCode(vueroute, "path", (AppFunc.SanitizeStringVariable(TB.Name, "_").ToLower() & "/" & ap.Name).ToLower, False, False)
                        ElseIf ap.Type.ToLower = "view" Then
                            vueroute = CodeSys.Item("Vuerouteview")
                            vueroute = ReplacePseudoCode(vueroute, "path", (AppFunc.SanitizeStringVariable(TB.Name, "_").ToLower() & "/" & ap.Name).ToLower, False, False)
                        ElseIf ap.Name.ToLower = "list" Then
                            vueroute = CodeSys.Item("Vueroutelist")
                            vueroute = ReplacePseudoCode(vueroute, "path", AppFunc.SanitizeStringVariable(TB.Name, "_").ToLower() & "", False, False)
                        Else
                            vueroute = CodeSys.Item("Vueroute")
                            vueroute = ReplacePseudoCode(vueroute, "path", (AppFunc.SanitizeStringVariable(TB.Name, "_").ToLower() & "/" & ap.Name).ToLower, False, False)
                        End If

                        ' The route name joins the raw table name and page name before
                        ' lower-casing, e.g. "Customer" and "Edit" give "customeredit", while the
                        ' path uses the sanitized folder name.
                        vueroute = ReplacePseudoCode(vueroute, "componentname", GetVueComponentName(TB.Name, ap.Name), False, False)
                        vueroute = ReplacePseudoCode(vueroute, "routename", (TB.Name & ap.Name).ToLower, False, False)
                        AllVueRouterStatement += vueroute
                        ' The file name entry and the written file both use folder/pagename.php in
                        ' lower case, so each route has a matching file on disk.
                        AllVueComponentFilename += "'" & ViewFolder & "/" & ap.Name.ToLower() & ".php'," & vbCrLf
                        WriteProjectFile(ProjectDir & ViewPagesDir & ViewFolder & "\" & ap.Name.ToLower() & ".php", MainViewCode)

                    End If
                Catch ex As Exception
                    ' Each action page has its own Try, so a failure is logged with its stack
                    ' trace and the loop moves on to the next page.
                    SetPublishLog(ex.StackTrace)
                End Try

            Next
            ' A blank line is added after each generated table's routes.
            AllVueRouterStatement += vbCrLf
        Next
        ' Dashboard pages are built from the homepage view and written into the home folder, but
        ' they add no route or file list entry here.
        For Each dbd As DashboardPage In DashboardPages
            Dim PageSections As String = SetPageComponent(dbd.PageSection)
            Dim MainViewCode As String = CodeViews.Item("homepage")
            MainViewCode = MainViewCode.Replace("[--pageincludeview--]", PageSections)
            MainViewCode = ReplacePagePseudoIcons(MainViewCode)
            MainViewCode = ReplacePagePseudoHTMLLanguage(MainViewCode, True)

            Dim vuetemplatestring As String = MainViewCode.Substring(0, MainViewCode.IndexOf("<script>"))
            Dim vuescripts As String = MainViewCode.Substring(MainViewCode.IndexOf("<script>"))

            If vuetemplatestring <> "" And vuescripts <> "" Then
                MainViewCode = IndentXML(vuetemplatestring) & vuescripts
            End If
            Try
                ' The dashboard named "home" (in any case) becomes home\index.php; any other
                ' becomes home\ plus its lower-cased name and ".php".
                If dbd.Name.ToLower = "home" Then
                    WriteProjectFile(ProjectDir & ViewPagesDir & "home\index.php", MainViewCode)
                Else
                    WriteProjectFile(ProjectDir & ViewPagesDir & "home\" & dbd.Name.ToLower & ".php", MainViewCode)
                End If
                Continue For
            Catch ex As Exception
                SetPublishLog(ex.StackTrace)
            End Try
        Next
        ' This repeats the template copy from the login branch; because of the same existence
        ' checks, it writes only while index.php or emailverification.php is still absent, and
        ' here failures are logged.
        Try
            If LoginRegistrationConfig.isConfigured Then
                If Not Directory.Exists(IO.Path.Combine(ProjectDir, ViewPagesDir, "passwordmanager")) Then
                    Directory.CreateDirectory(IO.Path.Combine(ProjectDir, ViewPagesDir, "passwordmanager"))
                End If
                If Not File.Exists(IO.Path.Combine(ProjectDir, ViewPagesDir, "passwordmanager", "index.php")) Then
                    Dim passwordpath As String = IO.Path.Combine(SystemComponentDirectory, "systemtemplates\passwordmanager\")
                    For Each filepath As String In My.Computer.FileSystem.GetFiles(passwordpath)
                        Dim code As String = My.Computer.FileSystem.ReadAllText(filepath)
                        code = ReplacePagePseudoHTMLLanguage(code, True)
                        code = ReplacePagePseudoIcons(code)
                        Dim ffile As New IO.FileInfo(filepath)
                        Dim dst As String = IO.Path.Combine(ProjectDir, ViewPagesDir, "passwordmanager\" & ffile.Name)
                        WriteProjectFile(dst, code)
                    Next
                End If
                If Not File.Exists(IO.Path.Combine(ProjectDir, ViewPagesDir, "index", "emailverification.php")) Then
                    Dim templatepath As String = IO.Path.Combine(SystemComponentDirectory, "systemtemplates\indexpages\")
                    For Each filepath As String In My.Computer.FileSystem.GetFiles(templatepath)
                        Dim code As String = My.Computer.FileSystem.ReadAllText(filepath)
                        code = ReplacePagePseudoHTMLLanguage(code, True)
                        code = ReplacePagePseudoIcons(code)
                        Dim ffile As New IO.FileInfo(filepath)
                        Dim dst As String = IO.Path.Combine(ProjectDir, ViewPagesDir, "index\" & ffile.Name)
                        WriteProjectFile(dst, code)
                    Next
                End If
            End If
        Catch ex As Exception
            SetPublishLog(ex.StackTrace)
        End Try
        Try
            ' Label is the source path and Value the destination, overwritten if present. Missing
            ' sources are skipped, and a failed copy is logged before the next one is tried.
            For Each fd As LabelValue In FilesToAdd
                Try
                    If My.Computer.FileSystem.FileExists(fd.Label) Then
                        My.Computer.FileSystem.CopyFile(fd.Label, fd.Value, True)
                    End If
                Catch ex As Exception
                    SetPublishLog(ex.StackTrace)
                End Try
            Next
        Catch ex As Exception
            SetPublishLog(ex.StackTrace)
        End Try

        ' The marker is filled once, after all pages are processed, with whatever AllPageMenuList
        ' holds at that point.
        AppHeaderTemplate = ReplacePseudoCode(AppHeaderTemplate, "allpagemenulist", AllPageMenuList, False, False)
    End Sub
    ''' <summary>
    ''' Builds the list of quoted paths that are excluded from authentication and puts it into the
    ''' system controller code at the allpageexclude marker.
    ''' </summary>
    Private Sub SetProjectSystemController()
        Dim excludeauthlist As String = ""
        ' Each path is quoted and followed by ", ", e.g. login and register give "'login',
        ' 'register', ".
        For Each path As String In LoginRegistrationConfig.ExcludeAuthList
            excludeauthlist &= "'" & path & "', "
        Next
        ' Trim drops the trailing space and then Trim(","c) the final comma, leaving "'login',
        ' 'register'"; an empty list gives an empty string.
        excludeauthlist = excludeauthlist.Trim().Trim(","c)
        ProjectSystemControllerCode = ReplacePseudoCode(ProjectSystemControllerCode, "allpageexclude", excludeauthlist, False, False)
    End Sub
End Class
