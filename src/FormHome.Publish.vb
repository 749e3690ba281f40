' Generates a web project from in-memory templates and writes it to the project folder, running
' the work on a BackgroundWorker so the form stays responsive. StartProjectPublish resets and
' refreshes the code buffers, sets the PreviewProject and ReloadPreviewWeb flags and starts the
' worker. The worker's DoWork calls PublishProject, which reports progress through ReportProgress,
' fills placeholders in header, footer, helper, script and layout code, writes the files and may
' start a local PHP server. PublishProject hands SetPreviewUrl to the UI thread through
' BeginInvoke. RunWorkerCompleted then shows the result and writes PublishLogs. The remaining
' handlers open dialogs, save the project and track the selected action-field row.
Imports System.Text.RegularExpressions
Imports System.ComponentModel
Imports System.IO

Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Runs on the worker thread, because DoWork calls it, so it must not touch controls directly.
    ''' Progress goes out through SetPublishProjectProgree and the preview through BeginInvoke. The
    ''' steps run in a fixed order and report progress values that rise from 10 to 100.
    ''' </summary>
    Public Sub PublishProject()
        ' Cleared so that RunWorkerCompleted writes only this run's errors to the log.
        PublishLogs = ""
        SetPublishProjectProgree(10)
        ' A preview of an already published project skips the framework copy and reuses what is in
        ' ProjectDir. A full publish copies it, passing True when the running app version differs
        ' from the project's recorded version and False when they match.
        If Not Me.PreviewProject Then
            Try
                If Me.AppVersion <> SystemConfig.ProjectVersion Then
                    CopyDirectory(SystemFrameworkDirectory, ProjectDir, True)
                Else
                    CopyDirectory(SystemFrameworkDirectory, ProjectDir, False)
                End If
                SetPublishProjectProgree(28)
            Catch ex As Exception
                ' Only the stack trace is logged, and publishing continues even if the framework
                ' copy failed.
                SetPublishLog(ex.StackTrace)
            End Try
        End If

        SaveAllViewCode()
        SetPublishProjectProgree(48)

        SaveAllControllerCode()
        SetPublishProjectProgree(60)

        SetProjectAccessLevel()
        SetPublishProjectProgree(62)

        SetProjectMenu()
        SetPublishProjectProgree(65)

        ' Reports 70 straight after 65, with no work between the two calls.
        SetPublishProjectProgree(70)

        ' The header's leftover placeholders are stripped before icon and language placeholders
        ' are resolved. The footer is handled in a different order so that the language chooser
        ' can be inserted first.
        Me.AppHeaderTemplate = Me.regReplacePseudoCode.Replace(Me.AppHeaderTemplate, "")
        Me.AppHeaderTemplate = Me.ReplacePagePseudoIcons(Me.AppHeaderTemplate)
        Me.AppHeaderTemplate = Me.ReplacePagePseudoHTMLLanguage(Me.AppHeaderTemplate, True)
        Me.AppFooterTemplate = Me.ReplacePagePseudoIcons(Me.AppFooterTemplate)
        Me.AppFooterTemplate = Me.ReplacePagePseudoHTMLLanguage(Me.AppFooterTemplate, True)

        ' The language chooser goes in before the footer's placeholders are stripped below.
        If SystemConfig.EnableMultiLanguage Then
            AppFooterTemplate = ReplacePseudoCode(AppFooterTemplate, "applanguagechange", CodeViews("applanguagechange"), False, False)
        End If

        Me.AppFooterTemplate = Me.regReplacePseudoCode.Replace(Me.AppFooterTemplate, "")
        Me.ResourceAccessLevelCode = Me.regReplacePseudoCode.Replace(Me.ResourceAccessLevelCode, "")
        Me.HtmlHelperCode = Me.ReplacePagePseudoIcons(Me.HtmlHelperCode)
        Me.HtmlHelperCode = Me.ReplacePagePseudoHTMLLanguage(Me.HtmlHelperCode, True)
        ' This is the only call in this block that passes False to ReplacePagePseudoHTMLLanguage;
        ' the header, footer, helper and layout code all pass True.
        Me.ResourceAccessLevelCode = Me.ReplacePagePseudoHTMLLanguage(Me.ResourceAccessLevelCode, False)
        Me.UtilComponentTemplate = Me.ReplacePagePseudoIcons(Me.UtilComponentTemplate)

        ' These paths are built by plain concatenation, so ProjectDir and ViewPagesDir must
        ' already end with a path separator.
        Me.WriteProjectFile(Me.ProjectDir & Me.ViewPagesDir & "components/appheader.php", Me.AppHeaderTemplate)
        Me.WriteProjectFile(Me.ProjectDir & Me.ViewPagesDir & "components/appfooter.php", Me.AppFooterTemplate)
        Me.WriteProjectFile(Me.ProjectDir & Me.ViewPagesDir & "components/utils.php", Me.UtilComponentTemplate)
        Me.WriteProjectFile(Me.ProjectDir & Me.HelperDir & "Html.php", Me.HtmlHelperCode)
        SetPublishProjectProgree(75)

        SetProjectConfig()
        SetPublishProjectProgree(85)

        Me.WriteProjectFile(Me.ProjectDir & "config.php", Me.ProjectConfigCode)
        SetProjectSystemController()
        Me.WriteProjectFile(Me.ProjectDir & "system/BaseController.php", Me.ProjectSystemControllerCode)
        SetPublishProjectProgree(90)

        ' This writes the access-level code after its placeholders were stripped and its language
        ' placeholders resolved above.
        Me.WriteProjectFile(Me.ProjectDir & Me.LibsDir & "PageAccessManager.php", Me.ResourceAccessLevelCode)
        SetPublishProjectProgree(95)

        Dim strl As String

        ' One language file per language of CodeLang, named after the lowercased language name.
        ' For example, "English" is written as languages/english.ini. Every file holds every key;
        ' a key that is one of the language's phrases gets that language's text, any other key
        ' the default text.
        If SystemConfig.EnableMultiLanguage Then
            For Each lang As AppLanguage In CodeLang
                strl = ""
                ' Keys are sorted by Label for each language, so every .ini file lists its keys in
                ' the same alphabetical order.
                For Each keyrans As LabelValue In (From c As LabelValue In AllLangKeys Order By c.Label).ToList
                    ' Keys beginning with PWORD_ are written only when login and registration are
                    ' configured; all other keys are always written.
                    If LoginRegistrationConfig.isConfigured Or Not keyrans.Label.StartsWith("PWORD_") Then
                        ' If several phrases share a key's name, the first one is used.
                        Dim langphrase = lang.Phrases.FirstOrDefault(Function(ph) ph.Name = keyrans.Label)
                        ' Removes "PWORD_" wherever it appears in the label, lowercases the key
                        ' and wraps the value in double quotes, with a blank line after each
                        ' entry. For example, the label "PWORD_Save" with the phrase "Guardar"
                        ' becomes save = "Guardar".
                        strl = strl & keyrans.Label.Replace("PWORD_", "").ToLower & " = " & Chr(34) & If(langphrase Is Nothing, keyrans.Value, langphrase.Phrase) & Chr(34) & vbCrLf & vbCrLf
                    End If
                Next

                'create the language file
                WriteProjectFile(Me.ProjectDir & "languages/" & lang.Name.ToLower & ".ini", strl)
            Next
        End If

        ' Each enabled plugin fills its own placeholders in every layout code. The placeholders of
        ' disabled plugins stay in place until the regReplacePseudoCode pass near the end of the
        ' layout loop removes them.
        If Me.includehtmleditor Then
            'replace the html editor plugin links
            Dim strpluginjs, strplugincss As String
            strpluginjs = CodeViews("htmleditorpluginjs")
            strplugincss = CodeViews("htmleditorplugincss")

            For Each projcode In ProjectLayoutCodes
                projcode.Code = ReplacePseudoCode(projcode.Code, "htmleditorpluginjs", strpluginjs, False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "htmleditorplugincss", strplugincss, False, False)
            Next


            ' The editor's Vue component goes into VueScriptCode only when the editor is included.
            ' Otherwise its placeholder is stripped just before vue-script.js is written.
            VueScriptCode = ReplacePseudoCode(VueScriptCode, "vuetrumbowygcomponent", CodeSys("vuetrumbowygcomponent"), False, False)
        End If

        If includedateplugin Then
            Dim strjs, strcss As String
            strjs = CodeViews("datepluginjs")
            strcss = CodeViews("dateplugincss")

            For Each projcode In ProjectLayoutCodes
                projcode.Code = ReplacePseudoCode(projcode.Code, "datepluginjs", strjs, False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "dateplugincss", strcss, False, False)
            Next

            VueScriptCode = ReplacePseudoCode(VueScriptCode, "vueflatpickrcomponent", CodeSys("vueflatpickrcomponent"), False, False)
        End If

        ' Unlike the editor and date plugins, selectize adds nothing to VueScriptCode; it only
        ' fills placeholders in the layout code.
        If includeselectizeditor Then
            Dim strcss, strjs, strinit As String
            strcss = CodeViews("selectizeplugincss")
            strjs = CodeViews("selectizepluginjs")
            strinit = CodeViews("selectizeplugininit")

            For Each projcode In ProjectLayoutCodes
                projcode.Code = ReplacePseudoCode(projcode.Code, "selectizeplugincss", strcss, False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "selectizepluginjs", strjs, False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "selectizeplugininit", strinit, False, False)
            Next

        End If

        If Me.includefileuploadplugin Then
            'replace the file upload plugin links
            Dim strpluginjs, strplugincss, strinit As String
            strpluginjs = CodeViews("fileuploadpluginjs")
            strplugincss = CodeViews("fileuploadplugincss")
            strinit = CodeViews("fileuploadplugininit")

            For Each projcode In ProjectLayoutCodes
                projcode.Code = ReplacePseudoCode(projcode.Code, "fileuploadplugincss", strplugincss, False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "fileuploadpluginjs", strpluginjs, False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "fileuploadplugininit", strinit, False, False)
            Next
        End If

        If includechartplugin Then
            For Each projcode In ProjectLayoutCodes
                ' Looks up the CodeViews entry again on every pass through the loop, once for each
                ' layout code.
                projcode.Code = ReplacePseudoCode(projcode.Code, "chartsplugin", CodeViews("chartsplugin"), False, False)
            Next
        End If

        If IncludeGoogleMap Then
            For Each projcode In ProjectLayoutCodes
                projcode.Code = ReplacePseudoCode(projcode.Code, "googlemapscript", CodeViews("googlemapscript"), False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "googlemapinitscript", CodeViews("googlemapinitscript"), False, False)
            Next
        End If

        If Me.IncludeImagePreviewPlugin Then
            For Each projcode In ProjectLayoutCodes
                projcode.Code = ReplacePseudoCode(projcode.Code, "imagepreviewplugincss", CodeViews("imagepreviewplugincss"), False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "imagepreviewpluginjs", CodeViews("imagepreviewpluginjs"), False, False)
            Next
        End If

        Try
            ' The template's assets are copied with the flag set to True. A failure is logged and
            ' publishing continues.
            CopyDirectory(SystemConfig.TemplateInfo.TemplatePath & "\assets", Me.ProjectDir & "assets", True)
        Catch ex As Exception
            SetPublishLog(ex.StackTrace)
        End Try

        ' Built from the lowercased template name, so a template named "Dark" gives
        ' bootstrap-theme-dark.css. The same name goes into the CSS include text and is used to
        ' copy the theme file below.
        Dim themecssfile As String = "bootstrap-theme-" & SystemConfig.TemplateInfo.Name.ToLower & ".css"

        'for the css and js includes
        Dim csincludetxt = My.Computer.FileSystem.ReadAllText(IO.Path.Combine(SystemConfig.TemplateInfo.TemplatePath, "_cssincludes.txt"))
        ' The _cssincludes.txt file read just above is outside any Try. If it is missing, the
        ' exception ends the worker and RunWorkerCompleted shows the publish error.
        csincludetxt = Me.ReplacePseudoCode(csincludetxt, "themename", themecssfile, False, False)

        Dim stylecssfile As String = ""
        ' The menu style's CSS is optional; when the file is missing it adds an empty string.
        If File.Exists(SystemConfig.SelectedMenuStyle.Css) Then
            stylecssfile = My.Computer.FileSystem.ReadAllText(SystemConfig.SelectedMenuStyle.Css)
        End If


        Try
            ' The result is stored back into CustomCssHelperCode: user CSS first, then the
            ' existing custom CSS, then the menu style CSS. Each run therefore builds on whatever
            ' value the field holds when the run starts.
            Me.CustomCssHelperCode = SystemConfig.UserCssHelperCode & Me.CustomCssHelperCode & stylecssfile
            WriteProjectFile(IO.Path.Combine(Me.ProjectDir, Me.CssDir & "custom-style.css"), Me.CustomCssHelperCode)
        Catch ex As Exception
            SetPublishLog(ex.StackTrace)
        End Try


        Try
            'save the main javascript code to the system
            Me.VueScriptCode = Me.ReplacePagePseudoIcons(Me.VueScriptCode)
            Me.VueScriptCode = Me.regReplacePseudoCode.Replace(Me.VueScriptCode, "")
            Me.WriteProjectFile(IO.Path.Combine(Me.ProjectDir, Me.JsDir & "vue-script.js"), Me.VueScriptCode)
        Catch ex As Exception
            SetPublishLog(ex.StackTrace)
        End Try

        'Copy the boostrap to css dir if it doesnt exists
        Try
            ' The theme CSS is copied only when the project does not have it yet. A theme file
            ' already in the project is never overwritten by a publish.
            If Not My.Computer.FileSystem.FileExists(IO.Path.Combine(Me.ProjectDir, Me.CssDir & themecssfile)) Then
                My.Computer.FileSystem.CopyFile(SystemConfig.TemplateInfo.CssPath, IO.Path.Combine(Me.ProjectDir, Me.CssDir & themecssfile), True)
            End If
        Catch ex As Exception
            SetPublishLog(ex.StackTrace)
        End Try

        ' Like the CSS include file, this read is outside any Try, so a missing _jsincludes.txt
        ' fails the whole publish.
        Dim jsincludetext = My.Computer.FileSystem.ReadAllText(IO.Path.Combine(SystemConfig.TemplateInfo.TemplatePath, "_jsincludes.txt"))

        ' Each layout code gets the includes, scripts, routes and login-dependent snippets.
        ' Leftovers are then stripped, icons and language are resolved, and the result is written
        ' under LayoutDir using the code's Name.
        For Each projcode In ProjectLayoutCodes
            projcode.Code = ReplacePseudoCode(projcode.Code, "themecssinclude", csincludetxt, False, False)
            projcode.Code = ReplacePseudoCode(projcode.Code, "themejsinclude", jsincludetext, False, False)

            'replace the vue script
            If SystemConfig.PublishToProduction Then
                ' PublishToProduction chooses between the production and development Vue script
                ' snippets.
                projcode.Code = ReplacePseudoCode(projcode.Code, "vuescript", CodeViews("vuejsscript_production"), False, False)
            Else
                projcode.Code = ReplacePseudoCode(projcode.Code, "vuescript", CodeViews("vuejsscript_development"), False, False)
            End If

            projcode.Code = ReplacePseudoCode(projcode.Code, "allvuecomponenttemplate", AllVueComponentTemplateStatement, False, False)
            projcode.Code = ReplacePseudoCode(projcode.Code, "allcomponentfilename", AllVueComponentFilename, False, False)

            projcode.Code = ReplacePseudoCode(projcode.Code, "allvueroutecomponent", AllVueRouterStatement, False, False)

            ' Only the four pack codes mi, sl, fa and dp are mapped. Any other value leaves
            ' pagefontcss to be stripped later.
            If SystemConfig.IconPack = "mi" Then
                projcode.Code = ReplacePseudoCode(projcode.Code, "pagefontcss", "material-icons", False, False)
            ElseIf SystemConfig.IconPack = "sl" Then
                projcode.Code = ReplacePseudoCode(projcode.Code, "pagefontcss", "simple-line-icons", False, False)
            ElseIf SystemConfig.IconPack = "fa" Then
                projcode.Code = ReplacePseudoCode(projcode.Code, "pagefontcss", "font-awesome", False, False)
            ElseIf SystemConfig.IconPack = "dp" Then
                projcode.Code = ReplacePseudoCode(projcode.Code, "pagefontcss", "drip-icons", False, False)
            End If

            ' Only the exact name "Arabic" adds the right-to-left attributes; for any other
            ' language the placeholder is stripped.
            If SystemConfig.DefaultLanguage = "Arabic" Then
                projcode.Code = ReplacePseudoCode(projcode.Code, "directionforarabic", " dir='rtl' lang='ar'", False, False)
            End If

            ' Any submenu style other than "dropdown", compared case-insensitively, gets the
            ' submenu include statement.
            If SystemConfig.SelectedMenuStyle.SubMenuStyle.ToLower <> "dropdown" Then
                projcode.Code = ReplacePseudoCode(projcode.Code, "submenuincludestatement", CodeViews("submenuincludestatement"), False, False)
            End If

            ' The snippet is re-read and refilled for each layout code, so the filename
            ' substitution always starts from the unfilled text.
            Dim vLocale As String = CodeViews("veevalidatelang")
            ' DefaultLanguage must match the Name of some CodeLang entry. Otherwise
            ' FirstOrDefault returns Nothing, reading .ID throws, and the publish stops inside the
            ' worker.
            Dim langid As String = Me.CodeLang.FirstOrDefault(Function(fu) fu.Name = SystemConfig.DefaultLanguage).ID
            ' The matching language's ID fills both the snippet's filename placeholder and the
            ' separate locale-id placeholder below.
            vLocale = Me.ReplacePseudoCode(vLocale, "filename", langid, False, False)

            projcode.Code = ReplacePseudoCode(projcode.Code, "veevalidatelang", vLocale, False, False)
            projcode.Code = ReplacePseudoCode(projcode.Code, "veevalidatelocaleid", langid, False, False)


            ' For example, NavbarVariant "Primary" with light text gives "bg-primary navbar-dark".
            Dim navbarclass = "bg-" & SystemConfig.TemplateInfo.NavbarVariant.ToLower
            If SystemConfig.TemplateInfo.NavbarLightText Then
                navbarclass &= " navbar-dark"
            Else
                navbarclass &= " navbar-light"
            End If

            projcode.Code = ReplacePseudoCode(projcode.Code, "navbarclass", navbarclass, False, False)

            If LoginRegistrationConfig.isConfigured Then

                ' The multi-dashboard code is used only when a role field is set and there is more
                ' than one dashboard page; otherwise the single-dashboard code is used.
                If LoginRegistrationConfig.RoleField <> "" And DashboardPages.Count > 1 Then
                    Dim strdashboards As String

                    strdashboards = CodeActions("multidashboard")
                    Dim initstr As String = ""

                    For Each dshpag As DashboardPage In Me.DashboardPages
                        initstr &= "'" & dshpag.Name.ToLower & "', "
                    Next
                    ' Pages Home, Admin and Sales build "'home', 'admin', 'sales', ". Removing
                    ' "'home'," leaves " 'admin', 'sales', ", and trimming spaces and then commas
                    ' gives "'admin', 'sales'". Every entry ends in ", ", so home is removed
                    ' wherever it appears in the list.
                    initstr = initstr.Replace("'home',", "").Trim.Trim(",")

                    strdashboards = ReplacePseudoCode(strdashboards, "arralldashboards", initstr, False, False)
                    projcode.Code = ReplacePseudoCode(projcode.Code, "dashboards", strdashboards, False, False)

                Else
                    projcode.Code = ReplacePseudoCode(projcode.Code, "dashboards", CodeActions("singledashboard"), False, False)
                End If

                projcode.Code = ReplacePseudoCode(projcode.Code, "pagebodyid", CodeViews("layoutpageidwithlogin"), False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "activeuserinit", CodeViews("activeuserinit"), False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "checkactiveuser", CodeViews("checkactiveuser"), False, False)

            Else

                projcode.Code = ReplacePseudoCode(projcode.Code, "pagebodyid", CodeViews("layoutpageidwithoutlogin"), False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "dashboards", CodeActions("singledashboard"), False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "activeuserinit", CodeViews("activeuseruninit"), False, False)
                projcode.Code = ReplacePseudoCode(projcode.Code, "checkactiveuser", CodeViews("uncheckactiveuser"), False, False)

            End If

            ' The footer view is inserted only when IncludePageFooter is set; otherwise its
            ' placeholder is stripped.
            If AppSettings.IncludePageFooter Then
                projcode.Code = ReplacePseudoCode(projcode.Code, "includepagefooter", CodeViews("appfooter"), False, False)
            End If

            ' Runs before leftover placeholders are stripped on the next step.
            Me.ReplaceAllLoginParamenter(projcode.Code)

            ' This follows the same order as the header: strip the leftovers, then resolve icons,
            ' then resolve language.
            projcode.Code = Me.regReplacePseudoCode.Replace(projcode.Code, "")

            projcode.Code = Me.ReplacePagePseudoIcons(projcode.Code)
            projcode.Code = Me.ReplacePagePseudoHTMLLanguage(projcode.Code, True)
            WriteProjectFile(Me.ProjectDir & Me.LayoutDir & projcode.Name, projcode.Code)
        Next

        SetPublishProjectProgree(100)
        ' StartProjectPublish checks IsProjectPublished, so later previews can skip the full
        ' publish and its framework copy.
        Me.IsProjectPublished = True
        Me.HasRunPreviewFiles = True

        ' Starts PHP's built-in server at most once while PHPServerRunning stays True, and only
        ' for addresses containing "localhost:".
        If Not Me.PHPServerRunning And SystemConfig.SiteAddr.Contains("localhost:") Then
            Dim strsite As String = SystemConfig.SiteAddr
            Dim portpart As String = strsite.Substring(strsite.LastIndexOf(":") + 1)
            Dim tempaddr As String = portpart.Substring(0, Math.Min(4, portpart.Length)).Trim
            ' ShowWindow and permanent are both True, so cmd runs with /K and its window stays
            ' open hosting the server. WaitForProcessComplete is False, so the call does not wait.
            RunCMD("cd """ & Me.ProjectDir & """ & php -S localhost:" & tempaddr, True, False, True)
            Me.PHPServerRunning = True

        End If

        ' Control access must happen on the UI thread, so SetPreviewUrl is queued there instead of
        ' being called from the worker.
        BeginInvoke(New MethodInvoker(AddressOf SetPreviewUrl))
    End Sub

    ''' <summary>
    ''' Switches to the third tab. The first time, it navigates to SiteAddr. Later it navigates
    ''' again when ReloadPreviewWeb is False and refreshes the current page when it is True, as set
    ''' for previews of an already published project.
    ''' </summary>
    Private Sub SetPreviewUrl()
        TabControlWholePage.SelectedIndex = 2
        If Me.PreviewWebView.Url Is Nothing Then
            PreviewWebView.Navigate(SystemConfig.SiteAddr)
            TextBoxPreviewUrl.Text = SystemConfig.SiteAddr
        Else
            If Not ReloadPreviewWeb Then
                PreviewWebView.Navigate(SystemConfig.SiteAddr)
            Else
                PreviewWebView.Refresh()
            End If

            TextBoxPreviewUrl.Text = PreviewWebView.Url.ToString
        End If
    End Sub

    ''' <summary>
    ''' Only works if the worker has WorkerReportsProgress enabled; otherwise ReportProgress throws
    ''' InvalidOperationException. The value must also fit the progress bar's range.
    ''' </summary>
    Private Sub SetPublishProjectProgree(value As Integer)
        Me.BackgroundWorkerPublish.ReportProgress(value)
    End Sub

    Public Sub RunCMD(command As String, Optional ShowWindow As Boolean = False, Optional WaitForProcessComplete As Boolean = False, Optional permanent As Boolean = False)
        Dim cmd As New Process
        Dim cmdinfo As New ProcessStartInfo

        If ShowWindow AndAlso permanent Then
            ' Both flags together use cmd /K, which keeps the console open after the command;
            ' every other combination uses /C, which closes it.
            cmdinfo.Arguments = " " & Chr(47) & "K" & " " & command
        Else
            cmdinfo.Arguments = " " & Chr(47) & "C" & " " & command
        End If

        cmdinfo.FileName = "cmd.exe"
        cmdinfo.CreateNoWindow = Not ShowWindow

        If ShowWindow Then
            cmdinfo.WindowStyle = ProcessWindowStyle.Normal
        Else
            cmdinfo.WindowStyle = ProcessWindowStyle.Hidden
        End If

        cmd.StartInfo = cmdinfo
        cmd.Start()

        If WaitForProcessComplete Then
            ' Polls HasExited in a tight loop, blocking the calling thread until the process ends.
            While Not cmd.HasExited

            End While
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        'Publish the project to the project dir
        LoadPublishFiles()
        ' The publish files are loaded before the publish dialog opens.
        FormProjectPublish.ShowDialog()
    End Sub

    ''' <summary>
    ''' Calls made while the worker is busy are ignored without any message. The code buffers are
    ''' reset and refreshed before each run, so generation starts from current project state.
    ''' </summary>
    Public Sub StartProjectPublish(Optional setpreview As Boolean = False)

        If Not Me.BackgroundWorkerPublish.IsBusy Then

            ResetProjectCodes()
            HomeModelFunctions = ""
            Me.ComponentModelFunctionsList.Clear()

            UpdateCodes()

            If setpreview Then
                ' Cleared first so that a publish started from here navigates to the site instead
                ' of refreshing the page.
                Me.ReloadPreviewWeb = False
                'preview the project , first check if the project is published
                If Not Me.IsProjectPublished Or Not My.Computer.FileSystem.DirectoryExists(ProjectDir) Then
                    'ask the user if the wants to publish first before preview
                    If MsgBox("The Project is Not Yet Published , Do You Want To Publish the Project ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        ' Answering No still shows the preview tab through SetPreviewUrl, but no
                        ' publish runs.
                        MsgBox("Project Needs to be Published First !", MsgBoxStyle.Exclamation)
                        SetPreviewUrl()
                        Exit Sub
                    End If
                    ' The project has never been published or its folder is missing, so a full
                    ' publish runs, including the framework copy.
                    Me.PreviewProject = False
                    BackgroundWorkerPublish.RunWorkerAsync()
                Else
                    Me.ReloadPreviewWeb = True
                    ' An already published project is regenerated without the framework copy, and
                    ' the open preview page is refreshed.
                    Me.PreviewProject = True
                    BackgroundWorkerPublish.RunWorkerAsync()
                End If
            Else
                Me.PreviewProject = False
                BackgroundWorkerPublish.RunWorkerAsync()
            End If
        End If


    End Sub

    Private Sub BackgroundWorkerPublish_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerPublish.DoWork
        ' An exception thrown here does not crash the app; BackgroundWorker passes it to
        ' RunWorkerCompleted as e.Error.
        PublishProject()
    End Sub

    Private Sub BackgroundWorkerPublish_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerPublish.ProgressChanged
        ToolStripProgressBar1.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. After an error, PublishLogs is not written and
    ''' PublishedFirstCompleted is left unchanged.
    ''' </summary>
    Private Sub BackgroundWorkerPublish_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerPublish.RunWorkerCompleted
        ' A publish that threw shows its error instead, and is not counted as completed.
        If e.Error IsNot Nothing Then
            MsgBox("Project Publish Failed" & vbNewLine & vbNewLine & "Error message:" & e.Error.Message, MsgBoxStyle.Critical, "Publish Error")
            PublishCurrentFilePath.Text = ""
            ToolStripProgressBar1.Value = 0
            Return
        End If
        ' The completion dialog appears only for a full publish, not for a preview.
        If Not Me.PreviewProject Then
            FormPublishCompleted.ShowDialog()
        End If


        If PublishLogs <> "" Then
            Writelog(PublishLogs, True)
        End If
        Me.PublishedFirstCompleted = True

        PublishCurrentFilePath.Text = ""
        FlashFooterMsg("Project Publish Completed")
        ToolStripProgressBar1.Value = 0
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles SaveProjectToolStripMenuItem.Click, ToolStripButton1.Click

        'serialize all the alements here
        Try
            ' The first save asks for a location and returns after saving there. Later saves reuse
            ' ProjectObjectFilePath.
            If Not Me.IsProjectSavedFirstTime Then
                'show the save file to location
                Dim res As DialogResult = Me.DailogSaveProject.ShowDialog

                If res = Windows.Forms.DialogResult.OK Then
                    'save
                    SaveProjectObject(Me.DailogSaveProject.FileName)
                    Exit Sub

                ElseIf res = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    ' This handles dialog results other than OK and Cancel.
                    MsgBox("Something Went Wrong In Saving Your Project with the file name. Please try Again")
                    Exit Sub
                End If
            End If

            SaveProjectObject(Me.ProjectObjectFilePath)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ActiveActionFieldsDataGridView_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ActiveActionFieldsDataGridView.CellClick

        'set the active action field properties
        Try
            ' Clicks on the header row give a RowIndex of -1 and are ignored.
            If e.RowIndex >= 0 Then
                Me.ActActionFieldIndex = e.RowIndex
                setActiveActionFieldProperties()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        FormProjectTheme.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        FormProjectSettings.ShowDialog()
    End Sub

    Private Sub ToolStripButton10_Click_1(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ToolStripButton10.Click

        FormMenuConfiguration.ShowDialog()
    End Sub

    Private Sub TableDetailDataGridView_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewTablesDetail.CellValueChanged
        ' Only edits in the first column rebuild the database tree.
        If e.ColumnIndex = 0 Then UpdateDatabaseTreeView()
    End Sub

    Private Sub ActiveTableDataGridView_SelectionChanged(sender As Object, e As EventArgs) Handles ActiveActionFieldsDataGridView.SelectionChanged

    End Sub
End Class
