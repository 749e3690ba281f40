' Generates Vue template markup and supporting script pieces for a page by filling text templates
' from CodeViews, CodeActions and CodeSys through ReplacePseudoCode. Sections wrap columns,
' columns wrap components rendered by SetAllPageContent, and leftover placeholders are stripped
' with regReplacePseudoCode once a section's markup is complete. Option-list fields get either
' inline options, a serialized JSON list, or a generated SQL endpoint path. The Add* helpers
' collect filters, watchers and data entries into form-level lists, keyed by field name so that
' repeated registration keeps the first entry.
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports FastColoredTextBoxNS

Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the markup for every section in order and concatenates it. Each section's columns are
    ''' rendered inline here, in the same way SetPageColumnComponent does.
    ''' </summary>
    Function SetPageComponent(AcPageComp As List(Of PageSectionsComponents)) As String
        Dim VueSection As String = ""

        ' On an exception the log gets only the stack trace, and the sections finished so far are
        ' returned without the placeholder cleanup.
        Try
            For Each section As PageSectionsComponents In AcPageComp
                Dim rv As String = CodeViews("section_component")

                If section.ID = "header" Then
                    rv = ReplacePseudoCode(rv, "pageifheader", "v-if=""showheader""", False, False) 'Add If Header
                End If

                Dim AllSectionColumnsContents As String = ""

                rv = ReplacePseudoCode(rv, "sectioncontainer", section.ContainerClass, False, False)

                rv = ReplacePseudoCode(rv, "sectionclass", section.SectionClass, False, False)

                rv = ReplacePseudoCode(rv, "rowclass", section.RowClass, False, False)

                ' With no title, the sectiontitle placeholder is left in place and is removed
                ' later by the cleanup regex.
                If section.SectionHeaderTitle <> "" Then
                    Dim SectionTitleHtml As String = CodeViews("section_component_title")
                    SectionTitleHtml = ReplacePseudoCode(SectionTitleHtml, "sectiontitle", section.SectionHeaderTitle, False, False)
                    rv = ReplacePseudoCode(rv, "sectiontitle", SectionTitleHtml, False, False)
                End If

                rv = ReplacePseudoCode(rv, "gutterclass", section.ColumnsGutterWidth, False, False)

                For Each SectionColumn In section.Components

                    Dim SectionColumnTpl As String = CodeViews("section_component_grid")

                    If SectionColumn.ID = "search" Then
                        SectionColumnTpl = ReplacePseudoCode(SectionColumnTpl, "pageifsearch", "v-if=""searchfield""", False, False)
                    End If

                    ' Columns with no width default to full width on medium screens.
                    If SectionColumn.ColumnWidth = "" Then
                        SectionColumnTpl = ReplacePseudoCode(SectionColumnTpl, "gridwidth", "col-md-12", False, False)
                    Else
                        SectionColumnTpl = ReplacePseudoCode(SectionColumnTpl, "gridwidth", SectionColumn.ColumnWidth, False, False)
                    End If

                    'Loop Column Content
                    Dim allcomponentslist As String = ""
                    For Each col In SectionColumn.Components
                        allcomponentslist += SetAllPageContent(col, False, "")
                    Next

                    SectionColumnTpl = ReplacePseudoCode(SectionColumnTpl, "allcomponentslist", allcomponentslist, False, False)
                    AllSectionColumnsContents += SectionColumnTpl
                Next

                rv = ReplacePseudoCode(rv, "gridcomponents", AllSectionColumnsContents, False, False)
                VueSection += rv
            Next

            ' Runs only after all sections are joined, so placeholders left in nested column and
            ' component templates are removed as well.
            VueSection = regReplacePseudoCode.Replace(VueSection, "") 'replace unused psudocode#####

        Catch ex As Exception
            SetPublishLog("Setpagecomponents" & ex.StackTrace)
        End Try

        Return VueSection
    End Function

    ''' <summary>
    ''' Single-section form of SetPageComponent that delegates each column to
    ''' SetPageColumnComponent. The placeholders it fills are independent of each other, so their
    ''' order differs here without changing the result.
    ''' </summary>
    Function SetPageSectionComponent(section As PageSectionsComponents) As String
        Dim VueSection As String = ""
        Try
            Dim rv As String = CodeViews("section_component")
            If section.ID = "header" Then
                rv = ReplacePseudoCode(rv, "pageifheader", "v-if=""showheader""", False, False) 'Add If Header
            End If

            Dim AllSectionColumnsContents As String = ""

            rv = ReplacePseudoCode(rv, "rowclass", section.RowClass, False, False)
            rv = ReplacePseudoCode(rv, "sectioncontainer", section.ContainerClass, False, False)
            rv = ReplacePseudoCode(rv, "sectionclass", section.SectionClass, False, False)

            If section.SectionHeaderTitle <> "" Then
                Dim SectionTitleHtml As String = CodeViews("section_component_title")
                SectionTitleHtml = ReplacePseudoCode(SectionTitleHtml, "sectiontitle", section.SectionHeaderTitle, False, False)
                rv = ReplacePseudoCode(rv, "sectiontitle", SectionTitleHtml, False, False)
            End If

            rv = ReplacePseudoCode(rv, "gutterclass", section.ColumnsGutterWidth, False, False)

            For Each SectionColumn In section.Components
                AllSectionColumnsContents += SetPageColumnComponent(SectionColumn)
            Next

            rv = ReplacePseudoCode(rv, "gridcomponents", AllSectionColumnsContents, False, False)
            VueSection += rv

            VueSection = regReplacePseudoCode.Replace(VueSection, "") 'replace unused psudocode#####
        Catch ex As Exception
            SetPublishLog("Setpagecomponents" & ex.StackTrace)
        End Try

        Return VueSection
    End Function

    ''' <summary>
    ''' Has no error handling or placeholder cleanup of its own. Exceptions and leftover
    ''' placeholders pass to the caller, as in SetPageSectionComponent.
    ''' </summary>
    Function SetPageColumnComponent(column As SectionsColumnsComponents) As String
        Dim ColumnCnt As String = CodeViews("section_component_grid")

        If column.ID = "search" Then
            ColumnCnt = ReplacePseudoCode(ColumnCnt, "pageifsearch", "v-if=""searchfield""", False, False)
        End If

        If column.ColumnWidth = "" Then
            ColumnCnt = ReplacePseudoCode(ColumnCnt, "gridwidth", "col-md-12", False, False)
        Else
            ColumnCnt = ReplacePseudoCode(ColumnCnt, "gridwidth", column.ColumnWidth, False, False)
        End If

        'Loop Column Content
        Dim allcomponentslist As String = ""
        For Each col In column.Components
            allcomponentslist += SetAllPageContent(col, False, "")
        Next

        ColumnCnt = ReplacePseudoCode(ColumnCnt, "allcomponentslist", allcomponentslist, False, False)
        Return ColumnCnt
    End Function

    ''' <summary>
    ''' Fills the datasource placeholder in FieldControl, which is passed ByRef. A bracketed JSON
    ''' array or any non-SQL text becomes a static option list. A SQL query becomes a generated
    ''' endpoint that the component fetches from.
    ''' </summary>
    Sub BuildDataComponentTag(ByRef FieldControl As String, SqlQuery As String, FieldName As String, PageTableName As String, IsChoicemultiple As Boolean)
        Dim CleanSqlQuery As String = SqlQuery.Trim

        'handle for datasource#####
        If (CleanSqlQuery.StartsWith("[") And CleanSqlQuery.EndsWith("]")) Or (Not IsSqlQuery(CleanSqlQuery)) Then
            'handle json data (option list json data array,key value pair)#####
            Try
                Dim jsonDataValue As Object

                If CleanSqlQuery.StartsWith("[") And CleanSqlQuery.EndsWith("]") Then
                    jsonDataValue = JsonConvert.DeserializeObject(CleanSqlQuery)
                Else
                    ' Plain text is split on line feeds, one option per line, so a blank line
                    ' still produces an empty option.
                    jsonDataValue = CleanSqlQuery.Split(ControlChars.Lf).ToList
                End If

                Dim datacontent As String = ""
                Dim option_label As String = ""
                Dim option_value As String = ""
                Dim option_counter As Integer = 0
                Dim dataoutputh As String = ""
                Dim SerializeDataList As New List(Of Object)

                For Each d In jsonDataValue
                    Dim rv As String = CodeViews("optionselect")
                    option_counter += 1
                    option_label = d.ToString.Trim
                    option_value = option_label

                    ' Only the first two colon-separated parts are used. For "1:Male", "1" fills
                    ' the value placeholder and "Male" fills optionlabel, and the list gets
                    ' LabelValue("Male","1"). With "Yes:", the empty half is copied from the
                    ' other, so both are "Yes".
                    If option_label.Contains(":") Then
                        'handle for value and label configured
                        Dim spl = option_label.Split(":")
                        option_value = spl(1)
                        option_label = spl(0)

                        If option_label <> "" And option_value = "" Then
                            option_value = option_label
                        ElseIf option_label = "" And option_value <> "" Then
                            option_label = option_value
                        End If

                        SerializeDataList.Add(New LabelValue(option_value, option_label))
                        rv = ReplacePseudoCode(rv, "value", option_label, False, False)
                        rv = ReplacePseudoCode(rv, "optionlabel", option_value, False, False)
                        dataoutputh += rv
                    Else
                        SerializeDataList.Add(option_label)
                        rv = ReplacePseudoCode(rv, "value", option_label, False, False)
                        rv = ReplacePseudoCode(rv, "optionlabel", option_value, False, False)
                        dataoutputh += rv
                    End If

                Next
                Dim JsonSerial As String = JsonConvert.SerializeObject(SerializeDataList, Formatting.None)

                If IsChoicemultiple Then
                    FieldControl = ReplacePseudoCode(FieldControl, "datasource", ":datasource='" & JsonSerial.Replace("'", "\u0027") & "'", False, False)
                Else
                    ' Single-choice controls get the concatenated option markup instead of JSON.
                    FieldControl = ReplacePseudoCode(FieldControl, "datasource", dataoutputh, False, False)
                End If
            Catch ex As Exception
                SetPublishLog("BuildDataComponentTag" & ex.StackTrace)
            End Try

        ElseIf IsSqlQuery(CleanSqlQuery) Then
            'handle for SQL#####
            Dim componentname As String = AppFunc.SanitizeStringVariable(PageTableName, "_") & "_" & AppFunc.SanitizeStringVariable(FieldName, "_") & "_option_list"
            Dim lookupVar As String = ""

            ' Queries that take search text get a search endpoint path instead of a fixed data
            ' path.
            If CleanSqlQuery.Contains("$search_text") Then
                'handle if datasource query contain searchtext param#####
                Me.SetVueComponentTagProp(FieldControl, "searchpath", "searchpath", "components/" & componentname)
            Else
                'handle if datasource query not contain searchtext param#####
                Dim datapath As String = ""
                If CleanSqlQuery.Contains("$lookup_") Then
                    'on lookup datasource query
                    If Regex.IsMatch(CleanSqlQuery, "lookup_([a-zA-Z0-9_-]+)") Then
                        ' Uses the first lookup_ token only. For a query containing
                        ' $lookup_country, lookupfield is "country", and the path becomes a
                        ' JavaScript expression that ends in + data.country.
                        Dim lookupfield = Regex.Match(CleanSqlQuery, "lookup_([a-zA-Z0-9_-]+)").Value.Replace("lookup_", "")
                        datapath = "'components/" & componentname & "/' + data." & lookupfield
                        lookupVar = "$lookup_" & lookupfield
                    Else
                        MsgBox("Error Parsing Sql Query" & FieldName & " Optionlist Datasource")
                    End If
                Else
                    ' Quoted because the value is bound with :datapath, so Vue evaluates it as a
                    ' JavaScript string expression.
                    datapath = "'components/" & componentname & "'"
                End If

                Me.SetVueComponentTagProp(FieldControl, "datapath", ":datapath", datapath)
            End If
            ' Gets the untrimmed query and an empty lookupVar unless a lookup token was found.
            AddComponentModelSqlQueryFunction(componentname, SqlQuery, "rawQuery", lookupVar)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the placeholder in the caller's string with prop="propvalue". The value is not
    ''' escaped, so it must not contain a double quote.
    ''' </summary>
    Sub SetVueComponentTagProp(ByRef rv As String, pseudotag As String, prop As String, propvalue As String)
        rv = ReplacePseudoCode(rv, pseudotag, prop & "=""" & propvalue & """", False, False)
    End Sub

    'put v-model attribute#####
    Sub SetComponetVModelName(ByRef rv As String, Fieldname As String)
        rv = ReplacePseudoCode(rv, "vmodelname", "v-model=""" & AppFunc.SanitizeStringVariable(Fieldname, "_") & """", False, False)
    End Sub

    ''' <summary>
    ''' Builds the filter script each time, but adds it only if no entry with this field name exists
    ''' yet. A later call with a different filter name or operator for the same field is ignored.
    ''' </summary>
    Sub AddToApiFilterList(Fieldname As String, FilterName As String, Optional Op As String = "=", Optional CodeActionID As String = "dbfilterrequest")
        'add filter if not exist in filterlist#####
        Dim FilterScriptId As String = Fieldname

        Dim FilterScript As String = CodeActions(CodeActionID)
        FilterScript = ReplacePseudoCode(FilterScript, "fieldname", FilterScriptId, False, False)
        FilterScript = ReplacePseudoCode(FilterScript, "filterfieldname", FilterName, False, False)
        FilterScript = ReplacePseudoCode(FilterScript, "operator", Op, False, False)

        If Not PHPCompApiFilterList.Exists(Function(i) i.Label = FilterScriptId) Then
            PHPCompApiFilterList.Add(New LabelValue(FilterScriptId, FilterScript))
        End If
    End Sub

    Sub AddToVueSingleWatchList(fieldname As String, CodeSysID As String, IsSingleFilter As Boolean, FilterText As String)
        'add filter if not exist in filterlist#####
        Dim FilterScriptId As String = fieldname

        Dim GroupSufix As String = ""
        ' Group filters use a template keyed by the ID plus "group", so an ID like "filter"
        ' becomes "filtergroup". The same suffix picks the matching status-message template.
        If Not IsSingleFilter Then
            GroupSufix = "group"
        End If

        Dim FilterScript As String = CodeSys(CodeSysID & GroupSufix)
        FilterScript = ReplacePseudoCode(FilterScript, "fieldname", FilterScriptId, False, False)

        ' Without filter text, the filtertextmsg placeholder is left in the script.
        If FilterText <> "" Then
            Dim FilterStatusMsg As String = CodeSys("filterMsgSet" & GroupSufix)
            FilterStatusMsg = ReplacePseudoCode(FilterStatusMsg, "filtermsgtext", FilterText, False, False)
            FilterScript = ReplacePseudoCode(FilterScript, "filtertextmsg", FilterStatusMsg, False, False)
        End If

        ' Single and group watchers are kept in separate lists, so one field can appear once in
        ' each.
        If IsSingleFilter Then
            If Not VueCompWatchList.Exists(Function(i) i.Label = FilterScriptId) Then
                VueCompWatchList.Add(New LabelValue(fieldname, FilterScript))
            End If
        Else
            If Not VueFilterGroupWatchList.Exists(Function(i) i.Label = FilterScriptId) Then
                VueFilterGroupWatchList.Add(New LabelValue(fieldname, FilterScript))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The first value registered for a field is kept, and later values are dropped.
    ''' </summary>
    Sub AddToVueDataList(fieldname As String, value As String)
        If Not VueCompDataList.Exists(Function(i) i.Label = fieldname) Then
            VueCompDataList.Add(New LabelValue(fieldname, value))
        End If
    End Sub

    ''' <summary>
    ''' Qualifies the column with the current page's table, so "id" on table "users" gives
    ''' "users.id". CurrentWorkingActionPage and its Table must already be set.
    ''' </summary>
    Function SetDBFieldNameWithTable(fieldname As String) As String
        Return CurrentWorkingActionPage.Table.Name & "." & fieldname
    End Function
End Class
