' Builds generated project source by filling text templates (from CodeViews, CodeActions and a
' sample file on disk) with project and login settings through ReplacePseudoCode, then stripping
' any placeholders still unfilled with regReplacePseudoCode. SetPageVueTemplate produces one
' page's Vue component. It clears the form-level filter and watch lists and sets
' CurrentWorkingActionPage. It then calls SetPageComponent, and only after that reads those lists
' and the page's mixins, so their contents depend on that call order. SaveAllControllerCode writes
' every PHP controller file. Its login branch must run before the shared controller templates are
' finished. ReplacePagePseudoHTMLLanguage and ReplacePagePseudoIcons turn language and icon
' placeholders into text or markup.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Text.RegularExpressions
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Reflection

Partial Class FormHome
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looked up by CodeID in ReplacePagePseudoHTMLLanguage; if this list is Nothing there, the
    ''' lookup throws, and that error is logged and swallowed.
    ''' </summary>
    Public AppLanguagePhrases As List(Of AppLanguagePhrase)
    ''' <summary>
    ''' Set by SetPageVueTemplate to the page being built, with a fresh VueComponentMixins list, so
    ''' anything appended during SetPageComponent is collected for that page only.
    ''' </summary>
    Public CurrentWorkingActionPage As ActionPage
    'global code collections


    Sub SetBrowsableProperty(Of T)(strPropertyName As String, bIsBrowsable As Boolean)
        Try
            ' An unknown property name gives Nothing here, and the next line then throws into the
            ' Catch.
            Dim propertyDescriptor As PropertyDescriptor = TypeDescriptor.GetProperties(GetType(T))(strPropertyName)
            Dim attributes As BrowsableAttribute = propertyDescriptor.Attributes(GetType(BrowsableAttribute))
            ' The lookup ignores case, so "Browsable" also finds a lower-case private field of
            ' that name.
            Dim isBrowsableField As FieldInfo = attributes.[GetType]().GetField("Browsable", BindingFlags.Instance Or BindingFlags.IgnoreCase Or BindingFlags.NonPublic)
            ' Mono keeps the value in the auto-property's backing field.
            If isBrowsableField Is Nothing Then isBrowsableField = attributes.[GetType]().GetField("<Browsable>k__BackingField", BindingFlags.Instance Or BindingFlags.NonPublic)
            ' If neither field name exists, isBrowsableField is still Nothing and this throws,
            ' leaving the attribute unchanged.
            isBrowsableField.SetValue(attributes, bIsBrowsable)
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so callers cannot tell whether the
            ' change took effect.
            MsgBox(ex.Message & " : Error Caused By SetBrowsableProperty")
        End Try
    End Sub


    ''' <summary>
    ''' Returns the finished component source for one page. Template placeholders are filled in a
    ''' fixed order: markup first, then the script's own placeholders, then the script into the
    ''' template, and finally any unfilled placeholders are removed.
    ''' </summary>
    Public Function SetPageVueTemplate(AcPageComp As ActionPage) As String
        Dim strContent As String = ""
        ' These lists are shared across pages; clearing them first keeps one page's filter data,
        ' watches and API filters out of the next page.
        VueCompDataList.Clear()
        VueCompWatchList.Clear()
        PHPCompApiFilterList.Clear()
        VueFilterGroupWatchList.Clear()
        CurrentWorkingActionPage = AcPageComp
        CurrentWorkingActionPage.VueComponentMixins = New List(Of String)
        Dim temp As String = CodeViews("VueComponentTemplateInclude")
        ' SetPageComponent runs before any shared list is read below, so entries it adds during
        ' this call are the ones inserted into the script.
        temp = ReplacePseudoCode(temp, "componenttemplate", SetPageComponent(AcPageComp.ViewComponents), False, False)

        Dim mainscript As String = AcPageComp.VueComponentScript
        'insert the data object into the vue component 
        Dim alldata As String = ""
        For Each obj In VueCompDataList
            ' Each entry becomes "label: value," with a comma after every entry, including the
            ' last. For example, Label "search" with Value "''" gives "search: '',".
            alldata += obj.Label + ": " + obj.Value + ","
        Next
        mainscript = ReplacePseudoCode(mainscript, "otherfilterdata", alldata, False, False)

        'insert the watch object for the non grouped filter fields
        alldata = ""
        For Each obj In VueCompWatchList
            ' Watch values are joined with no separator, so each Value must already carry its own
            ' punctuation.
            alldata += obj.Value
        Next
        mainscript = ReplacePseudoCode(mainscript, "otherfilterwatchdata", alldata, False, False)


        'insert the watch object for the filter group
        alldata = ""
        ' With no group entries, the allfilterparams and allfiltergroupchange placeholders stay
        ' unfilled and are removed at the end of the method.
        If VueFilterGroupWatchList.Count > 0 Then
            Dim names As New List(Of String)
            Dim lists As New List(Of String)
            Dim comma As String
            For Each obj In VueFilterGroupWatchList
                alldata += obj.Value
                lists.Add(obj.Label + "Filter")
                names.Add("this." + obj.Label)
            Next
            comma = String.Join(" + 'AND' + ", lists)
            ' Labels "status" and "type" give "this.status + this.type".
            Dim some As String = String.Join(" + ", names)
            mainscript = ReplacePseudoCode(mainscript, "allfilterparams", alldata, False, False)
            mainscript = ReplacePseudoCode(mainscript, "allfiltergroupchange", some, False, False)
        End If

        'insert all the filter commands in the controller code
        If PHPCompApiFilterList.Count > 0 Then
            Dim filterstring As String = ""
            For Each obj In PHPCompApiFilterList
                filterstring += obj.Value
            Next
            ' A plain replace of the marker text in the page's ControllerCode changes the page
            ' object itself. Once the marker is consumed, a later call for the same page cannot
            ' insert filters again.
            AcPageComp.ControllerCode = AcPageComp.ControllerCode.Replace("//page filter command", filterstring)

        End If


        Dim theothermixins As String = ""

        For Each onemixin In CurrentWorkingActionPage.VueComponentMixins
            ' Every mixin is prefixed with a comma, so ["a","b"] gives ",a,b" and no mixins gives
            ' an empty string.
            theothermixins &= "," + onemixin
        Next
        mainscript = ReplacePseudoCode(mainscript, "othermixins", theothermixins, False, False)
        ' mainscript goes into the template only after all of its own placeholders have been
        ' filled.
        temp = ReplacePseudoCode(temp, "componentscript", mainscript, False, False)

        'replace the data objects
        Dim strDataObjects As String = ""
        For Each obj In CurrentWorkingActionPage.VueDataObjects
            ' As with the filter data, each data object is written as "label:value," followed by a
            ' comma.
            strDataObjects += obj.Label + ":" + obj.Value + ","
        Next


        temp = ReplacePseudoCode(temp, "allpagedata", strDataObjects, False, False)

        ' The page named "userregister" (in any letter case) gets the fixed ID "Register"; every
        ' other page's ID comes from its table and page names.
        If AcPageComp.Name.ToLower = "userregister" Then
            temp = ReplacePseudoCode(temp, "componentID", "Register", False, False)
        Else
            temp = ReplacePseudoCode(temp, "componentID", GetVueComponentID(AcPageComp.Table.Name, AcPageComp.Name), False, False)
        End If

        ' Any placeholder not filled above is deleted, so the output never contains leftover
        ' pseudo code.
        strContent = regReplacePseudoCode.Replace(temp, "")
        Return strContent
    End Function

    ''' <summary>
    ''' Writes all PHP controllers into ProjectDir + ControllerDir. When login is configured, the
    ''' Account and Passwordmanager controllers are written first. Each table with GeneratePage set
    ''' gets its own controller, followed by Components, Index, Home and Report.
    ''' </summary>
    Private Sub SaveAllControllerCode()

        ' This value fills every "controllertype" placeholder, so all generated controllers extend
        ' the same base class name.
        Dim controllerType As String = "BaseController"

        If LoginRegistrationConfig.isConfigured Then
            controllerType = "SecureController"
        End If

        Dim result As String = ""
        Dim index_result As String
        Dim account_php_class_code As String = CodeActions("account_class_controller")
        Dim components_php_class_code As String
        Dim dashboard_php_class_code As String
        Dim report_php_class_code As String
        Dim authStatement As String


        ' Only this branch builds the login-specific index template and writes the account and
        ' password controllers; otherwise the index uses the no-login template.
        If LoginRegistrationConfig.isConfigured Then
            index_result = CodeActions("index_class_controller")


            ' Assumes the LoginTable exists while login is configured. Its
            ' accountedit page and the password field below are also used without a check for
            ' Nothing.
            Dim tb = ActiveTables.FirstOrDefault(Function(b) b.Name = LoginRegistrationConfig.LoginTable)


            If LoginRegistrationConfig.AllowUserToRegister Then
                ' The register page's controller code is inserted into the index controller only
                ' when users may register.
                index_result = ReplacePseudoCode(index_result, "registerfunction", LoginRegistrationConfig.RegisterActionPage.ControllerCode, False, False)
                If LoginRegistrationConfig.EnableEmailVerification Then
                    'get the email verification functions
                    Dim emailverify As String = CodeActions("emailverificationfunctions")
                    index_result = ReplacePseudoCode(index_result, "emailverificationfunctions", emailverify, False, False)
                    'replace the check email verification method
                    index_result = ReplacePseudoCode(index_result, "checkemailverification", CodeActions("logincheckemailstatusstatement"), False, False) 'the code here is for emailchange verify is stored in the account method

                    ' Email changes go through the verification code, and the account update also
                    ' sets email_status back to "not verified".
                    account_php_class_code = ReplacePseudoCode(account_php_class_code, "changeemailactionafter", CodeActions("emailchange_verify"), False, False)
                    account_php_class_code = ReplacePseudoCode(account_php_class_code, "setemailstatusafter", ",'email_status'=>'not verified'", False, False)

                Else
                    account_php_class_code = ReplacePseudoCode(account_php_class_code, "changeemailactionafter", CodeActions("emailchange_no_verify"), False, False)
                End If
            End If
            'work on the password verification method
            Dim passwordfield = LoginRegistrationConfig.RegisterActionPage.FormFields.FirstOrDefault(Function(rx) rx.FieldName = LoginRegistrationConfig.PasswordField)
            ' "PHP_Default" and "No Hashing" each select a fixed verify snippet. Any other value
            ' selects the simple-hashing snippet, and that value itself is written into the
            ' hashfunction placeholder, so it must be the name of a hash function.
            If passwordfield.TextBoxPasswordProperties.PasswordHashing = "PHP_Default" Then
                index_result = ReplacePseudoCode(index_result, "passwordverifystatement", CodeActions(
                "passwordverifydefault"), False, False)

            ElseIf passwordfield.TextBoxPasswordProperties.PasswordHashing = "No Hashing" Then
                index_result = ReplacePseudoCode(index_result, "passwordverifystatement", CodeActions(
                "passwordverifynohashing"), False, False)
            Else
                index_result = ReplacePseudoCode(index_result, "passwordverifystatement", CodeActions(
                "passwordverifysimplehashing"), False, False)
                index_result = ReplacePseudoCode(index_result, "hashfunction", passwordfield.TextBoxPasswordProperties.PasswordHashing, False, False)
            End If
            ''update the edit function for accounts
            'edit account
            'updates the editaccount function 
            Dim oneaccountpage As ActionPage = tb.ActionPages.FirstOrDefault(Function(px) px.Name.ToLower = "accountedit")
            'rename the edit function

            Dim editaccountfunction As String = oneaccountpage.ControllerCode

            ' The accountedit page's function is renamed to edit() and every $rec_id becomes
            ' USER_ID, so the account controller edits the record identified by USER_ID instead of
            ' taking an ID argument.
            editaccountfunction = editaccountfunction.Replace("function accountedit($rec_id=null)", "function edit()")
            editaccountfunction = editaccountfunction.Replace("$rec_id", "USER_ID")
            'added user photo processing
            editaccountfunction = editaccountfunction.Replace("if($bool){", "if($bool){" & CodeActions("actionafteraccountupdate"))
            account_php_class_code = ReplacePseudoCode(account_php_class_code, "editaccountfunction", editaccountfunction, False, False)
            'replace the editaccountfunction
            ''end work on the editr


            'Get the AuthMethod

            authStatement = CodeActions("login_auth_method_statement")

            ' Both special auth methods need a non-empty EmailField. "Username Or Email" switches
            ' to the second statement. "Email Only" keeps the first statement but points its
            ' usernamefield placeholder at the email field. Any other case keeps the plain
            ' username statement.
            If LoginRegistrationConfig.AuthMethod = "Username Or Email" And LoginRegistrationConfig.EmailField <> "" Then
                authStatement = CodeActions("login_auth_method_statement2")
            ElseIf LoginRegistrationConfig.AuthMethod = "Email Only" And LoginRegistrationConfig.EmailField <> "" Then
                ' This is filled before the generic usernamefield replacement on index_result
                ' below; because the placeholder is already consumed, the email field is not
                ' overwritten by the username field.
                authStatement = ReplacePseudoCode(authStatement, "usernamefield", LoginRegistrationConfig.EmailField, False, False)
            End If


            index_result = ReplacePseudoCode(index_result, "authmethodstatement", authStatement, False, False)

            index_result = ReplacePseudoCode(index_result, "emailfield", LoginRegistrationConfig.EmailField, False, False)
            index_result = ReplacePseudoCode(index_result, "usernamefield", LoginRegistrationConfig.UserNameField, False, False)
            index_result = ReplacePseudoCode(index_result, "userphotofield", LoginRegistrationConfig.PhotoField, False, False)
            index_result = ReplacePseudoCode(index_result, "passwordfield", LoginRegistrationConfig.PasswordField, False, False)
            index_result = ReplacePseudoCode(index_result, "tablename", LoginRegistrationConfig.LoginTable, False, False)
            ' defaultpage keeps its original case here; the lower-cased value from
            ' ReplaceAllLoginParamenter only reaches placeholders still unfilled when it runs.
            index_result = ReplacePseudoCode(index_result, "defaultpage", ProjectDefaultPage, False, False)
            index_result = ReplacePseudoCode(index_result, "useridfield", LoginRegistrationConfig.UserIDField, False, False)


            ''update the account class page
            account_php_class_code = ReplacePseudoCode(account_php_class_code, "emailfield", LoginRegistrationConfig.EmailField, False, False)
            account_php_class_code = ReplacePseudoCode(account_php_class_code, "usernamefield", LoginRegistrationConfig.UserNameField, False, False)
            account_php_class_code = ReplacePseudoCode(account_php_class_code, "userphotofield", LoginRegistrationConfig.PhotoField, False, False)
            account_php_class_code = ReplacePseudoCode(account_php_class_code, "passwordfield", LoginRegistrationConfig.PasswordField, False, False)
            account_php_class_code = ReplacePseudoCode(account_php_class_code, "tablename", LoginRegistrationConfig.LoginTable, False, False)
            account_php_class_code = ReplacePseudoCode(account_php_class_code, "defaultpage", ProjectDefaultPage, False, False)
            account_php_class_code = ReplacePseudoCode(account_php_class_code, "useridfield", LoginRegistrationConfig.UserIDField, False, False)
            ' The password reset code is read from disk; a missing file throws, and this method
            ' does not catch it.
            Dim password_php_class_code As String = My.Computer.FileSystem.ReadAllText(SystemSampleCodesDirectory + "passwordresetfunctions.php")
            account_php_class_code = ReplacePseudoCode(account_php_class_code, "controllertype", controllerType, False, False)

            ' Index and account placeholders are mostly filled already, so these calls mainly fill
            ' the password reset code, including its useridfield taken from the login table's
            ' primary key.
            ReplaceAllLoginParamenter(account_php_class_code)
            ReplaceAllLoginParamenter(index_result)
            ReplaceAllLoginParamenter(password_php_class_code)

            'remove pseudocode that was not replaced and replace html language
            account_php_class_code = regReplacePseudoCode.Replace(account_php_class_code, "")
            account_php_class_code = ReplacePagePseudoHTMLLanguage(account_php_class_code, False)
            password_php_class_code = ReplacePagePseudoHTMLLanguage(password_php_class_code, False)
            'create controllers
            WriteProjectFile(ProjectDir + ControllerDir + "AccountController.php", "<?php " + vbNewLine + account_php_class_code)
            WriteProjectFile(ProjectDir + ControllerDir + "PasswordmanagerController.php", "<?php " + vbNewLine + password_php_class_code)


        Else
            ' Without login, no account or password controllers are written, and the index
            ' template has no login placeholders.
            index_result = CodeActions("index_no_login_class_controller")
        End If

        If SystemConfig.EnableMultiLanguage Then
            index_result = ReplacePseudoCode(index_result, "setlanguagefunction", CodeActions("setlanguagefunction"), False, False)
        End If

        dashboard_php_class_code = CodeActions("dashboard_class_controller")
        report_php_class_code = CodeActions("report_class_controller")
        'get the normal code structure
        Dim local_class_code = ""

        Dim tbcm As DBTable


        For Each tbcm In ActiveTables
            ' Tables with GeneratePage off get no controller file.
            If Not tbcm.GeneratePage Then Continue For
            local_class_code = generateClassCode(tbcm)
            local_class_code = ReplacePseudoCode(local_class_code, "controllertype", controllerType, False, False)
            local_class_code = ReplacePagePseudoHTMLLanguage(local_class_code, False)
            ' In multiline mode this removes whitespace-only lines with their line breaks; because
            ' \s+ can span newlines, a run of blank lines collapses as well.
            local_class_code = Regex.Replace(local_class_code, "^\s+$[\r\n]*", String.Empty, RegexOptions.Multiline)
            Try
                ' The write is inside a per-table Try, so one failed file is logged and the loop
                ' continues with the next table.
                WriteProjectFile(ProjectDir + ControllerDir + UppercaseFirst(tbcm.Name) + "Controller.php", "<?php " + vbNewLine + local_class_code)
            Catch ex As Exception
                SetPublishLog(ex.StackTrace)
            End Try
        Next

        index_result = ReplacePseudoCode(index_result, "controllertype", controllerType, False, False)
        ' Unfilled placeholders are stripped from the index code here and from the components code
        ' below.
        index_result = regReplacePseudoCode.Replace(index_result, "")
        dashboard_php_class_code = ReplacePseudoCode(dashboard_php_class_code, "controllertype", controllerType, False, False)
        report_php_class_code = ReplacePseudoCode(report_php_class_code, "controllertype", controllerType, False, False)
        components_php_class_code = CodeActions("components_class_controller")
        'add model class function
        If HomeModelFunctions <> "" Then
            ' The allclassfunctions placeholder is filled only when HomeModelFunctions has
            ' content; otherwise it is removed by the strip that follows.
            components_php_class_code = ReplacePseudoCode(components_php_class_code, "allclassfunctions", HomeModelFunctions, False, False)
        End If

        components_php_class_code = regReplacePseudoCode.Replace(components_php_class_code, "")


        'create controller--------------------------------------------------------------------
        Try
            WriteProjectFile(ProjectDir + ControllerDir + "ComponentsController.php", "<?php " + vbNewLine + components_php_class_code)
        Catch ex As Exception
            SetPublishLog(ex.StackTrace)
        End Try

        index_result = ReplacePagePseudoHTMLLanguage(index_result, False)
        dashboard_php_class_code = ReplacePagePseudoHTMLLanguage(dashboard_php_class_code, False)
        report_php_class_code = ReplacePagePseudoHTMLLanguage(report_php_class_code, False)
        'create controllers
        WriteProjectFile(ProjectDir + ControllerDir + "IndexController.php", "<?php " + vbNewLine + index_result)
        WriteProjectFile(ProjectDir + ControllerDir + "HomeController.php", "<?php " + vbNewLine + dashboard_php_class_code)
        WriteProjectFile(ProjectDir + ControllerDir + "ReportController.php", "<?php " + vbNewLine + report_php_class_code)
    End Sub

    ''' <summary>
    ''' Fills the shared login placeholders in code, which is passed ByRef. Failures in the first
    ''' block are swallowed silently, and the user ID step still runs. If the login table is not in
    ''' ActiveTables, First throws, that error is swallowed too, and useridfield stays unfilled.
    ''' </summary>
    Private Sub ReplaceAllLoginParamenter(ByRef code As String)
        Try
            code = ReplacePseudoCode(code, "defaultpage", ProjectDefaultPage.ToLower, False, False)
            code = ReplacePseudoCode(code, "emailfield", LoginRegistrationConfig.EmailField, False, False)
            code = ReplacePseudoCode(code, "passwordfield", LoginRegistrationConfig.PasswordField, False, False)
            code = ReplacePseudoCode(code, "tablename", LoginRegistrationConfig.LoginTable, False, False)
            code = ReplacePseudoCode(code, "usernamefield", LoginRegistrationConfig.UserNameField, False, False)
            code = ReplacePseudoCode(code, "userphotofield", LoginRegistrationConfig.PhotoField, False, False)
        Catch ex As Exception
        End Try
        Try
            If LoginRegistrationConfig.isConfigured Then
                code = ReplacePseudoCode(code, "useridfield", ActiveTables.First(Function(x) x.Name = LoginRegistrationConfig.LoginTable).PrimaryKey, False, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Underscores are removed from the page name before formatting, so "list_view" and "listview"
    ''' give the same component name.
    ''' </summary>
    Function GetVueComponentName(tbname As String, pagename As String) As String
        pagename = pagename.Replace("_", "")
        Dim result As String = FormatClassName(tbname) + FormatClassName(pagename) + "Component"
        Return result
    End Function

    Function GetVueComponentID(tbname As String, pagename As String) As String
        pagename = pagename.Replace("_", "")
        ' ProperCase capitalises the first letter of each word and lower-cases the rest, so a
        ' sanitised page name "ListView" becomes "Listview".
        Dim result As String = AppFunc.SanitizeStringVariable(tbname, "") + StrConv(AppFunc.SanitizeStringVariable(pagename, ""), VbStrConv.ProperCase)
        Return result
    End Function

    Function GetPageApiPath(page As ActionPage) As String


        ' Table "Orders" with page "List" gives "orders/list".
        Dim result As String = page.Table.Name.ToLower + "/" + page.Name.ToLower
        Return result
    End Function

    'this function replaces page pseudo code eg [html-lang-dashboard] that contains html
    Function ReplacePagePseudoHTMLLanguage(page As String, Optional ishtml As Boolean = True) As String

        Try
            ' Group 1 of each match is the phrase code. The replacement rebuilds "[html-lang-" +
            ' code + "]", so only text in exactly that form is replaced, and codes with no phrase
            ' entry stay in the page.
            For Each r As Match In regReplacePseudoHtmlLang.Matches(page)
                Dim pagephrase = r.Groups.Item(1).Value()
                Dim phrase = AppLanguagePhrases.FirstOrDefault(Function(ph) ph.CodeID = pagephrase)
                If phrase IsNot Nothing Then
                    Dim defaultTranslation = ""
                    ' Callers generating PHP pass False to get the non-HTML translation form.
                    If ishtml Then
                        defaultTranslation = SetDefaultHtmlTranslation("", phrase.Phrase, "")
                    Else
                        defaultTranslation = SetDefaultTranslation("", phrase.Phrase, "")
                    End If

                    Dim pseudoCode = "[html-lang-" + pagephrase + "]"
                    ' Replace substitutes every occurrence, so later matches of the same code find
                    ' nothing left and change nothing.
                    page = page.Replace(pseudoCode, defaultTranslation)

                End If
            Next
        Catch ex As Exception
            ' On error the page is returned with the replacements made so far.
            Writelog(ex.Message, True)
        End Try
        Return page
    End Function

    'this function replaces page pseudo code eg [vradicon[menu_icon]vradicon]
    Function ReplacePagePseudoIcons(page As String) As String

        Dim iconText, iconName As String
        Dim pageStrings() As String

        Try
            For Each r As Match In regReplacePseudoIcon.Matches(page)
                'icon found
                pageStrings = r.Groups.Item(2).Value().Split("|"c)
                iconName = pageStrings.First()
                iconText = pageStrings.Last()
                ' Icon names not found in CodeIcons are left in the page unchanged.
                If CodeIcons.Contains(iconName) Then
                    Dim iconHTML As String = CodeIcons.Item(iconName)
                    Dim iconPseudoText As String = "vradicon[" + iconName + "]vradicon"
                    'check if an icon text is used i.e the string has an icon|text structured format
                    If iconText <> "" And Not iconText = iconName Then
                        'a text was used to describe this icon
                        iconPseudoText = String.Concat("vradicon[", iconName, "|", iconText, "]vradicon")
                        ' The text is inserted at the start of every attribute value, so class="x"
                        ' becomes class="Open x".
                        iconHTML = iconHTML.Replace("=""", "=""" + iconText + " ")
                    End If
                    page = page.Replace(iconPseudoText, iconHTML)
                End If

            Next
        Catch ex As Exception
            Writelog(ex.Message, True)
        End Try

        ' Errors are logged, and the page is returned with whatever icons were already replaced.
        Return page


    End Function


End Class
