' Holds the main form's project-wide state and the helpers that turn SQL text and code templates
' into generated model and controller code. Templates are looked up in CodeActions by key, and
' their "__name" markers are filled by ReplacePseudoCode. SQL strings are split into query text
' and a parameter list by ParseSqlQuery, then inserted by SetQueryParams. The AddComponentModel
' methods append functions to the HomeModelFunctions text, and consult ComponentModelFunctionsList
' and that text so the same function is not emitted twice; both only grow in this file.
' UpdateCodes regenerates each active page's code, and generateClassCode joins the pages'
' controller code into one class.
Imports FastColoredTextBoxNS
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Data
Imports System.Data.OleDb
Imports System.Net
Imports System.Net.WebClient
Imports System.ComponentModel.Design
Imports System.Security.Permissions

Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

    Public AppVersion As String = "2.5.8"
    Public AppName As String = "PHPRad"
    ''' <summary>
    ''' Built once while the field initialisers run, in declaration order, so a later change to
    ''' AppVersion does not update this title.
    ''' </summary>
    Public AppTitle As String = "PHPRad Studio Classic Edition.  Version " & AppVersion
    Public AppComponentRootDir As String = "C:\Users\Developer\Documents\Visual Studio 2013\Projects\VueRad\VueRad\Components\"
    Public IsProjectPublished As Boolean = False
    Public IsProjectSavedFirstTime As Boolean = False
    Public IsProjectSaved As Boolean = False
    Public CombineAllClass As Boolean = True
    Public WrapperClass As String = ""
    Public ProjectObjectFilePath As String = ""
    Public SystemComponentDirectory As String = ""
    Public SystemSampleCodesDirectory As String = ""
    Public SystemFrameworkDirectory As String = ""
    Public SystemFramework_libDirectory As String = ""
    Public SystemTemplateDirectory As String = ""
    Public ProjectDatabaseServer As String = ""
    Public ProjectDatabaseName As String = ""
    Public ProjectDatabaseUser As String = ""
    Public ProjectDatabaseUserPassword As String = ""
    Public ProjectDatabasePort As String = ""
    ''' <summary>
    ''' Everything from here down is per-instance form state, shared by the partial class's other
    ''' files through these public fields rather than passed as arguments.
    ''' </summary>
    Public ProjectLayouts As New List(Of CodeLayout)
    Public ProjectName As String = ""
    Public ProjectDir As String = ""
    Public LoginRegistrationConfig As New ProjectLoginRegistrationConfiguration
    Public ProjectUsersRoles As New List(Of Role)
    Public ProjectDatabaseConnectionString As String = ""
    Public ActiveTables As New List(Of DBTable)
    Public ProjectMenuList As New List(Of ProjectMenu)
    Public ProjectMenuCollection As New List(Of ProjectMenuObject)
    Public IndexPageSections As New List(Of PageSectionsComponents)
    Public DashboardPages As New List(Of DashboardPage)
    Public AllPageMenuList As String = ""
    Public FilesToAdd As New List(Of LabelValue)
    ''' <summary>
    ''' The items of this and the other String() and List fields below are offered as choices; a
    ''' leading empty entry, as in several of them, stands for no selection.
    ''' </summary>
    Public EditorThemes As String() = {"ambiance", "chaos", "chrome", "clouds", "clouds_midnight", "cobalt", "crimson_editor", "dawn", "dreamweaver", "eclipse", "github", "gob", "gruvbox", "idle_fingers", "iplastic", "katzenmilch", "kr_theme", "kuroir", "merbivore", "merbivore_soft", "mono_industrial", "monokai", "pastel_on_dark", "solarized_dark", "solarized_light", "sqlserver", "terminal", "textmate", "tomorrow", "tomorrow_night", "tomorrow_night_blue", "tomorrow_night_bright", "tomorrow_night_eighties", "twilight", "vibrant_inkxcode"}
    Public ProjectFileExtention As String = "ppm"
    Public ProjectDefaultPage As String = "home"
    Public ChartTypeList As String() = {"Bar Chart", "Pie Chart", "Line Chart", "PolarArea Chart", "Doughnut Chart", "Radar Chart"}
    Public PageEnterAnimateNames As String() = {"bounce", "flash", "pulse", "rubberBand", "shake", "headShake", "swing", "tada", "wobble", "jello", "bounceIn", "bounceInDown", "bounceInLeft", "bounceInRight", "bounceInUp", "fadeIn", "fadeInDown", "fadeInDownBig", "fadeInLeft", "fadeInLeftBig", "fadeInRight", "fadeInRightBig", "fadeInUp", "fadeInUpBig", "flipInX", "flipInY", "lightSpeedIn", "rotateIn", "rotateInDownLeft", "rotateInDownRight", "rotateInUpLeft", "rotateInUpRight", "hinge", "jackInTheBox", "rollIn", "zoomIn", "zoomInDown", "zoomInLeft", "zoomInRight", "zoomInUp", "zoomOutUp", "slideInDown", "slideInLeft", "slideInRight", "slideInUp"}
    Public PageLeaveAnimateNames As String() = {"bounceOutLeft", "bounceOutRight", "bounceOutDown", "bounceOutUp", "bounceOut", "fadeOutUp", "fadeOutUpBig", "rotateOut", "rotateOutDownLeft", "rotateOutDownRight", "rotateOutUpLeft", "rotateOutUpRight", "flipOutX", "flipOutY", "lightSpeedOut", "rollOut", "zoomOut", "zoomOutDown", "zoomOutLeft", "zoomOutRight", "slideOutDown", "slideOutLeft", "slideOutRight", "slideOutUp", "fadeOut", "fadeOutDown", "fadeOutDownBig", "fadeOutLeft", "fadeOutLeftBig", "fadeOutRight", "fadeOutRightBig"}
    Public CssVisualClassList As String() = {"", "primary", "secondary", "dark", "light", "white", "info", "danger", "success", "warning"}
    Public PageContainerLayoutList As String() = {"", "Fixed", "Fluid"}
    Public FormLayoutList As String() = {"Horizontal", "Vertical", "Vertical No Label", "Inline", "Inline No Label"}
    Public TableBorderStyleList As String() = {"None", "Horizontal", "Both"}
    Public UploadFileNameFormatList As String() = {"RandomString", "TimeStamp", "Date", "OriginalFilename", "DirectoryFileSequence"}
    Public AppLicationFunctionList As String() = {"--USER_ID--", "--USER_NAME--", "--USER_PHOTO--", "--USER_ROLE--", "--time()--", "--datetime_now()--", "--date_now()--", "--time_now()--", "--set_url('path')--", "--random_num(10)--", "--random_str(12)--", "--random_color()--"}
    Public FileNameSaveTypeList As String() = {"FullPath", "Relative Path"}
    Public OptionControlDisplayStyleList As String() = {"Simple", "Button", "DropDown"}
    Public SelectedColorList As String() = {"RandomSingleColor", "RandomDifferentColor", "NoColor", "ChooseColor..."}
    Public PageComponentDisplayType As String() = {"Default", "Modal"}
    Public ActionButtonDisplayStyleList As String() = {"Icons", "Dropdown"}
    Public UploadFileDirectoryList As String() = {"uploads/images", "upload/files"}
    Public RecordcountDisplayStyleList As String() = {"Card", "Alert", "None"}
    Public ProgressStyleList As String() = {"None", "FlexLinear", "FlexRadial", "BoxRadial"}
    Public QuickControleOptionDatasourc As New List(Of String)
    Public MenuStyleList As String() = {"Nav Tab", "Nav Pill"}
    Public MenuPositionList As String() = {"Left", "Right", "Top", "Bottom"}
    Public GridColumnList As String() = {"", "col-md-1", "col-md-2", "col-md-3", "col-md-4", "col-md-5", "col-md-6", "col-md-7", "col-md-8", "col-md-9", "col-md-10", "col-md-11", "col-md-12"}
    Public FormControlTypeList As String() = {"Textbox", "Textarea", "Select", "Radio", "Checkbox", "File"}
    Public FormTextboxTypeList As String() = {"Text", "Number", "Email", "Password", "Tel", "Range", "Date", "Time", "Datetime", "Url", "Hidden"}
    Public FormValidationList As String() = {"", "alpha", "alpha_dash", "alpha_num", "alpha_spaces", "credit_card"}
    Public FileUploadExtensionList As String() = {"*", "jpg , png , gif , jpeg", "docx, doc, xls, csv", "zip, gzip, rar", "mp3, mp4, wav, avi,mpg, mpeg"}
    Public ViewTagList As String() = {"PlainText", "Image", "Custom", "None"}
    Public ActionPageList As New List(Of String)
    Public MenuLinkTarget As String() = {"_self", "_parent", "_blank", "_top"}
    Public LinkActionTypeList As String() = {"", "--CurrentRecordDetail--", "--CurrentFieldCategory--", "--CurrentFieldValue--", "--CurrentFieldValueSearch--"}
    Public SearchConditionList As String() = {"=", "LIKE", "NOT LIKE", "!="}
    Public SearchConditionOperatorList As String() = {"=", "%...", "%...%", "...%"}
    Public HomeModelFunctions As String = ""
    ''' <summary>
    ''' Pairs of generated function name and the SQL it was built from, searched by the
    ''' AddComponentModel methods to reuse a name or choose a numbered one.
    ''' </summary>
    Public ComponentModelFunctionsList As New List(Of KeyValuePair(Of String, String))
    ''' <summary>
    ''' Starts with the single entry "1"; nothing in this file adds to it.
    ''' </summary>
    Public SqlSortOrderPosition As New List(Of String) From {"1"}
    Public SqlOrderTypeList As New List(Of String) From {"", "ASC", "DESC"}
    Public SqlAggrFuncList As New List(Of String) From {"", "COUNT", "SUM", "AVG", "MAX", "MIN"}
    Public SearchOperatorList As New List(Of String) From {"=", "%LIKE", "LIKE%", "%LIKE%"}
    Public PageHeaderClass As String = "bg-light p-3 mb-3"
    Public FormDisplayTypeList As String() = {"Tabular Form", "Vertical Form", "Horizontal Form", "Inline Form"}
    Public ListDisplayTypeList As String() = {"Tabular List", "Custom List"}
    Public ViewDisplayTypeList As String() = {"Tabular View", "Vertical View", "Horizontal View"}
    ''' <summary>
    ''' Many of the fields after this hold the current selection in the designer, such as ActTable
    ''' and the ActAction indexes, rather than saved project data.
    ''' </summary>
    Public ProjectObject As New ProjectObjects
    Public ActEditProp As String = ""
    Public ActTable As New DBTable("", "base table")
    Public ActActionFieldIndex As Integer = 0
    Public ActActionFieldName As String = ""
    Public ActActionPageIndex As Integer = 0
    Public DailogSaveProject As New SaveFileDialog
    Public DailogOpenProject As New OpenFileDialog
    ''' <summary>
    ''' FastColoredTextBox styles with only a foreground brush, no background brush and a regular
    ''' font.
    ''' </summary>
    Public MaroonStyle As New TextStyle(Brushes.Maroon, Nothing, FontStyle.Regular)
    Public BlueStyle As New TextStyle(Brushes.Blue, Nothing, FontStyle.Regular)
    Public DbTreeviewSelectedTableType As String = ""
    Public AppJsCode As String = ""
    Public AppCssCode As String = ""
    Public HtmlHelperCode As String = ""
    Public AppHeaderTemplate As String = ""
    Public AppFooterTemplate As String = ""
    Public UtilComponentTemplate As String = ""
    Public ProjectLayoutCodes As New List(Of ProjectLayoutCode)
    Public AppSettingPath As String = ""
    ''' <summary>
    ''' Registry path that Internet Explorer reads to choose the rendering mode of the embedded
    ''' WebBrowser control for a program.
    ''' </summary>
    Public Const BrowserKeyPath As String = "\Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION"
    Public CustomViewList As New List(Of LabelValue)
    ''' <summary>
    ''' Predicate for List searches: true when the menu's DataTable equals the name of the currently
    ''' active table, compared case-sensitively.
    ''' </summary>
    Private Function IsActTableMenu(p As ProjectMenu) As Boolean
        Return p.DataTable = ActTable.Name
    End Function
    Public MenuStylesList As New List(Of String)
    Public FormDesignList As New List(Of String)
    Public UserCssHelperCode As String = ""
    Public CustomCssHelperCode As String = ""
    Public VueScriptCode As String = ""
    Public ResourceAccessLevelCode As String = ""
    Public ProjectConfigCode As String = ""
    Public ProjectSystemControllerCode As String = ""
    Public IncludeDatePluginCode As Boolean = False
    Public IncludeImagePreviewPlugin As Boolean = False
    Public IncludeMapPreviewPlugin As Boolean = False
    Public includehtmleditor As Boolean = False
    Public includedateplugin As Boolean = False
    Public IncludeRangeSlider As Boolean = False
    Public includeselectizeditor As Boolean = False
    Public includechartplugin As Boolean = False
    Public IncludeGoogleMap As Boolean = False
    Public includefileuploadplugin As Boolean = False
    Public includeeasypiechart As Boolean = False
    Public AppDir As String = "app/"
    ''' <summary>
    ''' These paths are joined once at construction, so ModelDir is "app/models/", LayoutDir is
    ''' "app/views/layouts/" and ImGDir is "assets/images/"; changing AppDir later does not move
    ''' them.
    ''' </summary>
    Public ModelDir As String = AppDir & "models/"
    Public ControllerDir As String = AppDir & "controllers/"
    Public ViewDir As String = AppDir & "views/"
    Public LayoutDir As String = ViewDir & "layouts/"
    Public ViewPagesDir As String = ViewDir & "partials/"
    Public LibsDir As String = "libs/"
    Public SystemDir As String = "system/"
    Public HelperDir As String = "helpers/"
    Public AssetsDir As String = "assets/"
    Public ImGDir As String = AssetsDir & "images/"
    Public CssDir As String = AssetsDir & "css/"
    Public JsDir As String = AssetsDir & "js/"
    Public HomeControllerGetModelStatements As String = ""
    ''' <summary>
    ''' Matches a marker with an empty or opening attribute value and one optional trailing
    ''' whitespace, such as __class="" or __title=", or else a bare marker such as __funcname.
    ''' </summary>
    Public regReplacePseudoCode As New Regex("(__[a-zA-Z0-9]+=[\""""]{1,2}[\s]{0,1})|(__[a-zA-Z0-9]+)", RegexOptions.IgnoreCase)
    ''' <summary>
    ''' The captured text inside vradicon[...]vradicon is greedy, so two such icons on one line are
    ''' taken as one match, from the first opening tag to the last closing one.
    ''' </summary>
    Public regReplacePseudoIcon As New Regex("(vradicon\[(.*)\]vradicon)", RegexOptions.Multiline)
    ''' <summary>
    ''' Exactly four digits are captured, so "[html-lang-0012]" matches with group 1 "0012", while a
    ''' tag with three or five digits does not match.
    ''' </summary>
    Public regReplacePseudoHtmlLang As New Regex("\[html-lang-(\d{4})\]", RegexOptions.Multiline)
    ''' <summary>
    ''' Group 1 is the whole tag and group 2 the four digits.
    ''' </summary>
    Public regReplacePseudoStringLang As New Regex("(\[string-lang-(\d{4})\])", RegexOptions.Multiline)
    Public PHPRadSiteAddr As String = "https://www.devstudio.example/"
    Public AppLicencePath As String = ""
    Public TrialDaysRem As Integer = 30
    Public TrialMaxPeriod As Integer = 30
    Public AllVueRouterStatement As String = ""
    Public AllVueComponentFilename As String = ""
    Public AllVueComponentTemplateStatement As String = ""
    Public PHPServerRunning As Boolean = False
    Public CloseApp As Boolean = False
    Public CurrentButtonLinkInDesignPage As String = ""
    Public AppThemeList As New List(Of String)
    Public wc As New WebClient
    Public FCTxtbox As New FastColoredTextBox
    Public AllAlterCommand As String = ""
    Public AllCreateTableCommand As String = ""
    Public AllDropTableCommand As String = ""
    Public AllDropTableFieldCommand As String = ""
    Public RenameAllDropTableCommand As String = ""
    Public AllRenameFieldCommand As String = ""
    Public CodeLang As New List(Of AppLanguage)
    Public DefaultLanguagePhrases As New Hashtable
    ''' <summary>
    ''' Keyed VB Collections; CodeActions supplies the template text that the generator methods
    ''' below fetch by name.
    ''' </summary>
    Public CodeViews As New Collection
    Public CodeIcons As New Collection
    Public CodeActions As New Collection
    Public CodeSys As New Collection
    ''' <summary>
    ''' UTF8Encoding(False) writes no byte order mark at the start of a file.
    ''' </summary>
    Public utf8withoutbom As New UTF8Encoding(False)
    Public VueCompDataList As New List(Of LabelValue)
    Public VueCompWatchList As New List(Of LabelValue)
    Public VueFilterGroupWatchList As New List(Of LabelValue)
    Public PHPCompApiFilterList As New List(Of LabelValue)
    Public UseHomeFixedLayout As Boolean = True
    Public AllLangKeys As New List(Of LabelValue)
    Public PreviewProject As Boolean = False
    Public PublishLogs As String = ""
    Public HasRunPreviewFiles As Boolean = False
    Public ReloadPreviewWeb As Boolean = False
    Public PublishedFirstCompleted As Boolean = False
    Public ActiveEditingPage As String = ""
    Public SelectedTreeIndex As Integer = 0
    Public SelectedComp As String = ""
    Public TreeNodeClick As Boolean = False
    Public SelectedParentIndex As Integer = 0
    Public ChartNum As Integer = 1
    Public ActivePageFieldsList As New List(Of String)
    Public ActiveDesignPageFieldsList As New List(Of String)
    Public ActiveDesignPageFieldValueList As New List(Of String)


#Region "ProjectClasses"

    ''' <summary>
    ''' Code is ByRef, so the caller's string is replaced. A SELECT statement is wrapped in double
    ''' quotes before it fills __sqlcustomquery; SQL that ParseSqlQuery rejects fills that marker
    ''' with "".
    ''' </summary>
    Public Sub SetQueryParams(ByRef Code As String, SqlText As String)
        Dim model As SqlQuery = ParseSqlQuery(SqlText)
        Dim SqlStr As String = model.Text

        ' Only the test is trimmed and lowercased; the quoted text keeps its own spacing and case.
        If SqlStr.ToLower().Trim().StartsWith("select") Then
            SqlStr = """" & SqlStr & """"
        End If

        Code = ReplacePseudoCode(Code, "sqlcustomquery", SqlStr, False)
        ' With no parameters, ReplacePseudoCode is not called, and the __queryparams marker stays
        ' in Code as it was.
        If (model.Params <> "") Then
            ' For input "SELECT * FROM t WHERE id=?, array($id)", this writes ", array($id)" after
            ' the quoted query.
            Code = ReplacePseudoCode(Code, "queryparams", ", array(" & model.Params & ")", False)
        End If
    End Sub

    ''' <summary>
    ''' Whitespace is trimmed before quote marks, so "\"SELECT x\"" counts as a query, but a quote
    ''' followed by a space, as in "\" select x\"", does not; empty input returns False.
    ''' </summary>
    Public Function IsSqlQuery(Val As String) As Boolean
        Dim result As Boolean = False
        If Not Val = "" Then
            Dim newval As String = Val.Trim()
            If newval.Trim(""""c).ToLower().StartsWith("select") Then
                result = True
            End If
        End If
        Return result
    End Function

    '$this->db->query($sql,array($this->session->userdata('user_id')))
    Public Function ParseSqlQuery(SqlText As String) As SqlQuery

        ' Group 1 takes everything before the last ", array" and group 3 everything between the
        ' next "(" and the final ")". Because ".*" is greedy, a nested call such as array(f('a'))
        ' yields the parameter text "f('a')".
        Dim reg As Regex = New Regex("(.*)([,]+[\s]*array)[\s]*[\(](.*)[\)]+", RegexOptions.IgnoreCase)
        If IsSqlQuery(SqlText) Then
            If reg.IsMatch(SqlText) Then
                Dim MatchColl As MatchCollection = reg.Matches(SqlText)
                ' Example: "SELECT * FROM t WHERE id=?, array($id)" gives Text "SELECT * FROM t
                ' WHERE id=?" and Params "$id".
                Dim Text As String = MatchColl.Item(0).Groups(1).Value.ToString()
                Dim Params As String = MatchColl.Item(0).Groups(3).Value.ToString()
                ParseSqlQuery = New SqlQuery(Text, Params)
            Else
                ParseSqlQuery = New SqlQuery(SqlText, "")
            End If

        Else
            ' Text that does not start with select, including empty text, gives an SqlQuery whose
            ' text and parameters are both empty.
            ParseSqlQuery = New SqlQuery("", "")
        End If
     
    End Function

    Public Sub AddComponentModelCountFunction(ByRef recount As RecordCountComponent)
        Dim funcname As String = recount.Name
        Dim sql As String = recount.Sql
        Dim funcsql As String = recount.Sql

        ' Same name with the same SQL reuses the existing function. Same name with other SQL gets
        ' a suffix of the stored count plus one, raised past any suffix already taken, e.g. one
        ' "total" entry gives "total_2". A new or suffixed name has its pair recorded.
        If (ComponentModelFunctionsList.Exists(Function(item) (item.Key = funcname AndAlso item.Value = funcsql))) Then
            ' In this case the existing name is kept and no code is appended, on the assumption
            ' that the matching function is already in HomeModelFunctions.
            recount.Name = funcname

        ElseIf (ComponentModelFunctionsList.Exists(Function(item) item.Key = funcname)) Then
            ' FindAll counts only keys equal to the base name. For example, one "total" key makes
            ' the count 2, and if "total_2" is already taken, the loop raises it to give
            ' "total_3".
            Dim count As Integer = ComponentModelFunctionsList.FindAll(Function(item) item.Key = funcname).Count()
            count += 1
            Do While ComponentModelFunctionsList.Exists(Function(item) item.Key = funcname & "_" & count)
                count += 1
            Loop
            funcname = funcname & "_" & count
            ComponentModelFunctionsList.Add(New KeyValuePair(Of String, String)(funcname, recount.Sql))
            recount.Name = funcname

            ' This check is a plain substring search, while the else branch below matches whole
            ' words.
            If Not HomeModelFunctions.Contains(funcname) Then
                ' The value-query template receives the function name, then the quoted SQL and
                ' parameters through SetQueryParams, before it is appended to the shared model
                ' text.
                Dim code As String = CodeActions.Item("custom_class_function_custom_query_value")
                code = ReplacePseudoCode(code, "funcname", funcname, False)
                SetQueryParams(code, recount.Sql)

                HomeModelFunctions += code
            End If
        Else
            ComponentModelFunctionsList.Add(New KeyValuePair(Of String, String)(funcname, recount.Sql))

            ' The \b word boundaries stop a name such as "total" from being seen as present merely
            ' because "total_2" is.
            If Not Regex.IsMatch(HomeModelFunctions, "\b" & Regex.Escape(funcname) & "\b") Then
                Dim code As String = CodeActions.Item("custom_class_function_custom_query_value")
                code = ReplacePseudoCode(code, "funcname", funcname, False)
                SetQueryParams(code, recount.Sql)

                HomeModelFunctions += code
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the name the caller must use: funcname itself, or a numbered variant when that name
    ''' already holds other SQL. The numbering is the same as in AddComponentModelCountFunction,
    ''' using the array-returning template instead.
    ''' </summary>
    Public Function AddComponentModelSqlQueryFunction(funcname As String, SqlQuery As String, Optional querytype As String = "rawQuery", Optional arglist As String = "") As String
        Dim newfuncname As String
        Dim funcsql As String
        Dim count As Integer

        newfuncname = funcname
        funcsql = SqlQuery

        ' A pair that matches exactly adds nothing to the list, but the emission check below still
        ' runs for it.
        If (ComponentModelFunctionsList.Exists(Function(item) (item.Key = funcname AndAlso item.Value = funcsql))) Then
            'do not add as function as it already exist in list

        ElseIf (ComponentModelFunctionsList.Exists(Function(item) item.Key = funcname)) Then
            count = ComponentModelFunctionsList.FindAll(Function(item) item.Key = funcname).Count()
            count += 1
            Do While ComponentModelFunctionsList.Exists(Function(item) item.Key = funcname & "_" & count)
                count += 1
            Loop
            newfuncname = funcname & "_" & count
            ComponentModelFunctionsList.Add(New KeyValuePair(Of String, String)(newfuncname, SqlQuery))

        Else
            ComponentModelFunctionsList.Add(New KeyValuePair(Of String, String)(newfuncname, SqlQuery))

        End If

        ' Unlike the count version, this check applies to all three cases and is a plain substring
        ' search.
        If Not HomeModelFunctions.Contains(newfuncname) Then
            Dim code As String
            code = CodeActions.Item("custom_class_function_custom_query_array")
            code = ReplacePseudoCode(code, "funcname", newfuncname, False)
            SetQueryParams(code, SqlQuery)
            ' SQL that refers to $search_text makes that the function's argument, and arglist is
            ' ignored; otherwise arglist is used, which is empty by default.
            If (SqlQuery.Contains("$search_text")) Then
                code = ReplacePseudoCode(code, "funcarglist", "$search_text", False)
            Else
                code = ReplacePseudoCode(code, "funcarglist", arglist, False)
            End If

            HomeModelFunctions += code
        End If

        Return newfuncname
    End Function

    Public Sub AddComponentModelChartFunction(chart As ChartComponent)
        Dim labelfield As String
        Dim valuefield As String

        ' A chart is generated only once per name; the test looks for the exact text "function
        ' NAME(){", so the template must produce that spacing.
        If Not HomeModelFunctions.Contains("function " & chart.ChartName & "(){") Then
            Dim AllDataSet As String = ""
            Dim allValueCall As String = ""
            Dim num As Integer = 1
            Dim AllQueryCodes As String = CodeActions.Item("custom_class_function_custom_query_chart")
            Dim funcname As String = chart.ChartName
            AllQueryCodes = ReplacePseudoCode(AllQueryCodes, "funcname", funcname, False)

            labelfield = chart.LabelField
            valuefield = chart.ValueField
            ' Each dataset adds one init fragment and one values fragment, numbered from 1. For
            ' two datasets, __num becomes 1 in the first pair and 2 in the second, then the
            ' fragments are joined in order.
            For Each dataset In chart.DataSet
                Dim enteach As String = CodeActions.Item("custom_class_function_custom_query_chart_dataset_init")
                Dim allrows As String = CodeActions.Item("custom_class_function_custom_query_chart_dataset_values")
                ' The Integer num is converted to String for the pvalue parameter.
                enteach = ReplacePseudoCode(enteach, "num", num, False)

                ' Each dataset's own SQL and parameters go into its init fragment, not into the
                ' outer chart template.
                SetQueryParams(enteach, dataset.SqlQuery)

                allrows = ReplacePseudoCode(allrows, "num", num, False)

                AllDataSet = AllDataSet & enteach
                allValueCall = allValueCall & allrows
                num += 1
            Next

            ' The joined fragments are inserted before the label and value keys are filled, so any
            ' __chartlabelkey or __chartvaluekey markers inside the fragments are filled too, with
            ' the same fields for every dataset.
            AllQueryCodes = ReplacePseudoCode(AllQueryCodes, "datasetinit", AllDataSet, False)
            AllQueryCodes = ReplacePseudoCode(AllQueryCodes, "datasetvalues", allValueCall, False)
            AllQueryCodes = ReplacePseudoCode(AllQueryCodes, "chartlabelkey", labelfield, False)
            AllQueryCodes = ReplacePseudoCode(AllQueryCodes, "chartvaluekey", valuefield, False)

            HomeModelFunctions += AllQueryCodes
        End If
    End Sub

    ''' <summary>
    ''' Replacement is plain, case-sensitive substring matching, so "__num" also rewrites the start
    ''' of a longer marker such as "__number". hasattr handles an empty attribute: __required=""
    ''' becomes bare "required" when pvalue is empty, or required="yes" when pvalue is "yes".
    ''' </summary>
    Public Function ReplacePseudoCode(code As String, pcode As String, Optional pvalue As String = "", Optional hasattr As Boolean = False, Optional replacequote As Boolean = False) As String
        If Not hasattr Then
            ' With replacequote, the whole __pcode="" text, quotes included, is replaced by
            ' pvalue; without it, only the __pcode part is replaced.
            If replacequote Then
                code = code.Replace("__" & pcode & "=""""", pvalue)
            Else
                code = code.Replace("__" & pcode, pvalue)
            End If
        Else
            If (pvalue = "") Then
                code = code.Replace("__" & pcode & "=""""", pcode)
            Else
                code = code.Replace("__" & pcode & "=""""", pcode & "=""" & pvalue & """")
            End If
        End If
        Return code
    End Function


    ''' <summary>
    ''' Rebuilds the language key list, then regenerates code for each action page of each table
    ''' marked for page generation.
    ''' </summary>
    Public Sub UpdateCodes()
        'UPDATE language
        AllLangKeys.Clear()
        For Each Lang As AppLanguagePhrase In AppLanguagePhrases
            AllLangKeys.Add(New LabelValue(Lang.Name, Lang.Phrase))
        Next

        For Each dbtb As DBTable In ActiveTables
            If dbtb.GeneratePage = True Then
                For Each APage As ActionPage In dbtb.ActionPages
                    ' A page that is switched off has its model, controller and view code emptied,
                    ' so old output is not kept. Pages of tables whose GeneratePage is False are
                    ' skipped and keep their code.
                    If APage.Generate Then
                        GenerateCode(APage)
                    Else
                        APage.ModelCode = ""
                        APage.ControllerCode = ""
                        APage.ViewCode = ""
                    End If
                Next
            End If
        Next

    End Sub

#End Region

    Public Sub New()
        InitializeComponent()
        ' UserPaint together with AllPaintingInWmPaint and OptimizedDoubleBuffer makes the form
        ' paint through an off-screen buffer, which avoids flicker while it redraws.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' Bound to both the toolbar button and the Open Project menu item; the project is loaded only
    ''' when the dialog returns OK.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click, OpenProjectToolStripMenuItem.Click
        If DailogOpenProject.ShowDialog() = DialogResult.OK Then
            OpenProjectObject(DailogOpenProject.FileName)
        End If
    End Sub

    Private Function generateClassCode(dbtb As DBTable) As String
        Dim code As String
        Dim controllertype As String = "BaseController"
        ' Pages inherit SecureController once login and registration are configured, and
        ' BaseController otherwise.
        If LoginRegistrationConfig.isConfigured Then
            controllertype = "SecureController"
        End If
        code = CodeActions.Item("class_pagename")
        Dim allfunctions As String = ""
        For Each APage As ActionPage In dbtb.ActionPages
            ' The user register, account edit and account view pages are left out of the class,
            ' whatever their case; every other page adds its controller code and a CRLF.
            If APage.Name.ToLower() <> "userregister" And APage.Name.ToLower() <> "accountedit" And APage.Name.ToLower() <> "accountview" Then
                allfunctions = allfunctions & APage.ControllerCode & vbCrLf
            End If
        Next
        ' The functions are inserted before __pagename is filled, so __pagename markers inside the
        ' page controller code also receive the formatted class name.
        code = ReplacePseudoCode(code, "allclassfunctions", allfunctions, False)
        code = ReplacePseudoCode(code, "pagename", FormatClassName(dbtb.Name), False)
        code = ReplacePseudoCode(code, "controllertype", controllertype, False)
        Return code
    End Function

End Class
