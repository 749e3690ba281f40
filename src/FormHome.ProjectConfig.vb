' Fills the text templates of a generated web project with values from the app's settings. Each
' setter works on a shared template field: SetProjectConfig fills ProjectConfigCode,
' SetProjectAccessLevel fills ResourceAccessLevelCode, and SetProjectMenu fills AppHeaderTemplate.
' They do this through repeated ReplacePseudoCode calls, with the values taken from SystemConfig,
' LoginRegistrationConfig, the project database fields and ProjectMenuCollection. Menu arrays are
' built recursively by SetMenuListArray and SetLink. The translation helpers record phrase keys in
' AllLangKeys and return either a language lookup call or the literal phrase, depending on
' EnableMultiLanguage.
Imports System.Text.RegularExpressions

Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.IO

Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

#Region "Load/Unload"

    ''' <summary>
    ''' Provides QueryLimit, which SetProjectConfig writes into the maxrecordlimit placeholder, so
    ''' it must be assigned before that method runs.
    ''' </summary>
    Public AppSettings As SystemDefaultSettings
    'The Project Database Server
    'The Project Database Name
    'The Project Database User Name
    'The Project Database User Password
    'The Project Database Server Port
    'The Project Name
    'The Project Directory
    'Project global Login and Registration Settings
    'Project userroles from database records
    'Project Configurations: this property will host all settings by user chose
    'ALL Tables
    'The collection of menus used on this project
    'Project default page
#End Region

#Region "code constants"
    'Application header template
    'Resource Access
    'Project configurations code
    'Images folder

#End Region

    ' set the project configurations
    Private Sub SetProjectConfig()
        ' Boolean.ToString gives "True" or "False", so lowercasing yields exactly "true" or
        ' "false" for the generated config.
        ProjectConfigCode = Me.ReplacePseudoCode(ProjectConfigCode, "developmentmode", SystemConfig.PublishToProduction.ToString.ToLower, False, False)
        ' The Cloudinary snippet is filled only when both ApiKey and CloudName are non-empty, and
        ' AppSecret is not checked. Otherwise its placeholder stays in the text until the cleanup
        ' at the end of this method removes it. VB's And does not short-circuit, so both
        ' comparisons always run.
        If SystemConfig.CloudinarySettings.ApiKey <> "" And SystemConfig.CloudinarySettings.CloudName <> "" Then
            ' The snippet is filled on its own first and then injected whole, so its inner
            ' placeholders never meet the rest of the config text.
            Dim cloudinaryconfig$ = CodeSys.Item("cloudinaryconfig")
            cloudinaryconfig = ReplacePseudoCode(cloudinaryconfig, "cloudinarycloudname", SystemConfig.CloudinarySettings.CloudName, False, False)
            cloudinaryconfig = ReplacePseudoCode(cloudinaryconfig, "cloudinaryapikey", SystemConfig.CloudinarySettings.ApiKey, False, False)
            cloudinaryconfig = ReplacePseudoCode(cloudinaryconfig, "cloudinaryappsecret", SystemConfig.CloudinarySettings.AppSecret, False, False)
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "cloudinaryconfig", cloudinaryconfig, False, False)
        End If

        ' SMTP counts as enabled only when host and username are both set; an empty password or
        ' port does not switch it off.
        If SystemConfig.EmailSettings.SMTPHost <> "" And SystemConfig.EmailSettings.SMTPUsername <> "" Then
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "usesmtp", "true", False, False)
        Else
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "usesmtp", "false", False, False)
        End If

        ' Kept in a local so its R, G and B channels can be formatted into a hex color below.
        Dim MetaThemeColor = Me.SystemConfig.MetaThemeColor
        'SMTP Properties
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "smtpusername", SystemConfig.EmailSettings.SMTPUsername, False, False)
        ' The SMTP values are written even when usesmtp was set to "false", so empty settings
        ' produce empty values in the config.
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "smtppassword", SystemConfig.EmailSettings.SMTPPassword, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "smtphost", SystemConfig.EmailSettings.SMTPHost, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "smtpport", SystemConfig.EmailSettings.SMTPPort, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "defaultemailaccountname", SystemConfig.EmailSettings.FromName, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "defaultemail", SystemConfig.EmailSettings.Email, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "sitename", Me.ProjectName, False, False)
        'Default Page
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "defaultpage", ProjectDefaultPage.ToLower, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "defaultlanguage", SystemConfig.DefaultLanguage.ToLower, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "appid", SystemConfig.AppID, False, False)
        ' Each channel is written as two uppercase hex digits, zero-padded. For example, R=255,
        ' G=87, B=34 becomes "#FF5722", and R=0, G=10, B=5 becomes "#000A05".
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "themecolor", String.Format("#{0:X2}{1:X2}{2:X2}", MetaThemeColor.R, MetaThemeColor.G, MetaThemeColor.B), False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "metaauthor", SystemConfig.MetaSiteAuthor, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "metadescription", SystemConfig.MetaDescription, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "metakeywords", SystemConfig.MetaKeyWords, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "maxrecordlimit", AppSettings.QueryLimit, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "metaviewport", SystemConfig.MetaViewPort, False, False)
        ' The database credentials are written into the generated config text as plain values.
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "dbuser", ProjectDatabaseUser, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "dbpassword", ProjectDatabaseUserPassword, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "dbname", ProjectDatabaseName, False, False)

        ' The placeholder key keeps the same spelling as the SystemConfig property, so both must
        ' match the template exactly.
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "pageenconding", SystemConfig.PageEnconding, False, False)
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "dbcharset", SystemConfig.DatabaseCharSet, False, False)
        'SQL Server
        If SystemConfig.DatabaseType = "MSSQL" And ProjectDatabasePort <> "" Then
            ' SQL Server takes its port as part of the host, so with server "localhost" and port
            ' "1433" this writes "localhost,1433". Other database types get only the server here
            ' and rely on the dbport placeholder below.
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "dbhost", ProjectDatabaseServer & "," & ProjectDatabasePort, False, False)
        Else
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "dbhost", ProjectDatabaseServer, False, False)
        End If

        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "dbport", ProjectDatabasePort, False, False)
        ' The type is lowercased and then mapped, so "MSSQL" becomes "sqlsrv" and "Postgre"
        ' becomes "pgsql". Any other type is passed through in lowercase.
        ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "dbtype", SystemConfig.DatabaseType.ToLower().Replace("postgre", "pgsql").Replace("mssql", "sqlsrv"), False, False)

        ' The two file copies share one Try, so if the favicon copy throws, the logo step is
        ' skipped and its placeholder is not filled by this block.
        Try
            ' An empty path or a missing file falls back to the default name "favicon.png" rather
            ' than copying anything.
            If SystemConfig.Favicon = "" Or My.Computer.FileSystem.FileExists(SystemConfig.Favicon) = False Then
                ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "sitefavicon", "favicon.png", False, False)
            Else
                'Copy the file to project location
                Dim ext$ = System.IO.Path.GetExtension(SystemConfig.Favicon)
                ' The destination is built by plain concatenation, so ProjectDir and ImGDir must
                ' carry their own separators. The original extension is kept, so ".ico" becomes
                ' "favicon.ico", and the True flag overwrites any earlier copy.
                My.Computer.FileSystem.CopyFile(SystemConfig.Favicon, Me.ProjectDir & Me.ImGDir & "favicon" & ext, True)
                ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "sitefavicon", "favicon" & ext, False, False)
            End If

            ' Uses the same rule as the favicon: an empty or missing logo path yields "logo.png",
            ' otherwise the file is copied as "logo" plus its extension.
            If SystemConfig.SiteLogo = "" Or My.Computer.FileSystem.FileExists(SystemConfig.SiteLogo) = False Then
                ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "sitelogo", "logo.png", False, False)
            Else
                'Copy the file to project location
                Dim ext$ = System.IO.Path.GetExtension(SystemConfig.SiteLogo)
                My.Computer.FileSystem.CopyFile(SystemConfig.SiteLogo, Me.ProjectDir & Me.ImGDir & "logo" & ext, True)
                ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "sitelogo", "logo" & ext, False, False)
            End If
        Catch ex As Exception
            ' Only the stack trace is logged, not the exception message, and processing continues
            ' with the login settings.
            Me.SetPublishLog(ex.StackTrace)
        End Try

        'Login and Registration
        If LoginRegistrationConfig.isConfigured Then
            'user defined id
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "userdefinedid", CodeSys.Item("userdefinedid"), False, False)
            'user defined username
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "userdefinedusername", CodeSys.Item("userdefinedusername"), False, False)
            'user defined role
            If LoginRegistrationConfig.RoleField <> "" Then
                ' The role snippet is inserted only when a role field is configured; otherwise the
                ' token is removed by the cleanup below.
                ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "userdefinedrole", CodeSys.Item("userdefinedrole"), False, False)
            End If
            'user defined photo
            If LoginRegistrationConfig.PhotoField <> "" Then
                ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "userdefinedphoto", CodeSys.Item("userdefinedphoto"), False, False)
            End If
            'user defined email
            If LoginRegistrationConfig.EmailField <> "" Then
                ' The photo and email snippets follow the same pattern, each included only when
                ' its field name is set.
                ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "userdefinedemail", CodeSys.Item("userdefinedemail"), False, False)
            End If

            'user defined id
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "useridfield", LoginRegistrationConfig.UserIDField, False, False)
            'user defined username
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "usernamefield", LoginRegistrationConfig.UserNameField, False, False)
            'user defined email
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "useremailfield", LoginRegistrationConfig.EmailField, False, False)
            'user defined role
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "userrolefield", LoginRegistrationConfig.RoleField, False, False)
            'user defined photo
            ProjectConfigCode = ReplacePseudoCode(ProjectConfigCode, "userphotofield", LoginRegistrationConfig.PhotoField, False, False)
        End If

        ' Removes every user-defined and Cloudinary token that is still present, whether login is
        ' off, an optional field is empty or Cloudinary is unset. This must run after all the
        ' fills, or tokens would be erased before they could be substituted.
        ProjectConfigCode = ProjectConfigCode.Replace("__userdefinedid", "")
        ProjectConfigCode = ProjectConfigCode.Replace("__userdefinedusername", "")
        ProjectConfigCode = ProjectConfigCode.Replace("__userdefinedrole", "")
        ProjectConfigCode = ProjectConfigCode.Replace("__userdefinedemail", "")
        ProjectConfigCode = ProjectConfigCode.Replace("__userdefinedphoto", "")
        ProjectConfigCode = ProjectConfigCode.Replace("__cloudinaryconfig", "")
    End Sub

    ' set project access level
    Private Sub SetProjectAccessLevel()
        ' Falls back to the wildcard '*' when login is not configured, no role field is set or no
        ' roles exist. VB's Or evaluates all three conditions.
        If LoginRegistrationConfig.isConfigured = False Or LoginRegistrationConfig.RoleField = "" Or ProjectUsersRoles.Count <= 0 Then
            Me.ResourceAccessLevelCode = Me.ReplacePseudoCode(Me.ResourceAccessLevelCode, "rolepermissions", "'*'", False, False)

        Else 'Role paths
            ' Collects one filled role permission snippet per role, concatenated in the order of
            ' ProjectUsersRoles.
            Dim rolepaths$ = ""
            For Each prole In ProjectUsersRoles
                'set the resource access level code
                Dim perstaments$ = ""
                Dim dpm$ = CodeSys.Item("rolepermissionsyntax")
                ' For each active table, gathers the actions this role is granted on it. Tables
                ' with no granted actions add no statement.
                For Each Table In ActiveTables
                    Dim pageactions$ = ""
                    Dim dp$ = CodeSys.Item("permissionsyntax")
                    For Each p In prole.Permissions
                        ' Matching is on exact, case-sensitive equality of PageName and
                        ' Table.Name. For example, grants ("orders", "add") and ("orders", "list")
                        ' build "'add','list',", and the next step trims that to "'add','list'".
                        If p.Permision = True And p.PageName = Table.Name Then
                            pageactions &= "'" & p.PageAction & "',"
                        End If
                    Next
                    If pageactions <> "" Then
                        ' Trim removes surrounding spaces first, so the trailing comma is the last
                        ' character and Trim(",") strips it.
                        pageactions = pageactions.Trim().Trim(",")
                        dp = Me.ReplacePseudoCode(dp, "tablename", Table.Name, False, False)
                        dp = Me.ReplacePseudoCode(dp, "pageactions", pageactions, False, False)
                        ' Each table statement ends with CRLF, which is why the role-level trim
                        ' below removes whitespace before it removes any trailing comma.
                        perstaments &= dp & vbCrLf

                    End If
                Next

                ' Removes the final CRLF and then a trailing comma, if the last permission
                ' statement ends with one.
                perstaments = perstaments.Trim().Trim(",")

                dpm = Me.ReplacePseudoCode(dpm, "roleid", prole.RoleID, False, False)
                dpm = Me.ReplacePseudoCode(dpm, "permissions", perstaments, False, False)
                rolepaths += dpm
            Next

            ' Wraps all role entries in array( ... ) with fixed tab indentation. The whole list is
            ' lowercased, so role ids, table names and actions all appear in lowercase in the
            ' generated code.
            rolepaths = "array(" & vbCrLf & vbTab & vbTab & vbTab & rolepaths.Trim().Trim(",").ToLower() & vbCrLf & vbTab & vbTab & ")"
            Me.ResourceAccessLevelCode = Me.ReplacePseudoCode(Me.ResourceAccessLevelCode, "rolepermissions", rolepaths, False, False)
            ' The role field name is filled only in this branch; in the wildcard branch its
            ' placeholder is left for the regex cleanup below.
            Me.ResourceAccessLevelCode = Me.ReplacePseudoCode(Me.ResourceAccessLevelCode, "userrolefield", LoginRegistrationConfig.RoleField, False, False)
        End If

        ' Runs after every fill, so the shared regReplacePseudoCode pattern only removes what
        ' neither branch substituted.
        Me.ResourceAccessLevelCode = regReplacePseudoCode.Replace(Me.ResourceAccessLevelCode, "")
    End Sub

    Private Sub SetProjectIndexCode()
    End Sub

    'Reformat the menu array
    Public Function SetMenuListArray(ByVal menulist As List(Of ProjectMenu)) As String
        ' Recursive: each menu's submenus are rendered as a nested array before the parent link is
        ' built. An empty list still returns the empty "array(" wrapper.
        Dim allmenus$ = ""
        For Each m In menulist
            Dim submenu$ = ""
            ' m.submenu must be a non-null list, since its Count is read for every item.
            If m.submenu.Count > 0 Then
                submenu = Me.SetMenuListArray(m.submenu)
            End If
            ' An empty submenu string stays empty after trimming, so SetLink skips its submenu
            ' placeholder.
            submenu = submenu.Trim().Trim(",")
            ' Each link is built from the menuarrayconstruct snippet, with any nested array
            ' already embedded in it.
            allmenus &= Me.SetLink(m.path, m.label, m.icon, m.target, submenu, "menuarrayconstruct")
        Next
        ' Strips the trailing comma of the last link, if the snippet ends with one. Indentation is
        ' the same two tabs at every nesting depth.
        allmenus = "array(" & vbCrLf & vbTab & vbTab & allmenus.Trim().Trim(",") & vbCrLf & vbTab & ")"
        Return allmenus

    End Function


    ' set the project menus
    Private Sub SetProjectMenu()
        ' One Try covers the whole method, so an exception at any step leaves every later header
        ' placeholder unfilled, and only its stack trace is logged.
        Try
            Dim menucontent$ = ""
            Dim allmenucode$ = ""
            ' Only menus that have items and are marked Include produce a menulistarray snippet.
            ' The snippet is named by the sanitized, lowercased menu key.
            For Each mn In Me.ProjectMenuCollection
                If mn.MenuList.Count > 0 And mn.Include Then
                    Dim amn$ = Me.SetMenuListArray(mn.MenuList)
                    Dim jmn$ = Me.CodeSys.Item("menulistarray")
                    jmn = Me.ReplacePseudoCode(jmn, "menuarray", amn, False, False)
                    jmn = Me.ReplacePseudoCode(jmn, "menuname", AppFunc.SanitizeStringVariable(mn.Key, "").ToLower(), False, False)
                    allmenucode &= jmn
                End If
            Next
            ' The regex cleanup runs on the combined menu code before it is inserted, so leftover
            ' tokens from the menu snippets do not reach the header.
            allmenucode = regReplacePseudoCode.Replace(allmenucode, "")

            Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "allmenulist", allmenucode, False, False)

            'Set submenutype
            If SystemConfig.SelectedMenuStyle.SubMenuStyle.ToLower() = "dropdown" Then
                ' The dropdown style uses its own snippet. Any other style uses the navbar snippet
                ' and also passes its lowercased name as the header's navbartype.
                AppHeaderTemplate = Me.ReplacePseudoCode(AppHeaderTemplate, "submenustylelisttag", Me.CodeViews.Item("submenustyledropdown"), False, False)
            Else
                AppHeaderTemplate = Me.ReplacePseudoCode(AppHeaderTemplate, "submenustylelisttag", Me.CodeViews.Item("submenustylenavbar"), False, False)
                ' This runs before the menu HTML is inserted, so navbartype tokens inside that
                ' HTML are untouched here and are filled separately below.
                AppHeaderTemplate = Me.ReplacePseudoCode(AppHeaderTemplate, "navbartype", SystemConfig.SelectedMenuStyle.SubMenuStyle.ToLower, False, False)
            End If

            ' Reads the chosen style's HTML from disk; a missing file throws and the catch below
            ' ends the method.
            Dim menuhtmlcontent As String = My.Computer.FileSystem.ReadAllText(SystemConfig.SelectedMenuStyle.Html)
            ' The inverse flag picks "inverse" or "default" as the navbar type inside the menu
            ' HTML.
            If SystemConfig.InverseNavbar Then
                menuhtmlcontent = Me.ReplacePseudoCode(menuhtmlcontent, "navbartype", "inverse", False, False)
            Else
                menuhtmlcontent = Me.ReplacePseudoCode(menuhtmlcontent, "navbartype", "default", False, False)
            End If

            ' Light text maps to "dark" and dark text maps to "light", since the value names the
            ' navbar scheme that gives that text color, as with Bootstrap's navbar-dark class.
            If SystemConfig.TemplateInfo.NavbarLightText Then
                menuhtmlcontent = Me.ReplacePseudoCode(menuhtmlcontent, "navbartextcolor", "dark", False, False)
            Else
                menuhtmlcontent = Me.ReplacePseudoCode(menuhtmlcontent, "navbartextcolor", "light", False, False)
            End If
            ' The side navigation applies the same text-to-scheme mapping from its own flag.
            If SystemConfig.SelectedMenuStyle.SideNavTextLight Then
                menuhtmlcontent = Me.ReplacePseudoCode(menuhtmlcontent, "sidenavbartextcolor", "dark", False, False)
            Else
                menuhtmlcontent = Me.ReplacePseudoCode(menuhtmlcontent, "sidenavbartextcolor", "light", False, False)
            End If
            ' The variant, position and background names are lowercased before insertion.
            menuhtmlcontent = Me.ReplacePseudoCode(menuhtmlcontent, "sidenavbarbgvariant", SystemConfig.SelectedMenuStyle.SideNavBgColor.ToLower(), False, False)
            menuhtmlcontent = Me.ReplacePseudoCode(menuhtmlcontent, "sidenavfixedpos", SystemConfig.SelectedMenuStyle.SideNavPosition.ToLower(), False, False)
            menuhtmlcontent = Me.ReplacePseudoCode(menuhtmlcontent, "navbarbgvariant", SystemConfig.TemplateInfo.NavbarVariant.ToLower(), False, False)

            ' The menu HTML is inserted only after all its own placeholders are filled.
            Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "menuhtmlcontent", menuhtmlcontent, False, False)

            'Secured menu, those assigned to members
            If LoginRegistrationConfig.isConfigured Then
                ' When login is configured, menus are wrapped with user profile parts and login
                ' conditions; the branch below leaves those out.
                menucontent = Me.CodeViews.Item("pagemenusecured")
                For Each mn In Me.ProjectMenuCollection
                    If mn.MenuList.Count > 0 And mn.Include Then
                        ' Builds one include statement per qualifying menu. arrmenuinit names the
                        ' array after the sanitized key, matching the menuname used in the menu
                        ' code above.
                        Dim jmn$ = Me.CodeViews.Item("menuincludestatement")
                        Dim jmna As String = Me.CodeSys.Item("arrmenuinit")
                        jmna = Me.ReplacePseudoCode(jmna, "navbarname", AppFunc.SanitizeStringVariable(mn.Key, "").ToLower(), False, False)
                        jmn = Me.ReplacePseudoCode(jmn, "arrmenuname", jmna, False, False)
                        ' Any key containing "side" gets the nav class for its submenus. A key can
                        ' match both this test and the "right" test below.
                        If mn.Key.ToLower().Contains("side") Then
                            jmn = Me.ReplacePseudoCode(jmn, "submenuclass", " , 'nav navbar-nav'", False, False)
                        End If
                        'Add the right class if it is a right aligned menu
                        If mn.Key.ToLower().Contains("right") Then
                            ' Keys containing "right" are right-aligned; every other key,
                            ' including an empty one, gets 'left'.
                            jmn = Me.ReplacePseudoCode(jmn, "menuclass", " , 'right'", False, False)
                        Else
                            jmn = Me.ReplacePseudoCode(jmn, "menuclass", " , 'left'", False, False)
                        End If
                        ' Each menu fills its own slot, "menuincludestatement" followed by its
                        ' sanitized lowercase key, so a header slot whose menu is excluded or
                        ' empty is left unfilled here.
                        Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "menuincludestatement" & AppFunc.SanitizeStringVariable(mn.Key, "").ToLower(), jmn, False, False)

                    End If
                Next

                'User profile menu
                Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "usermenuincludestatement", Me.CodeViews.Item("usermenuincludestatement"), False, False)
                ' The user menu and profile statements are inserted only in the secured branch.
                Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "userprofileincludestatement", Me.CodeViews.Item("userprofileincludestatement"), False, False)
                'User menu Icon
                If LoginRegistrationConfig.PhotoField <> "" Then
                    ' With a photo field, the small and large user icons use image snippets.
                    Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "usermenuicon", Me.CodeViews.Item("usermenuimg"), False, False)
                    Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "usermenubigicon", Me.CodeViews.Item("usermenubigimg"), False, False)
                Else
                    ' Without a photo field, the same icon snippet fills both the small and the
                    ' large icon slots.
                    Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "usermenuicon", Me.CodeViews.Item("usermenuicon"), False, False)
                    Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "usermenubigicon", Me.CodeViews.Item("usermenuicon"), False, False)
                End If
                ' The active user's name and photo field names are inserted; the photo field may
                ' be empty.
                Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "activeusernamefield", LoginRegistrationConfig.UserNameField, False, False)
                Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "activeuserphotofield", LoginRegistrationConfig.PhotoField, False, False)
                ' The login condition open and close snippets surround the content that requires
                ' login in the header.
                Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "ifloginconditionopen", Me.CodeViews.Item("ifloginconditionopen"), False, False)
                Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "ifloginconditionclose", Me.CodeViews.Item("ifloginconditionclose"), False, False)

            Else

                'Unsecured menus
                menucontent = Me.CodeViews.Item("pagemenu")
                ' Repeats the per-menu include logic of the secured branch but fills no user menu
                ' or login condition placeholders.
                For Each mn In Me.ProjectMenuCollection
                    If mn.MenuList.Count > 0 And mn.Include Then
                        Dim jmn$ = Me.CodeViews.Item("menuincludestatement")
                        Dim jmna As String = Me.CodeSys.Item("arrmenuinit")
                        jmna = Me.ReplacePseudoCode(jmna, "navbarname", AppFunc.SanitizeStringVariable(mn.Key, "").ToLower(), False, False)
                        jmn = Me.ReplacePseudoCode(jmn, "arrmenuname", jmna, False, False)
                        If mn.Key.ToLower().Contains("side") Then
                            jmn = Me.ReplacePseudoCode(jmn, "submenuclass", " , 'nav navbar-nav'", False, False)
                        End If
                        'Add the right class if it is a right aligned menu
                        If mn.Key.ToLower().Contains("right") Then
                            jmn = Me.ReplacePseudoCode(jmn, "menuclass", " , 'right'", False, False)
                        Else
                            jmn = Me.ReplacePseudoCode(jmn, "menuclass", " , 'left'", False, False)
                        End If
                        Me.AppHeaderTemplate = Me.ReplacePseudoCode(Me.AppHeaderTemplate, "menuincludestatement" & AppFunc.SanitizeStringVariable(mn.Key, "").ToLower(), jmn, False, False)
                    End If
                Next

            End If

        Catch ex As Exception
            'log errors
            Me.SetPublishLog(ex.StackTrace)
        End Try
    End Sub

    ' set the link object and return it as a string
    Private Function SetLink(ByVal path As String, ByVal label As String, ByVal icon As String, ByVal target As String, Optional ByVal submenu As String = _
    "", Optional ByVal jmname As String = "menuarrayconstruct") As String
        ' The snippet is chosen by jmname, which defaults to menuarrayconstruct, and then filled
        ' with label, path, icon and target as given.
        Dim fmetc$ = CodeSys.Item(jmname)
        fmetc = ReplacePseudoCode(fmetc, "label", label, False, False)
        fmetc = ReplacePseudoCode(fmetc, "path", path, False, False)
        fmetc = ReplacePseudoCode(fmetc, "icon", icon, False, False)
        fmetc = ReplacePseudoCode(fmetc, "target", target, False, False)
        ' An empty submenu leaves the submenu placeholder unfilled.
        If submenu <> "" Then
            ' The nested array is appended as a 'submenu' entry. For example, with submenu
            ' "array(...)" the result contains ",", a CR, and then "'submenu' => array(...)".
            fmetc = ReplacePseudoCode(fmetc, "submenu", "," & vbCr & "'submenu' => " & submenu, False, False)
        End If
        Return fmetc
    End Function

    ' set the database name and return it as a string
    Public Function SetFieldDbName(ByVal field As String) As String
        'wrap filed name in ` sign, in case it has white space in the name
        If field.Contains(" ") Or field.Contains("-") Then
            ' Quotes names that contain a space or hyphen in backticks, adding only the missing
            ' side. For example, "first name" becomes "`first name`" and "`order-id" becomes
            ' "`order-id`". All other names are returned unchanged.
            If Not field.Trim.StartsWith("`") Then
                field = "`" & field
            End If
            If Not field.Trim.EndsWith("`") Then
                field = field & "`"
            End If
            Return field
        End If
        Return field
    End Function

    ' return the name of the vue component
    Public Function GetVueComponentObjectName(ByVal page As ActionPage) As String
        ' Always returns "data", whatever page is passed.
        Return "data"
    End Function

    ' set the mail action object
    Public Function SetMailAction(ByVal mail As SendActionMailSettings) As String
        ' Fills the sendmailaction snippet with the title and body exactly as given.
        Dim mailaction$ = Me.CodeActions.Item("sendmailaction")
        mailaction = ReplacePseudoCode(mailaction, "mailtitle", mail.MailTitle, False, False)
        mailaction = ReplacePseudoCode(mailaction, "mailbody", mail.MailBody, False, False)
        ' "DEFAULT_EMAIL" is inserted without quotes, as a name in the generated code. Any other
        ' recipient is wrapped in double quotes as a string literal.
        If mail.ReceipientEmail = "DEFAULT_EMAIL" Then
            mailaction = ReplacePseudoCode(mailaction, "email", mail.ReceipientEmail, False, False)
        Else
            mailaction = ReplacePseudoCode(mailaction, "email", """" & mail.ReceipientEmail & """", False, False)
        End If
        Return mailaction
    End Function

    ' set the default data on the vue component
    Public Sub SetDefaultVueComponentData(ByRef pagedefaultdata As String, ByVal dataname As String, ByVal datavalue As String)
        ' Appends one filled pagedefaultdata snippet to the caller's string through ByRef, so
        ' repeated calls build up the list.
        Dim ajd$ = Me.CodeSys.Item("pagedefaultdata")
        ' Uses plain String.Replace on "__name" first and then "__value", instead of
        ' ReplacePseudoCode.
        ajd = ajd.Replace("__name", dataname).Replace("__value", datavalue)
        pagedefaultdata = pagedefaultdata & ajd
    End Sub

#Region "Lang Files"
    ''' <summary>
    ''' If the phrase text is already recorded, its existing key is reused, so identical text shares
    ''' one key. Otherwise the key is ElementID_Phrasekey, or just Phrasekey when no ElementID is
    ''' given.
    ''' </summary>
    Public Function SetDefaultHtmlTranslation(ByVal Phrasekey As String, ByVal Phrase As String, Optional ByVal ElementID As String = "") As String
        'Return the key
        Dim phrasev As String = Phrase
        Dim phrasek As String = ""
        If AllLangKeys.Exists(Function(x As LabelValue) x.Value = phrasev) Then
            phrasek = AllLangKeys.FirstOrDefault(Function(x As LabelValue) x.Value = phrasev).Label
        Else
            'First Check If Key Exist
            If ElementID <> "" Then
                phrasek = ElementID & "_" & Phrasekey
            Else
                phrasek = Phrasekey
            End If
            ' A new key is added only if no entry has that label. For example, ("title", "Name")
            ' followed by ("title", "Email") stores only title=Name, and the second call still
            ' returns key "title".
            If Not AllLangKeys.Exists(Function(k As LabelValue) k.Label = phrasek) Then
                AllLangKeys.Add(New LabelValue(phrasek, phrasev))
            End If
        End If
        ' With multilanguage on, returns a PHP tag printing the lowercased key; stored keys keep
        ' their original case.
        If SystemConfig.EnableMultiLanguage Then
            Return "<?php print_lang('" & phrasek.ToLower() & "'); ?>"
        End If

        Return phrasev
    End Function


    ''' <summary>
    ''' Uses the same key lookup and registration as SetDefaultHtmlTranslation, but returns an
    ''' expression rather than markup.
    ''' </summary>
    Public Function SetDefaultTranslation(ByVal Phrasekey As String, ByVal Phrase As String, Optional ByVal ElementID As String = "") As String
        'Return the key
        Dim phrasev As String = Phrase
        Dim phrasek As String = ""
        If AllLangKeys.Exists(Function(x As LabelValue) x.Value = phrasev) Then
            phrasek = AllLangKeys.FirstOrDefault(Function(x As LabelValue) x.Value = phrasev).Label
        Else
            'First Check If Key Exist
            If ElementID <> "" Then
                phrasek = ElementID & "_" & Phrasekey
            Else
                phrasek = Phrasekey
            End If
            If Not AllLangKeys.Exists(Function(k As LabelValue) k.Label = phrasek) Then
                AllLangKeys.Add(New LabelValue(phrasek, phrasev))
            End If
        End If

        ' With multilanguage on, returns a get_lang call on the lowercased key for use inside
        ' code.
        If SystemConfig.EnableMultiLanguage Then
            Return "get_lang('" & phrasek.ToLower() & "')"
        End If

        ' Otherwise returns the phrase wrapped in double quotes as a literal, with its content not
        ' escaped.
        Return """" & phrasev & """"
    End Function

#End Region
End Class
