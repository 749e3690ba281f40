Imports System.IO
Imports System.Text.RegularExpressions
Imports FastColoredTextBoxNS
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Text
Imports Microsoft.VisualBasic
Imports System.Security.Policy
Imports System.Environment
Imports System.Linq

Partial Public Class FormHome
    Inherits Form

    ''' <summary>
    ''' Builds the PHP controller code, the view template and the Vue component script for one page,
    ''' and stores them on the page. Results are written only at the very end. Any exception is
    ''' caught below, so a failed run leaves the page's previous output in place.
    ''' </summary>
    Public Sub GenerateCode(ByRef page As ActionPage)
        ' The option-list parsing further down has its own Try, and its Catch jumps straight to
        ' the field's finishing steps. A malformed static option list therefore never reaches the
        ' handler at the end of this method. Every other exception ends the whole run there.
        Try
            ' Working variables shared by every branch below. defaultcontrol, elementLabel and
            ' rangevaluestatement are cleared at the start of each rendered form field, so a
            ' control, label or validation rule from one field does not carry into the next.
            ' defaultcontrol is cleared again for each list and view field.
            Dim formProperty As String
            Dim fieldSourceLookupField As String
            Dim defaultsetupstatment As String
            Dim controlgroup As String
            Dim defaultcontrol As String
            Dim rangevaluestatement As String
            Dim modelrules As String
            Dim functionbody As String
            Dim checkduplicatemodel As String
            Dim elementLabel As String
            Dim fieldsetopening As String
            Dim defaultvaluestatement As String
            ' Holds either the parsed JSON array or the List(Of String) made by splitting text on
            ' line feeds. Because it is typed Object, the For Each over it iterates whichever
            ' enumerable it holds at run time.
            Dim objResponse As Object
            Dim optionTemplateCode As String
            Dim optionTemplate As String
            ' The parts of one "value:label" option line after splitting on colons. Only the first
            ' two parts are read.
            Dim optionArray As String()
            Dim listItem As String
            Dim checkboxOption As String
            ' For static options this is the Vue data key, e.g. "statusOptionList". For SQL
            ' options it is the stem of the component route and query function, e.g.
            ' "orders_customer_id".
            Dim optionsModelName As String
            ' The quoted JavaScript path expression for SQL option lists. It gains a "+
            ' data.<field>" suffix when the query depends on another field.
            Dim searchpath As String
            Dim lookupfield As String
            ' The inner option-parsing Catch is written as "Catch ex" without a type, so it stores
            ' the caught exception in this existing local rather than declaring a new one.
            Dim ex As Exception
            Dim tablewrappercode As String
            Dim listtitlecode As String
            Dim controlhtmlcode As String
            Dim formGroup As String
            Dim formSubGroup As String
            Dim searchconditionstatement As String
            Dim recordformatstatementgroup As String
            Dim searchstatement As String
            Dim jsliststatement As String
            Dim groupbystatement As String
            Dim limitcountstatment As String
            Dim allorderbystatement As String
            ' These three flags are reset to False in the list and view branches, and then set
            ' only from the Generate flag of the table's matching action page.
            Dim createdeletebutton As Boolean
            Dim createeditbutton As Boolean
            Dim viewactionbutton As Boolean
            ' List table classes. tablestyles collects body classes such as "table-hover
            ' table-sm"; tableclass collects header background and text classes.
            Dim tablestyles As String
            Dim tableclass As String
            ' The view page's field markup, one group per shown field, joined with line breaks and
            ' placed in the container's content slot.
            Dim childform As String
            ' The value markup for a single view field: plain text, a link, an image or custom
            ' code. It is placed inside that field's group.
            Dim htmlinputcode As String
            ' Holds one view field's record-format statement. fieldfunctionnames gathers these
            ' statements for the whole view page.
            Dim fieldWhereConditionCode As String
            Dim fieldfunctionnames As String

            ' Template key prefixes. With "_container" appended they become keys such as
            ' "tabular_form_container" for add pages, "tabular_edit_container" for edit pages and
            ' "tabular_list_container" for list pages.
            Dim addlayout As String = "tabular_form"
            ' Written into the controller's containerlayout placeholder near the end for every
            ' page type.
            Dim containerlayout As String = "container"
            Dim editlayout As String = "tabular_edit"
            Dim registerlayout As String = "tabular_register"
            Dim listviewlayout As String = "tabular_list"
            Dim customlistviewlayout As String = "tabular_customlist"
            Dim viewlayout As String = "tabular_view"
            Dim inlinesearchlayout As String = "inline_search"
            ' Stays empty when no table field is a primary key. The edit, view and delete branches
            ' then emit a PHP comment instead of a function, and list pages omit row checkboxes
            ' and key-based buttons.
            Dim tableprimarykeyfield As String = ""
            ' Any table type containing "table" counts as a real table. Edit and delete buttons
            ' and the list action component require it.
            Dim isTable = page.Table.Type.ToLower.Contains("table")
            ' fieldsmodel collects quoted column names or select expressions, and formmodel
            ' collects PHP array entries. Both keep a trailing comma while they grow and are
            ' trimmed once, after all branches, before going into the controller code.
            Dim fieldsmodel As String = ""
            Dim formmodel As String = ""
            Dim rulesarrays As String = ""
            Dim functionCode As String = ""
            ' Receives the finished view template from the add/edit, list or view branch. Delete
            ' and custom pages leave it empty, so only the page-wide replacements near the end run
            ' on it.
            Dim viewcode As String = ""
            Dim allinitplugin As String = ""
            ' The view template under construction. Each branch starts it from a container
            ' template, fills its placeholders step by step, and then copies it into viewcode.
            Dim pageviewactionmethods As String = ""
            ' All rendered form groups of an add or edit page, in field order. They are inserted
            ' into the container's content placeholder after the field loop.
            Dim allformcontrols As String = ""
            ' The lowercased page type chooses the main branch: add and edit share one branch,
            ' followed by list, view and delete. "custom" has an empty branch, and any other type
            ' skips all branches, so only the shared finishing steps run.
            Dim formLayoutType As String = page.Type.ToLower

            ' Only the first primary key field is kept here. Composite keys are handled in full
            ' when the key conditions are built.
            For Each field In page.Table.Fields
                If field.PrimaryKey = True Then
                    tableprimarykeyfield = field.FieldName
                    Exit For
                End If
            Next
            ' Copies of the current form field's settings. They are assigned for each rendered
            ' field and read again in the finishing steps after nextactioncode, which is also
            ' reached from the option-parsing Catch.
            Dim defaultValue As String = ""
            Dim FieldDisplayLabel As String = ""
            Dim required As Boolean = False
            Dim dbfieldName As String = ""
            Dim [Type] As String = ""
            Dim placeholder As String = ""
            Dim disabled As Boolean = False
            Dim readonlyfield As Boolean = False
            Dim optionSource As String = ""
            Dim OptionLabel As String = ""
            ' Stays empty unless an add, edit or delete page has a non-blank message. It is
            ' written into the Vue script's flashmsg placeholder at the very end.
            Dim flashmsg As String = ""
            ' The suffix for the form group template key. "horizontal" gives
            ' "form_group_horizontal", and "nolabel" gives "form_group_nolabel".
            Dim formLayoutStyle As String = ""
            ' Collects extra Vue data entries for static option lists through
            ' SetDefaultVueComponentData. It is written into the otherdefaultdata placeholder at
            ' the end.
            Dim childComponentData As String = ""
            ' The template key is built from the page type, e.g. "vuecomponentscript_list".
            Dim vuecomponentscript As String = CodeSys(String.Format("vuecomponentscript_{0}", page.Type.ToLower))

            ' The registration page uses fixed component names and API path instead of ones
            ' derived from the table.
            If page.Name.ToLower = "userregister" Then
                ' These four fixed values replace the helper-derived values used for every other
                ' page. The same object name "user" is also put into the view template near the
                ' end.
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "componentID", "Register")

                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "componentname", "RegisterComponent")
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "pageapipath", "index/register")
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "vuecomponentobject", "user")

            Else
                ' GetVueComponentObjectName is called again for the view template and for
                ' ':'-prefixed default values. Any change to that helper therefore affects all
                ' three places together.
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "componentID", GetVueComponentID(page.Table.Name, page.Name))

                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "componentname", GetVueComponentName(page.Table.Name, page.Name))
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "pageapipath", GetPageApiPath(page))
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "vuecomponentobject", GetVueComponentObjectName(page))
            End If

            ' This key is used to look up translations, e.g. table "Users" on an add page gives
            ' "users_add", and field "email" gives "users_add_email".
            Dim dataSourceLookupField As String = page.Table.Name.ToLower & "_" & page.Type.ToLower
            ' jsonInitFields gathers one fields-object entry per rendered add/edit field or
            ' fetched view field, for initpagefieldsjson. fieldsJsonArray gathers the matching
            ' array entries, or list table header entries, for initpagefieldsarrayjson.
            Dim jsonInitFields As String = ""
            Dim fieldsJsonArray As String = ""
            ' Add and edit pages share the field loop below. Their differences are chosen from
            ' formLayoutType inside it.
            If formLayoutType = "add" Or formLayoutType = "edit" Then

                If formLayoutType = "add" Then
                    If page.Name.ToLower = "userregister" Then
                        ' The registration page uses its own controller and view templates. Their
                        ' login-related placeholders are filled near the end, in the userregister
                        ' block.
                        functionCode = CodeActions("function_register")
                        ' registerlayout gives the view key "tabular_register_container". Other
                        ' add pages use "tabular_form_container".
                        pageviewactionmethods = CodeViews(String.Format("{0}_container", registerlayout))
                    Else
                        functionCode = CodeActions("function_add")
                        pageviewactionmethods = CodeViews(String.Format("{0}_container", addlayout))
                    End If


                    ' A Nothing or whitespace-only message leaves flashmsg empty.
                    If Not String.IsNullOrWhiteSpace(page.AddPageProperty.MessageAfterAdd) Then
                        flashmsg = page.AddPageProperty.MessageAfterAdd

                    End If
                    ' The add button text is translated with the table-and-type lookup key, e.g.
                    ' "users_add". The edit branch passes the page name as that argument instead.
                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "submitbuttontext", SetDefaultHtmlTranslation("btn_submit", page.AddPageProperty.SubmitButtonText, dataSourceLookupField))
                    ' Either way the serversidevalidationstatement placeholder gets filled, with
                    ' the required or the not_required snippet.
                    If page.AddPageProperty.ServerSideValidation Then
                        Dim serversidevalidationstatement As String = CodeActions("serversidevalidationstatement_required")
                        functionCode = ReplacePseudoCode(functionCode, "serversidevalidationstatement", serversidevalidationstatement)
                    Else
                        functionCode = ReplacePseudoCode(functionCode, "serversidevalidationstatement", CodeActions("serversidevalidationstatement_not_required"))
                    End If

                    ' "Horizontal" or empty selects the "default" template with horizontal groups.
                    ' "Vertical" gives vertical. "Inline" gives the inline template but vertical
                    ' groups. Any other value uses the horizontal template and leaves
                    ' formLayoutStyle empty, so the group key becomes "form_group_". Contains is
                    ' case-sensitive.
                    If page.AddPageProperty.FormLayoutType = "Horizontal" Or page.AddPageProperty.FormLayoutType = "" Then
                        ' The two settings are separate. The formlayouttype placeholder picks the
                        ' container's form style, while formLayoutStyle picks the form_group
                        ' template that every field below uses.
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "formlayouttype", "default")
                        formLayoutStyle = "horizontal"
                    ElseIf page.AddPageProperty.FormLayoutType.Contains("Vertical") Then
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "formlayouttype", "vertical")
                        formLayoutStyle = "vertical"

                    ElseIf page.AddPageProperty.FormLayoutType.Contains("Inline") Then
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "formlayouttype", "inline")
                        formLayoutStyle = "vertical"
                    Else

                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "formlayouttype", "horizontal")

                    End If
                    ' Checked after the branches above, so any layout name containing "Label"
                    ' switches the groups to the nolabel template.
                    If page.AddPageProperty.FormLayoutType.Contains("Label") Then
                        formLayoutStyle = "nolabel"
                    End If
                    ' Without SendMail, the sendmailaction placeholder is left for the pseudo-code
                    ' cleanup at the end.
                    If page.AddPageProperty.MailAction.SendMail Then
                        functionCode = ReplacePseudoCode(functionCode, "sendmailaction", SetMailAction(page.AddPageProperty.MailAction))
                    End If

                Else

                    ' A Nothing or whitespace-only message leaves flashmsg empty.
                    If Not String.IsNullOrWhiteSpace(page.EditPageProperty.MessageAfterUpdate) Then
                        flashmsg = page.EditPageProperty.MessageAfterUpdate

                    End If

                    ' Without a primary key, the edit function is replaced by a PHP comment and
                    ' the view is left empty.
                    If tableprimarykeyfield = "" Then
                        functionCode = "// No Edit Function Generated Because No Field is Defined as the Primary Key"
                        ' With an empty view template, the placeholder replacements below find
                        ' nothing. This edit page's view code then ends up blank while the
                        ' controller holds only the PHP comment.
                        pageviewactionmethods = ""
                    Else
                        ' The edit container key is "tabular_edit_container".
                        pageviewactionmethods = CodeViews(String.Format("{0}_container", editlayout))
                        functionCode = CodeActions("function_edit")
                    End If

                    ' Here the translation call gets the page name rather than the table-and-type
                    ' key used on add pages.
                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "submitbuttontext", SetDefaultHtmlTranslation("btn_submit", page.EditPageProperty.SubmitButtonText, page.Name))
                    ' Same choice as on add pages: the required or not_required validation
                    ' snippet.
                    If page.EditPageProperty.ServerSideValidation Then
                        Dim serversidevalidationstatement As String = CodeActions("serversidevalidationstatement_required")
                        functionCode = ReplacePseudoCode(functionCode, "serversidevalidationstatement", serversidevalidationstatement)
                    Else
                        functionCode = ReplacePseudoCode(functionCode, "serversidevalidationstatement", CodeActions("serversidevalidationstatement_not_required"))
                    End If


                    ' The same layout mapping as in the add branch, including the later "Label"
                    ' override.
                    If page.EditPageProperty.FormLayoutType = "Horizontal" Or page.EditPageProperty.FormLayoutType = "" Then
                        formLayoutStyle = "horizontal"
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "formlayouttype", "default")
                    ElseIf page.EditPageProperty.FormLayoutType.Contains("Vertical") Then
                        formLayoutStyle = "vertical"
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "formlayouttype", "vertical")
                    ElseIf page.EditPageProperty.FormLayoutType.Contains("Inline") Then
                        formLayoutStyle = "vertical"
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "formlayouttype", "inline")
                    Else
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "formlayouttype", "horizontal")
                    End If
                    If page.EditPageProperty.FormLayoutType.Contains("Label") Then
                        formLayoutStyle = "nolabel"

                    End If
                    ' Without SendMail, the placeholder is left for the final cleanup.
                    If page.EditPageProperty.MailAction.SendMail Then
                        functionCode = ReplacePseudoCode(functionCode, "sendmailaction", SetMailAction(page.EditPageProperty.MailAction))
                    End If
                End If

                ' Controller fragments collected per field and inserted after the loop: PHP
                ' defaults for fields with no control, duplicate checks and validation rules.
                Dim defaultvaluesstatements As String = ""
                Dim fileuploadcode As String = ""
                Dim allformvalidationrules As String = ""
                Dim functioncheckdupicate As String = ""
                ' Declared without a value. Every path below assigns it before the loop reads it.
                Dim formfieldlist As List(Of ActionFormField)

                ' Edit pages that are not sub-views take their field list from the table's add
                ' page. The add page's field order and settings shape the edit form, and each
                ' field's EditPage flag decides whether it appears. A table with no add page makes
                ' FirstOrDefault return Nothing, so FormFields throws and only the outer Catch
                ' sees it.
                If page.isSubViewPage = True Then
                    formfieldlist = page.FormFields
                Else
                    If formLayoutType = "edit" Then
                        formfieldlist = page.Table.ActionPages.FirstOrDefault(Function(x) x.Type.ToLower = "add").FormFields
                    Else
                        formfieldlist = page.FormFields
                    End If

                End If

                ' The fieldset titles already opened, kept in order of first use. Its count
                ' decides whether the "first" start template is used.
                Dim FieldGroups As New List(Of String)
                ' True while a Bootstrap row opened by a sized field is waiting for the next
                ' unsized field to close it.
                Dim insiderow As Boolean = False
                ' Vue statements for ':'-prefixed defaults on add pages. They are written into the
                ' alldefaultvaluestatements slot after the loop.
                Dim defaultValueLookup As String = ""

                ' Fields not flagged for this page type are skipped here. They still take part in
                ' the fieldsmodel pass after the loop when they are primary keys on edit pages.
                For Each formfield In formfieldlist
                    ' And binds tighter than Or here. This reads as (AddPage and this is an add
                    ' page) or (EditPage and this is an edit page).
                    If formfield.AddPage And formLayoutType = "add" Or formfield.EditPage And formLayoutType = "edit" Then
                        ' Always "selectize" in this method. It fills the selectcontrolclass
                        ' placeholder during the finishing steps.
                        formProperty = "selectize"
                        ' A FormTag of "None" gives no control. Such a field, when it has a
                        ' default value, instead adds a PHP default statement in the ElseIf branch
                        ' near the end of the loop.
                        If formfield.FormTag <> "None" Then
                            fieldSourceLookupField = dataSourceLookupField & "_" & formfield.FieldName
                            ' The field's entry in the Vue fields object. Its '' pair is the slot
                            ' for the default value, filled either at the option step or, on add
                            ' pages, near the end of the field.
                            defaultsetupstatment = CodeSys("fieldsjsonobject")
                            defaultsetupstatment = ReplacePseudoCode(defaultsetupstatment, "fieldname", formfield.FieldName)
                            ' A confirmed password needs its own confirm_password entry in the Vue
                            ' fields object, so the second input has a model property.
                            If formfield.TextboxType = "Password" And formfield.PasswordConfirmation = True Then
                                ' The first entry's fieldname is already filled at this point, so
                                ' the replace below only touches the appended copy, which becomes
                                ' the confirm_password entry.
                                defaultsetupstatment &= CodeSys("fieldsjsonobject")
                                defaultsetupstatment = ReplacePseudoCode(defaultsetupstatment, "fieldname", "confirm_password")
                            End If

                            ' One array entry per rendered field. The confirm_password entry
                            ' exists only in the fields object, not in this array.
                            Dim jsoninitarraycode As String = CodeSys("fieldsjsonarray")
                            jsoninitarraycode = ReplacePseudoCode(jsoninitarraycode, "fieldname", formfield.FieldName)
                            fieldsJsonArray &= jsoninitarraycode
                            ' These values feed the finishing steps. TextboxType is also read
                            ' again from formfield itself in several places.
                            defaultValue = formfield.DefaultValue
                            FieldDisplayLabel = formfield.DisplayLabel
                            required = formfield.Required
                            [Type] = formfield.TextboxType
                            placeholder = formfield.Placeholder
                            disabled = formfield.Disabled
                            readonlyfield = formfield.Read_Only
                            OptionLabel = formfield.OptionLabel
                            elementLabel = ""
                            ' The group template is chosen by formLayoutStyle, e.g.
                            ' "form_group_vertical". Its fieldname, fieldlabel and fieldcontrol
                            ' slots are filled at the end of the field.
                            controlgroup = CodeViews("form_group_" & formLayoutStyle)
                            ' With an icon, the group gets the input-group class and an addon
                            ' holding the icon text. Without one, both slots stay unfilled.
                            If formfield.InputIcon <> "" Then
                                controlgroup = ReplacePseudoCode(controlgroup, "inputhasfeedbackcontrol", "input-group")
                                Dim addonicon As String = CodeViews("inputaddontext")
                                addonicon = ReplacePseudoCode(addonicon, "text", formfield.InputIcon)
                                controlgroup = ReplacePseudoCode(controlgroup, "inputiconaddon", addonicon)
                            End If

                            ' Fields with a width share a Bootstrap row. The first sized field
                            ' opens it, later sized fields join it, and the next field without a
                            ' width closes it before its own group. Widths "6", "6", "" put the
                            ' first two fields in one row and close it before the third.
                            If Not formfield.FieldWidth = "" And insiderow = False Then
                                controlgroup = ReplacePseudoCode(controlgroup, "gridcolsize", formfield.FieldWidth)
                                controlgroup = vbCrLf & "<div class=""row"">" & controlgroup
                                insiderow = True
                            ElseIf Not formfield.FieldWidth = "" And insiderow Then
                                controlgroup = ReplacePseudoCode(controlgroup, "gridcolsize", formfield.FieldWidth)
                            ElseIf formfield.FieldWidth = "" And insiderow Then
                                controlgroup = vbCrLf & "</div>" & controlgroup
                                insiderow = False
                            End If
                            ' The help text goes into its own snippet, which fills the group's
                            ' helpblocktext slot.
                            If formfield.HelpBlock <> "" Then
                                Dim helpblock As String
                                helpblock = CodeViews("controlhelpblocktext")
                                helpblock = ReplacePseudoCode(helpblock, "text", formfield.HelpBlock)
                                controlgroup = ReplacePseudoCode(controlgroup, "helpblocktext", helpblock)
                            End If

                            ' A fieldset opens on the first field with a new title. The very first
                            ' one uses the "first" start template. A title seen again later does
                            ' not reopen, because FieldGroups remembers it. A single closing tag
                            ' is added after all controls.
                            If Not formfield.FieldsetTitle = "" And Not FieldGroups.Contains(formfield.FieldsetTitle) Then
                                fieldsetopening = ""
                                If FieldGroups.Count = 0 Then
                                    fieldsetopening = CodeViews("controlfieldsetstartfirst")
                                Else
                                    fieldsetopening = CodeViews("controlfieldsetstart")
                                End If
                                ' The title is translated with the key "fieldset" and the lookup
                                ' key of the field where the fieldset begins, e.g.
                                ' "users_add_email".
                                fieldsetopening = ReplacePseudoCode(fieldsetopening, "fieldsettitle", SetDefaultHtmlTranslation("fieldset", formfield.FieldsetTitle, fieldSourceLookupField))
                                controlgroup = ReplacePseudoCode(controlgroup, "fieldsettitlestart", fieldsetopening)
                                FieldGroups.Add(formfield.FieldsetTitle)

                            End If

                            rangevaluestatement = ""
                            defaultcontrol = ""
                            ' TextboxType wins over FormTag when picking the template. Only fields
                            ' not matched here fall back to the FormTag key, e.g. "Select" gives
                            ' "select".
                            If formfield.TextboxType = "Range" Then
                                defaultcontrol = CodeViews("textboxrange")
                                ' These plugin flags live outside this method. GenerateCode only
                                ' ever sets them, so once set they stay set for later pages.
                                IncludeRangeSlider = True

                            ElseIf formfield.TextboxType = "Datetime" Then
                                ' Datetime, Time and Date each have their own template but share
                                ' one plugin flag.
                                defaultcontrol = CodeViews("textboxdatetime")
                                includedateplugin = True
                            ElseIf formfield.TextboxType = "Time" Then
                                defaultcontrol = CodeViews("textboxtime")
                                includedateplugin = True
                            ElseIf formfield.TextboxType = "Date" Then
                                defaultcontrol = CodeViews("textboxdate")
                                includedateplugin = True

                            ElseIf formfield.FormTag.ToLower = "textarea" And formfield.UseHtmlEditor = True Then
                                ' An HTML-editor textarea still passes the Textarea step below, so
                                ' a rows slot in the editor template is filled as well.
                                defaultcontrol = CodeViews("htmleditor")
                                includehtmleditor = True
                            Else
                                defaultcontrol = CodeViews(formfield.FormTag.ToLower)
                            End If
                            ' File controls are configured only from FileProperties. They skip the
                            ' Textarea, Textbox and custom-select steps in the Else branch.
                            If formfield.FormTag = "File" Then
                                includefileuploadplugin = True
                                ' Each upload option is written only when it is set. Multiple adds
                                ' :multiple "true", and leaving it off keeps the stub for removal
                                ' below.
                                If formfield.FileProperties.Multiple = True Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, ":multiple", "true", True)
                                End If
                                If formfield.FileProperties.DragAndDrop = False Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, ":drop", "false", True)
                                End If
                                ' The drop message is translated with the key "upload_drop_msg"
                                ' and the field's lookup key.
                                If formfield.FileProperties.DragAndDropMsg <> "" Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "dropmsg", SetDefaultHtmlTranslation("upload_drop_msg", formfield.FileProperties.DragAndDropMsg, fieldSourceLookupField), True)
                                End If
                                ' Unlike the other upload options, the class goes through
                                ' SetVueComponentTagProp, with "control-class" as the attribute
                                ' name.
                                If formfield.FileProperties.ControlClass <> "" Then
                                    SetVueComponentTagProp(defaultcontrol, "controlclass", "control-class", formfield.FileProperties.ControlClass)

                                End If
                                ' A size or count of 0 or less keeps the stub, which the Replace
                                ' calls below then remove.
                                If formfield.FileProperties.MaxFileSize > 0 Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, ":filesize", formfield.FileProperties.MaxFileSize, True)
                                End If
                                If formfield.FileProperties.MaxNumberOfFiles > 0 Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, ":maximum", formfield.FileProperties.MaxNumberOfFiles, True)
                                End If
                                ' An empty value or "*" leaves the extensions slot unfilled.
                                If formfield.FileProperties.AllowedFileExtentions <> "" And formfield.FileProperties.AllowedFileExtentions <> "*" Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "extensions", formfield.FileProperties.AllowedFileExtentions, True)
                                End If
                                If formfield.FileProperties.UploadDirectory <> "" Then
                                    ' Spaces and slashes are stripped from both ends, then a
                                    ' single trailing slash is added. " /uploads/files/ " becomes
                                    ' "uploads/files/".
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "uploadpath", formfield.FileProperties.UploadDirectory.Trim.Trim("/") & "/", True)
                                End If
                                ' An empty prefix leaves the filenameprefix slot unfilled.
                                If formfield.FileProperties.FileNamePrefix <> "" Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "filenameprefix", formfield.FileProperties.FileNamePrefix, True)
                                End If
                                ' Only False is written. True keeps the stub, which is removed
                                ' below.
                                If formfield.FileProperties.ReturnFullPath = False Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, ":returnfullpath", "false", True)
                                End If
                                ' Removes the attribute stubs for file options left at their
                                ' defaults, so the tag carries no empty value for them.
                                defaultcontrol = defaultcontrol.Replace("__:returnfullpath=""""", "")
                                defaultcontrol = defaultcontrol.Replace("__:filesize=""""", "")
                                defaultcontrol = defaultcontrol.Replace("__:multiple=""""", "")
                                defaultcontrol = defaultcontrol.Replace("__:maximum=""""", "")
                                defaultcontrol = defaultcontrol.Replace("__:drop=""""", "")
                                ' Each known file name format maps to the upload component's
                                ' keyword. Any other value leaves the placeholder untouched.
                                If formfield.FileProperties.FileNameFormat = "RandomString" Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "filenameformat", "random", True)
                                ElseIf formfield.FileProperties.FileNameFormat = "TimeStamp" Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "filenameformat", "timestamp", True)
                                ElseIf formfield.FileProperties.FileNameFormat = "Date" Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "filenameformat", "date", True)
                                ElseIf formfield.FileProperties.FileNameFormat = "OriginalFilename" Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "filenameformat", "file_name", True)
                                ElseIf formfield.FileProperties.FileNameFormat = "DirectoryFileSequence" Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "filenameformat", "dirlistsequence", True)

                                End If
                            Else
                                ' Textareas take their row count from TextareaProperties.NumRows.
                                If formfield.FormTag = "Textarea" Then
                                    rangevaluestatement = ""
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "rows", formfield.TextareaProperties.NumRows, True)
                                End If
                                ' Fills the type slot with the lowercased TextboxType, e.g.
                                ' "Email" gives "email". The finishing steps repeat this for
                                ' controls that never passed here, such as file inputs.
                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "type", formfield.TextboxType.ToLower, True)

                                ' For text boxes, rangevaluestatement names the vee-validate rule
                                ' that comes from the type: "email", "url" or "numeric". Text,
                                ' Password, Hidden and date types leave it empty.
                                If formfield.FormTag = "Textbox" Then
                                    rangevaluestatement = ""
                                    If formfield.TextboxType = "Text" Then
                                        ' Plain text boxes need no type-specific handling. The
                                        ' jump target only acts on Select tags.
                                        GoTo selectoption
                                    ElseIf formfield.TextboxType = "Email" Then

                                        ' Sets the vee-validate rule to email:true.
                                        rangevaluestatement = "email"
                                    ElseIf formfield.TextboxType = "Hidden" Then
                                        ' Hidden fields replace the whole group with the hidden
                                        ' template. This drops the label, help text, icon and row
                                        ' or fieldset markup already merged into the group above.
                                        controlgroup = CodeViews("control_hidden")
                                    ElseIf formfield.TextboxType = "Password" Then
                                        ' Passwords get no type rule. Their controller statements
                                        ' come from the hashing and confirmation settings.
                                        rangevaluestatement = ""
                                        If formfield.PasswordConfirmation Then

                                            ' The confirm input has its own control template, and
                                            ' its rules and name are set independently of the
                                            ' password control.
                                            Dim confirmcontrol As String = CodeViews("passwordconfirm")
                                            ' The copy is taken while the group's fieldname, label
                                            ' and control placeholders are still unfilled. That
                                            ' lets it take the confirm field's own values.
                                            Dim confirmgroup As String = controlgroup
                                            Dim confirmlabel As String
                                            confirmlabel = CodeViews("formlabel")
                                            confirmlabel = ReplacePseudoCode(confirmlabel, "for", "confirm_password", True)
                                            ' The visible confirm label text is fixed English. The
                                            ' control's own label slot, further down, goes through
                                            ' translation.
                                            confirmlabel = ReplacePseudoCode(confirmlabel, "label", "Confirm Password")
                                            If formfield.Required = True Then
                                                ' The confirmed rule names the password field, so
                                                ' vee-validate compares the two inputs.
                                                confirmcontrol = ReplacePseudoCode(confirmcontrol, "veevalidate", "{ required:true, confirmed:'" & formfield.FieldName & "' }")
                                                confirmlabel = ReplacePseudoCode(confirmlabel, "requiredindicator", CodeViews("validationrequiredindicatio"))
                                            Else
                                                confirmcontrol = ReplacePseudoCode(confirmcontrol, "veevalidate", "{ confirmed:'" & formfield.FieldName & "' }")

                                            End If
                                            confirmcontrol = ReplacePseudoCode(confirmcontrol, "fieldname", "confirm_password", True)
                                            confirmcontrol = ReplacePseudoCode(confirmcontrol, "label", SetDefaultHtmlTranslation("label_confirm_password", "Confirm Password", fieldSourceLookupField), True)
                                            If formfield.InputIcon <> "" Then
                                                confirmgroup = ReplacePseudoCode(confirmgroup, "inputhasfeedbackcontrol", "input-group")
                                                Dim addonicon As String = CodeViews("inputaddontext")
                                                addonicon = ReplacePseudoCode(addonicon, "text", formfield.InputIcon)
                                                confirmgroup = ReplacePseudoCode(confirmgroup, "inputiconaddon", addonicon)
                                            End If

                                            ' These slots are filled on the copy first. When the
                                            ' main group's own fieldname, fieldlabel and
                                            ' fieldcontrol replacements run at the end of the
                                            ' field, only the password group's slots are left.
                                            confirmgroup = ReplacePseudoCode(confirmgroup, "fieldname", "confirm_password")
                                            confirmgroup = ReplacePseudoCode(confirmgroup, "fieldlabel", confirmlabel)
                                            confirmgroup = ReplacePseudoCode(confirmgroup, "fieldcontrol", confirmcontrol)
                                            ' The confirm group is appended, so in the output it
                                            ' follows the password field's group.
                                            controlgroup &= confirmgroup

                                            ' The controller's passwordconfirmstatement slot is
                                            ' filled only when confirmation is on, and it names
                                            ' the password field.
                                            Dim passwordconfirmstatement As String = CodeActions("passwordconfirmstatement")
                                            passwordconfirmstatement = ReplacePseudoCode(passwordconfirmstatement, "passwordfield", formfield.FieldName)
                                            functionCode = ReplacePseudoCode(functionCode, "passwordconfirmstatement", passwordconfirmstatement)
                                        End If

                                        Dim passwordhashstatement As String = ""

                                        ' "PHP_Default" and "No Hashing" use fixed statements. Any
                                        ' other value is lowercased and used as the hash function
                                        ' name, e.g. "MD5" gives "md5".
                                        If formfield.TextBoxPasswordProperties.PasswordHashing = "PHP_Default" Then
                                            passwordhashstatement = CodeActions("passwordhashstatement")

                                        ElseIf formfield.TextBoxPasswordProperties.PasswordHashing = "No Hashing" Then
                                            passwordhashstatement = CodeActions("passwordnohashstatement")
                                        Else
                                            passwordhashstatement = CodeActions("passwordsimplehashstatement")
                                            passwordhashstatement = ReplacePseudoCode(passwordhashstatement, "hashfunction", formfield.TextBoxPasswordProperties.PasswordHashing.ToLower)
                                        End If
                                        ' Every hashing choice ends up with the password field's
                                        ' name in its statement, which goes into the controller's
                                        ' passwordhashstatement slot.
                                        passwordhashstatement = ReplacePseudoCode(passwordhashstatement, "passwordfield", formfield.FieldName)
                                        functionCode = ReplacePseudoCode(functionCode, "passwordhashstatement", passwordhashstatement)

                                    ElseIf formfield.TextboxType = "Range" Or formfield.TextboxType = "Number" Then
                                        ' A step of 0 or less becomes 1, e.g. ValueStep 0.5 stays
                                        ' 0.5, and 0 gives 1.
                                        If formfield.ValueStep > 0 Then
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "step", formfield.ValueStep, True)
                                        Else
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "step", 1, True)
                                        End If
                                        ' Numeric rules are built later from this marker, using
                                        ' DecimalPlaces, MinValue and MaxValue.
                                        rangevaluestatement = "numeric"
                                    ElseIf formfield.TextboxType = "Url" Then
                                        rangevaluestatement = "url"
                                    ElseIf formfield.TextboxType.ToLower = "date" Or formfield.TextboxType.ToLower = "datetime" Or formfield.TextboxType.ToLower = "time" Then
                                        ' Date-like text boxes get the datepicker class and set
                                        ' IncludeDatePluginCode. That flag is separate from
                                        ' includedateplugin, which was set when the template was
                                        ' picked.
                                        defaultcontrol = ReplacePseudoCode(defaultcontrol, "additionalclasses", "datepicker")
                                        rangevaluestatement = ""
                                        IncludeDatePluginCode = True

                                    End If
                                End If
' Reached by falling through the textbox steps, or by the GoTo for plain Text boxes. Both paths
' are inside the non-File branch.
selectoption:
                                ' A custom select replaces the control template entirely,
                                ' discarding the rows and type set above.
                                If formfield.FormTag = "Select" And formfield.SelectProperties.UseCustomSelect Then
                                    defaultcontrol = CodeViews("vselecttag")
                                End If
                            End If
                            ' Server-side rules form one pipe-separated string. A required Text
                            ' field with MaxLength 50 and MinLength 3 gives
                            ' "required|max_len,50|min_len,3". An optional Email gives
                            ' "|valid_email", and the Trim below turns that into "valid_email".
                            modelrules = ""
                            If formfield.Required Then
                                modelrules = modelrules & "required"
                            End If
                            ' Length rules and ValidationType apply only to Text boxes, and
                            ' ValidationType is appended as written after the length rules.
                            If formfield.TextboxType = "Text" Then
                                If formfield.MaxLength <> "" Then
                                    modelrules = modelrules & "|max_len," & formfield.MaxLength
                                End If
                                If formfield.MinLength <> "" Then
                                    modelrules = modelrules & "|min_len," & formfield.MinLength
                                End If
                                If formfield.ValidationType <> "" Then
                                    modelrules = modelrules & "|" & formfield.ValidationType
                                End If
                            End If

                            If formfield.TextboxType = "Email" Then
                                modelrules = modelrules & "|valid_email"
                            End If
                            ' Number and Range fields get numeric, followed by optional bounds,
                            ' e.g. MinValue 0 and MaxValue 100 give
                            ' "numeric|max_numeric,100|min_numeric,0".
                            If formfield.TextboxType = "Number" Or formfield.TextboxType = "Range" Then
                                modelrules = modelrules & "|numeric"
                                If formfield.MaxValue <> "" Then
                                    modelrules = modelrules & "|max_numeric," & formfield.MaxValue
                                End If
                                If formfield.MinValue <> "" Then
                                    modelrules = modelrules & "|min_numeric," & formfield.MinValue
                                End If
                            End If
                            If formfield.TextboxType = "Url" Then
                                modelrules = modelrules & "|valid_url"
                            End If
                            modelrules = modelrules.Trim.Trim("|")

                            ' Fields with no rules add no validation_rule entry, so rulesarrays
                            ' lists only the fields that need checking.
                            If modelrules <> "" Then
                                functionbody = CodeActions("validation_rule")
                                functionbody = ReplacePseudoCode(functionbody, "fieldname", formfield.FieldName)
                                functionbody = ReplacePseudoCode(functionbody, "validationsrules", modelrules)
                                allformvalidationrules &= functionbody
                            End If

                            ' One PHP array entry per rendered field, e.g. 'email' =>
                            ' $formdata['email'],. The trailing comma is trimmed once all pages'
                            ' fields are added.
                            formmodel &= "'" & formfield.FieldName & "' => $formdata['" & formfield.FieldName & "'], "

                            ' The edit snippet also gets the primary key field filled in. The add
                            ' snippet gets only the field name.
                            If formLayoutType = "edit" Then
                                If formfield.CheckDuplicate Then
                                    checkduplicatemodel = CodeActions("function_edit_checkduplicate")
                                    checkduplicatemodel = ReplacePseudoCode(checkduplicatemodel, "fieldname", formfield.FieldName)
                                    checkduplicatemodel = ReplacePseudoCode(checkduplicatemodel, "tableprimarykey", tableprimarykeyfield)
                                    functioncheckdupicate &= checkduplicatemodel
                                End If
                            Else
                                If formfield.CheckDuplicate Then
                                    checkduplicatemodel = CodeActions("function_add_checkduplicate")
                                    checkduplicatemodel = ReplacePseudoCode(checkduplicatemodel, "fieldname", formfield.FieldName)
                                    functioncheckdupicate &= checkduplicatemodel
                                End If
                            End If
                            ' Surrounding whitespace is dropped, so a data source of only spaces
                            ' counts as none.
                            optionSource = formfield.DataSource.Trim
                            ' File and Textarea controls never take an option list.
                            If formfield.FormTag <> "File" And formfield.FormTag <> "Textarea" Then
                                ' Without a data source, only Checkbox and Radio tags change here.
                                ' Other tags keep the template chosen above.
                                If optionSource = "" Then
                                    If formfield.FormTag = "Checkbox" Then
                                        ' Any display other than "Normal" uses the switch template
                                        ' with its checked and unchecked labels.
                                        If formfield.CheckboxProperties.DisplayAs <> "Normal" Then
                                            defaultcontrol = CodeViews("optionswitch")
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "optionchecklabel", formfield.CheckboxProperties.CheckedLabel)
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "optionunchecklabel", formfield.CheckboxProperties.UnCheckedLabel)
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "required", "required", False, True)
                                        Else
                                            ' Normal display uses "optioncheckboxadd", the same
                                            ' key used for the first static checkbox option.
                                            defaultcontrol = CodeViews("optioncheckboxadd")
                                        End If
                                        ' Only a checked checkbox gets its option value and label
                                        ' filled here. Otherwise the value slot is left for the
                                        ' default value in the finishing steps.
                                        If formfield.CheckboxProperties.Checked Then
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "value", formfield.CheckboxProperties.OptionValue, True)
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "optionlabel", formfield.CheckboxProperties.OptionLabel)

                                        End If

                                    End If
                                    If formfield.FormTag = "Radio" Then
                                        Dim BtnGroupClass As String = ""
                                        ' As with checkboxes, any non-Normal display uses the
                                        ' switch template, and it also marks the group as a button
                                        ' group.
                                        If formfield.RadioProperties.DisplayAs <> "Normal" Then

                                            defaultcontrol = CodeViews("optionswitch")
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "required", "required", False, True)
                                            BtnGroupClass = "isbutton"
                                        Else
                                            defaultcontrol = CodeViews("optionradioadd")
                                        End If
                                        ' BtnGroupClass is "isbutton" for non-Normal radios and
                                        ' empty text otherwise, so the slot is always filled.
                                        defaultcontrol = ReplacePseudoCode(defaultcontrol, "isbutton", BtnGroupClass, True)

                                        ' The radio's value is DefaultCheckedValue, and its label
                                        ' is DisplayTitle translated with the key "optionlabel".
                                        defaultcontrol = ReplacePseudoCode(defaultcontrol, "value", formfield.RadioProperties.DefaultCheckedValue, True)
                                        defaultcontrol = ReplacePseudoCode(defaultcontrol, "optionlabel", SetDefaultHtmlTranslation("optionlabel", formfield.RadioProperties.DisplayTitle, fieldSourceLookupField))

                                    End If
                                Else

                                    If formLayoutType = "add" Then
                                        ' Only every '' pair in the fields-object line is
                                        ' replaced, e.g. default "yes" gives 'yes'. After this the
                                        ' later default step finds no '' pair left for this field.
                                        defaultsetupstatment = defaultsetupstatment.Replace("''", "'" & formfield.DefaultValue & "'")
                                    End If

                                    ' And binds tighter than Or. Static options are a JSON array,
                                    ' or any text that IsSqlQuery rejects; everything else goes to
                                    ' the SQL branch below.
                                    If optionSource.StartsWith("[") And optionSource.EndsWith("]") Or Not IsSqlQuery(optionSource) Then
                                        Try
                                            ' The same bracket test chooses the parser, so
                                            ' bracketed text is parsed as JSON even when
                                            ' IsSqlQuery would reject it.
                                            If optionSource.StartsWith("[") And optionSource.EndsWith("]") Then
                                                ' Newtonsoft turns JSON array text into a JArray.
                                                ' Each element's ToString is then handled like one
                                                ' text line.
                                                objResponse = JsonConvert.DeserializeObject(optionSource)

                                            Else
                                                ' One option per line. With CRLF text each item
                                                ' keeps a trailing CR until the Trim below. A
                                                ' trailing line break yields one extra empty option.
                                                objResponse = optionSource.Split(CChar(vbLf)).ToList
                                            End If
                                            optionTemplateCode = ""
                                            ' Textbox and Select give "optiontextbox" and
                                            ' "optionselect". Checkbox and Radio give
                                            ' "optioncheckboxadd" and "optionradioadd".
                                            If formfield.FormTag.ToLower = "textbox" Or formfield.FormTag.ToLower = "select" Then
                                                optionTemplateCode = "option" & formfield.FormTag.ToLower
                                            Else

                                                optionTemplateCode = "option" & formfield.FormTag.ToLower & "add"

                                            End If
                                            optionTemplate = ""
                                            ' labelvalue and label start equal for each item and
                                            ' differ only when the item holds a colon.
                                            Dim labelvalue As String = ""
                                            Dim label As String = ""

                                            ' count numbers the items from 1. LabelValueListmodels
                                            ' is serialised to JSON below for the Vue option data.
                                            Dim count As Integer = 0
                                            Dim LabelValueListmodels As New List(Of Object)

                                            ' Items are trimmed first, which removes the CR of
                                            ' CRLF line endings and any surrounding spaces.
                                            For Each optionrow In objResponse
                                                count += 1
                                                labelvalue = optionrow.ToString.Trim
                                                label = labelvalue
                                                ' "value:label" items are split on the first two
                                                ' colons only. "1:Active" gives value "1" and label
                                                ' "Active". "a:b:c" drops "c". When one side is
                                                ' empty it copies the other, so ":Yes" gives value
                                                ' "Yes" and label "Yes". Items without a colon are
                                                ' stored as plain strings, so the option list can
                                                ' mix strings and objects.
                                                If labelvalue.Contains(":") Then
                                                    optionArray = labelvalue.Split(CChar(":"))
                                                    label = optionArray(1)
                                                    labelvalue = optionArray(0)

                                                    If labelvalue <> "" And label = "" Then
                                                        label = labelvalue
                                                    ElseIf labelvalue = "" And label <> "" Then
                                                        labelvalue = label
                                                    End If
                                                    ' The constructor receives the label first and the
                                                    ' value second.
                                                    LabelValueListmodels.Add(New LabelValue(label, labelvalue))

                                                Else
                                                    LabelValueListmodels.Add(labelvalue)
                                                End If

                                                listItem = CodeViews("option" & formfield.FormTag.ToLower)
                                                ' Only the first item uses optionTemplateCode. For
                                                ' Textbox and Select that is the same key as every
                                                ' other item. For Checkbox and Radio the first item
                                                ' comes from the "...add" template and the rest from
                                                ' the plain option template.
                                                If count = 1 Then
                                                    listItem = CodeViews(optionTemplateCode)
                                                End If
                                                ' "1:Active" gives value 1 and text Active. An item
                                                ' without a colon uses its whole text for both.
                                                listItem = ReplacePseudoCode(listItem, "value", labelvalue)
                                                listItem = ReplacePseudoCode(listItem, "optionlabel", label)
                                                ' The default matches either the value or the label.
                                                ' Both the checked and selected markers are offered,
                                                ' and the item template carries whichever it uses.
                                                If formfield.DefaultValue <> "" And (formfield.DefaultValue = labelvalue Or formfield.DefaultValue = label) Then
                                                    ' An empty DefaultValue never marks an item, even an
                                                    ' item whose value is empty.
                                                    listItem = ReplacePseudoCode(listItem, "defaultcheckedvalue", "checked")
                                                    listItem = ReplacePseudoCode(listItem, "defaultselectedvalue", "selected")
                                                End If

                                                If formfield.FormTag = "Checkbox" Then
                                                    ' All checkbox options share the lowercased field
                                                    ' name as their input name.
                                                    listItem = ReplacePseudoCode(listItem, "name", formfield.FieldName.ToLower, True)

                                                End If

                                                ' Items are joined in source order with no
                                                ' separator.
                                                optionTemplate &= listItem
                                            Next
                                            ' Reset for each field, so a button-group class from a
                                            ' previous field is not reused.
                                            checkboxOption = ""

                                            ' Options on a text box become a datalist. The input
                                            ' links to it through the list id "<field>_list".
                                            If formfield.FormTag = "Textbox" Then
                                                ' The joined items are wrapped in the datalist
                                                ' template, and the whole datalist then fills the
                                                ' control's fielddatasource slot below.
                                                optionTemplate = ReplacePseudoCode(CodeViews("datalist"), "fielddatasource", optionTemplate)
                                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "list", formfield.FieldName & "_list", True)

                                            End If

                                            ' Only the "Button Group" display adds the class.
                                            ' Other displays fill the isbutton slot with empty
                                            ' text.
                                            If formfield.RadioProperties.DisplayAs = "Button Group" And formfield.FormTag = "Radio" Then
                                                checkboxOption = "isbutton"
                                            End If
                                            If formfield.CheckboxProperties.DisplayAs = "Button Group" And formfield.FormTag = "Checkbox" Then
                                                checkboxOption = "isbutton"
                                            End If
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "isbutton", checkboxOption)
                                            ' Puts the option markup into the control. For a text
                                            ' box this is the datalist built above.
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "fielddatasource", optionTemplate)

                                            ' The Vue data key is the sanitised field name plus
                                            ' "OptionList", e.g. "status" gives
                                            ' "statusOptionList".
                                            optionsModelName = AppFunc.SanitizeStringVariable(formfield.FieldName, "") & "OptionList"
                                            ' The attribute is written as
                                            ' :datasource="<field>OptionList", e.g.
                                            ' :datasource="statusOptionList".
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "datasource", ":datasource=""" & optionsModelName & """")
                                            ' A mixed list serialises as a JSON array holding both
                                            ' strings and objects, e.g.
                                            ' ["Red",{"Label":"Active","Value":"1"}].
                                            Dim jsonoptionStr = JsonConvert.SerializeObject(LabelValueListmodels)
                                            ' LabelValue serialises as "Label" and "Value". These
                                            ' are lowercased for the Vue side, e.g.
                                            ' {"Label":"Active","Value":"1"} becomes
                                            ' {"label":"Active","value":"1"}.
                                            If jsonoptionStr.Contains("""Label""") Then
                                                jsonoptionStr = jsonoptionStr.Replace("""Label""", """label""").Replace("""Value""", """value""")
                                            End If
                                            ' Registers the serialised list under the same key the
                                            ' control's :datasource attribute names.
                                            SetDefaultVueComponentData(childComponentData, optionsModelName, jsonoptionStr)

                                        Catch ex
                                            ' Any failure while parsing or building the static
                                            ' options skips the rest of the option step for this
                                            ' field. The field then continues with the shared
                                            ' finishing steps, keeping whatever was already filled
                                            ' in.
                                            GoTo nextactioncode

                                        End Try

                                    ElseIf IsSqlQuery(optionSource) Then
                                        ' The SQL option source gets a model named after table and
                                        ' field, e.g. table "orders" and field "customer_id" give
                                        ' "orders_customer_id". Its endpoint is
                                        ' "components/orders_customer_id_option_list".
                                        optionsModelName = AppFunc.SanitizeStringVariable(page.Table.Name, "_") & "_" & AppFunc.SanitizeStringVariable(formfield.FieldName, "_")
                                        ' An extra PHP assignment passed to the query function. It
                                        ' is set only for $lookup_ queries, e.g.
                                        ' "$lookup_country_id = null".
                                        Dim fucntionbodycode = ""
                                        ' A query that uses $search_text becomes a
                                        ' search-as-you-type source. It gets only a searchpath and
                                        ' no fixed datapath.
                                        If optionSource.Contains("$search_text") Then
                                            ' The route is "components/<model>_option_list", with
                                            ' no trailing slash and no quotes, unlike the
                                            ' searchpath used for fixed queries.
                                            SetVueComponentTagProp(defaultcontrol, "searchpath", "searchpath", "components/" & optionsModelName & "_option_list")
                                        Else
                                            ' A fixed query gets a customoption entry whose data
                                            ' path points at the component route. The entry is
                                            ' either wrapped in a datalist, or the path goes onto
                                            ' the control itself.
                                            Dim optionsourceentry As String = CodeViews("customoption")
                                            searchpath = "'components/" & optionsModelName & "_option_list/'"
                                            ' A query using $lookup_<field> depends on another
                                            ' field's current value. With $lookup_country_id the
                                            ' path becomes 'components/<model>_option_list/' +
                                            ' data.country_id. Only the first lookup_ match in the
                                            ' query is used.
                                            If optionSource.Contains("$lookup_") Then
                                                ' The character class stops at spaces, quotes and
                                                ' other symbols, so "$lookup_country_id AND" yields
                                                ' "lookup_country_id", and the Replace then leaves
                                                ' "country_id".
                                                If System.Text.RegularExpressions.Regex.IsMatch(optionSource, "lookup_([a-zA-Z0-9_-]+)") Then
                                                    lookupfield = System.Text.RegularExpressions.Regex.Match(optionSource, "lookup_([a-zA-Z0-9_-]+)").Value.Replace("lookup_", "")
                                                    searchpath = "'components/" & optionsModelName & "_option_list/' + data." & lookupfield
                                                    fucntionbodycode = "$lookup_" & lookupfield & " = null"
                                                Else
                                                    ' Shown only when "$lookup_" appears with no valid
                                                    ' name after it. Generation continues with the plain
                                                    ' searchpath set above.
                                                    MsgBox("Error Analysing Sql Query" & formfield.FieldName & " Optionlist Datasource")

                                                End If
                                            Else

                                                ' Plain queries load their options from the fixed
                                                ' route, with nothing appended.
                                                searchpath = "'components/" & optionsModelName & "_option_list/'"
                                            End If

                                            ' For text boxes, the data path goes on the inner
                                            ' option entry inside a datalist. Other tags get a
                                            ' :datapath property on the control itself.
                                            If formfield.FormTag = "Textbox" Then
                                                optionsourceentry = ReplacePseudoCode(CodeViews("datalist"), "fielddatasource", optionsourceentry)
                                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "list", formfield.FieldName & "_list", True)
                                                SetVueComponentTagProp(optionsourceentry, "datapath", "datapath", searchpath)
                                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "fielddatasource", optionsourceentry)
                                            Else
                                                SetVueComponentTagProp(defaultcontrol, "datapath", ":datapath", searchpath)
                                            End If

                                        End If
                                        ' The edit pass walks the same add-page field list, so
                                        ' registering the query function only on the add pass
                                        ' keeps one function per field.
                                        If formLayoutType = "add" Then
                                            AddComponentModelSqlQueryFunction(optionsModelName & "_option_list", formfield.DataSource, "rawQuery", fucntionbodycode)
                                        End If
                                        ' Unlike static options, the selected and checked markers
                                        ' go on the control itself, since no option markup is
                                        ' built here.
                                        If formfield.DefaultValue <> "" Then
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "defaultselectedvalue", "selected", True)
                                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "defaultcheckedvalue", "checked", True)
                                        End If

                                    End If

                                End If


                            End If

' Shared finishing steps for every rendered control. Reached by falling through, or from the Catch
' above.
nextactioncode:
                            ' Any value slot still open takes the field's default, e.g. a text box
                            ' with default "abc" gets abc as its value.
                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "value", defaultValue)

                            ' Every rendered control passes through these steps, whichever earlier
                            ' path it took, including the Catch jump.
                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "selectcontrolclass", formProperty)

                            ' Non-multiple controls get an explicit :multiple="false". A MaxSelect
                            ' of 0 or less adds no limit attribute.
                            If formfield.SelectProperties.MultiSelect Then
                                ' Only multi-select controls with a MaxSelect above 0 get a limit,
                                ' e.g. MaxSelect 3 gives :limit="3".
                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "multiple", "multiple")
                                If formfield.SelectProperties.MaxSelect > 0 Then
                                    defaultcontrol = ReplacePseudoCode(defaultcontrol, "limit", ":limit=""" & formfield.SelectProperties.MaxSelect & """")

                                End If
                            Else
                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "multiple", ":multiple=""false""")

                            End If

                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "selectcontrolclass", "form-control")

                            If disabled Then
                                ' Disabled and read-only fields get their attribute with an empty
                                ' value.
                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "disabled", "", True)

                            End If
                            ' With no display label, elementLabel stays empty and the
                            ' required-indicator step below has nothing to fill.
                            If FieldDisplayLabel <> "" Then
                                ' The label element targets the field name and shows the
                                ' translated label, while the control's own label slot below takes
                                ' the raw text.
                                elementLabel = CodeViews("formlabel")
                                elementLabel = ReplacePseudoCode(elementLabel, "for", formfield.FieldName, True)
                                elementLabel = ReplacePseudoCode(elementLabel, "label", SetDefaultHtmlTranslation("label", FieldDisplayLabel, fieldSourceLookupField))
                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "label", FieldDisplayLabel)
                            End If

                            ' Read-only is independent of Disabled, so a field can carry both
                            ' attributes.
                            If readonlyfield = True Then
                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "readonly", "", True)
                            End If
                            ' The placeholder text is translated with the key "placeholder" and
                            ' the field's lookup key before it is inserted.
                            If placeholder <> "" Then

                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "placeholder", SetDefaultHtmlTranslation("placeholder", placeholder, fieldSourceLookupField), True)
                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "placeholder", SetDefaultHtmlTranslation("placeholder", placeholder, fieldSourceLookupField))
                            End If

                            ' Required fields get the required attribute and the label's required
                            ' indicator.
                            If required = True Then
                                defaultcontrol = ReplacePseudoCode(defaultcontrol, "required", "required")

                                elementLabel = ReplacePseudoCode(elementLabel, "requiredindicator", CodeViews("validationrequiredindicatio"))

                            Else
                                ' On optional fields the indicator slot is filled with empty text.
                                elementLabel = ReplacePseudoCode(elementLabel, "requiredindicator", "")

                            End If
                            ' Name, type and fieldname are filled last, so control templates
                            ' brought in by any earlier path still get them.
                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "name", formfield.FieldName, True)
                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "type", formfield.TextboxType.ToLower, True)
                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "fieldname", formfield.FieldName)
                            ' Builds the vee-validate rule object. A required Email gives
                            ' "{required:true,  email:true}". A Number with 2 decimal places and
                            ' MinValue 0 gives "{decimal:2, min_value:0}".
                            Dim vueformvalidationrules As String = ""
                            ' The rule object starts with required when needed, and then adds the
                            ' type rules chosen by rangevaluestatement.
                            If formfield.Required Then
                                vueformvalidationrules &= "required:true,  "
                            End If
                            ' rangevaluestatement is set only for Textbox tags, so Text, Password,
                            ' date and non-textbox fields take the final branch.
                            If rangevaluestatement = "email" Or rangevaluestatement = "url" Then
                                vueformvalidationrules &= rangevaluestatement & ":true, "
                            ElseIf rangevaluestatement = "numeric" Then

                                ' Decimal places replace the plain numeric rule: 2 gives
                                ' decimal:2, and 0 gives numeric:true.
                                If formfield.DecimalPlaces > 0 Then
                                    vueformvalidationrules &= "decimal:" & formfield.DecimalPlaces & ", "
                                Else
                                    vueformvalidationrules &= rangevaluestatement & ":true, "
                                End If

                                ' Numeric fields also take min_value and max_value, e.g. 0 and 100
                                ' give "min_value:0, max_value:100".
                                If formfield.MinValue <> "" Then
                                    vueformvalidationrules &= "min_value:" & formfield.MinValue & ", "

                                End If
                                If formfield.MaxValue <> "" Then
                                    vueformvalidationrules &= "max_value:" & formfield.MaxValue & ", "
                                End If
                                ' Length limits are added for numeric fields as well, as
                                ' vee-validate min and max.
                                If formfield.MinLength <> "" Then
                                    vueformvalidationrules &= "min:" & formfield.MinLength & ", "
                                End If
                                If formfield.MaxLength <> "" Then
                                    vueformvalidationrules &= "max:" & formfield.MaxLength & ", "
                                End If
                                If formfield.RegExp <> "" Then
                                    ' A pattern that already starts with "/" is used as written,
                                    ' so it may carry flags. Otherwise it is wrapped, e.g.
                                    ' ^[a-z]+$ becomes /^[a-z]+$/.
                                    If formfield.RegExp.StartsWith("/") Then

                                        vueformvalidationrules &= "regex:" & formfield.RegExp & ", "
                                    Else

                                        vueformvalidationrules &= "regex:/" & formfield.RegExp & "/, "

                                    End If
                                End If
                            Else
                                If rangevaluestatement <> "" Then
                                    vueformvalidationrules &= rangevaluestatement & ":true, "

                                End If
                                ' Here MinLength 3 and MaxLength 50 give "min:3, max:50" once
                                ' trimmed.
                                If formfield.MinLength <> "" Then
                                    vueformvalidationrules &= "min:" & formfield.MinLength & ", "
                                End If
                                If formfield.MaxLength <> "" Then
                                    vueformvalidationrules &= "max:" & formfield.MaxLength & ", "

                                End If
                                ' In this branch regex rules end with a comma and no space. The
                                ' Trim below still removes a trailing one.
                                If formfield.RegExp <> "" Then
                                    If formfield.RegExp.StartsWith("/") Then
                                        vueformvalidationrules &= "regex:" & formfield.RegExp & ","
                                    Else
                                        vueformvalidationrules &= "regex:/" & formfield.RegExp & "/,"

                                    End If
                                End If
                            End If
                            ' Collapses an empty rule between two commas. The Trim below then
                            ' drops the trailing comma, e.g. "required:true, " becomes
                            ' "required:true".
                            vueformvalidationrules = vueformvalidationrules.Replace(", ,", ", ")

                            vueformvalidationrules = vueformvalidationrules.Trim.Trim(",")

                            ' An empty rule set still gives "{}".
                            defaultcontrol = ReplacePseudoCode(defaultcontrol, "veevalidate", "{" & vueformvalidationrules & "}")

                            ' The group's slots are filled last, after the control has taken its
                            ' final form.
                            controlgroup = ReplacePseudoCode(controlgroup, "fieldname", formfield.FieldName)
                            controlgroup = ReplacePseudoCode(controlgroup, "fieldlabel", elementLabel)
                            controlgroup = ReplacePseudoCode(controlgroup, "fieldcontrol", defaultcontrol)
                            ' Each group ends with a line break, so the generated markup has one
                            ' group per line.
                            allformcontrols &= controlgroup & vbCrLf

                            ' Defaults go into the Vue script only on add pages. Edit pages load
                            ' the stored record instead.
                            If formLayoutType = "add" Then
                                If Not defaultValue = "" Then
                                    ' A default starting with ":" is an expression for the Vue
                                    ' script rather than a literal. Colons are trimmed from both
                                    ' ends, so ":userid" becomes "userid".
                                    If defaultValue.Trim.StartsWith(":") Then
                                        Dim defaultvaluestatmentsetupline As String
                                        ' The statement assigns the expression to this field of
                                        ' the Vue object, named by the same helper used for the
                                        ' component script.
                                        defaultvaluestatmentsetupline = CodeSys("defaultvaluestatment")
                                        defaultvaluestatmentsetupline = ReplacePseudoCode(defaultvaluestatmentsetupline, "fieldname", formfield.FieldName)
                                        defaultvaluestatmentsetupline = ReplacePseudoCode(defaultvaluestatmentsetupline, "objname", GetVueComponentObjectName(page))
                                        defaultvaluestatmentsetupline = ReplacePseudoCode(defaultvaluestatmentsetupline, "defval", defaultValue.Trim.Trim(":"))
                                        defaultValueLookup &= defaultvaluestatmentsetupline

                                    Else
                                        Dim defaultval = defaultValue
                                        Dim defaultvaluecode As String = defaultValue

                                        ' Values already quoted at both ends are kept. The ends
                                        ' may mix quote kinds. Anything else is wrapped in single
                                        ' quotes, e.g. abc becomes 'abc'.
                                        If (defaultval.Trim.StartsWith("'") Or defaultval.Trim.StartsWith("""")) And (defaultval.Trim.EndsWith("'") Or defaultval.Trim.EndsWith("""")) Then
                                            defaultvaluecode = defaultval
                                        Else
                                            defaultvaluecode = "'" & defaultval & "'"
                                        End If

                                        ' Only a '' slot that is still present changes, e.g. abc
                                        ' gives 'abc'. Edit pages skip this, so their entries keep
                                        ' an empty default.
                                        defaultsetupstatment = defaultsetupstatment.Replace("''", defaultvaluecode)

                                    End If


                                End If
                            End If

                            ' Every rendered field adds exactly one fields-object entry here. A
                            ' confirmed password adds two.
                            jsonInitFields &= defaultsetupstatment

                        ElseIf Not formfield.DefaultValue = "" Then
                            ' Reached for fields on this page whose FormTag is None. Their default
                            ' goes into the controller, because the form has no input for them.
                            Dim fielddefval = formfield.DefaultValue
                            Dim fielddefval1 = formfield.DefaultValue
                            ' A "--" prefix marks a raw PHP expression. Every "--" is removed, not
                            ' just the prefix, so "--time()" gives time(). Other values are
                            ' double-quoted unless already quoted, e.g. abc becomes "abc".
                            If Not fielddefval.StartsWith("--") Then

                                If (fielddefval.Trim.StartsWith("'") Or fielddefval.Trim.StartsWith("""")) And (fielddefval.Trim.EndsWith("'") Or fielddefval.Trim.EndsWith("""")) Then
                                    fielddefval1 = fielddefval
                                Else
                                    fielddefval1 = """" & fielddefval & """"
                                End If
                            Else
                                fielddefval1 = fielddefval.Replace("--", "")
                            End If
                            ' Each such default becomes a defaultvalue snippet. The snippets are
                            ' joined and inserted into the controller after the loop.
                            defaultvaluestatement = CodeActions("defaultvalue")
                            defaultvaluestatement = ReplacePseudoCode(defaultvaluestatement, "fieldname", formfield.FieldName)
                            defaultvaluestatement = ReplacePseudoCode(defaultvaluestatement, "defaultvalue", fielddefval1)
                            defaultvaluesstatements &= defaultvaluestatement
                        End If
                    End If

                Next
                ' Filled even when empty, so a page with no ':' defaults gets an empty slot.
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "alldefaultvaluestatements", defaultValueLookup)
                ' This loop covers every form field, including unrendered ones. On edit pages
                ' primary key fields are always listed, even when not editable, so the key column
                ' is part of the field list. Example: 'id','name','email', with the trailing comma
                ' trimmed later.
                For Each field In formfieldlist
                    If (field.AddPage And formLayoutType = "add") Or ((field.EditPage Or field.PrimaryKey) And formLayoutType = "edit") Then

                        ' Names go through SetFieldDbName before being single-quoted.
                        fieldsmodel &= "'" & SetFieldDbName(field.FieldName) & "',"
                    End If
                Next
                ' All four per-field collections are inserted at once, after the loop has seen
                ' every field.
                functionCode = ReplacePseudoCode(functionCode, "checkduplicatestatements", functioncheckdupicate)
                functionCode = ReplacePseudoCode(functionCode, "uploadstatements", fileuploadcode)
                functionCode = ReplacePseudoCode(functionCode, "defaultvaluesstatement", defaultvaluesstatements)
                functionCode = ReplacePseudoCode(functionCode, "rulesarrays", allformvalidationrules)

                ' One closing tag closes the last open fieldset. The start templates for later
                ' fieldsets are the only other place one can end.
                If FieldGroups.Count > 0 Then
                    allformcontrols &= vbCrLf & vbTab & vbTab & vbTab & vbTab & vbTab & CodeViews("controlfieldsetend")
                End If
                ' A trailing line break follows the last group.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "content", allformcontrols & vbCrLf)
                ' Both branches build the same load indicator from the page's settings. The edit
                ' branch lowercases the colour, and the add branch keeps it as ColorTranslator
                ' returns it.
                If formLayoutType = "add" Then
                    Dim loadingindicatorcode As String = CodeViews("loadindicator")
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "loadername", page.AddPageProperty.PaginationSettings.LoadIndicatorType.ToLower)
                    ' ColorTranslator.ToHtml gives a name for named colours, e.g. "Red", and
                    ' "#RRGGBB" text for the others.
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "color", ColorTranslator.ToHtml(page.AddPageProperty.PaginationSettings.LoadIndicatorColor))
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "size", page.AddPageProperty.PaginationSettings.LoadIndicatorSize)
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "loadingtext", SetDefaultHtmlTranslation("txt_loading", page.AddPageProperty.PaginationSettings.LoadIndicatorText, dataSourceLookupField))
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "wrapperclass", page.AddPageProperty.PaginationSettings.LoadIndicatorPosition.ToLower)
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "pageloadingtype", loadingindicatorcode)
                Else
                    Dim loadingindicatorcode As String = CodeViews("loadindicator")
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "loadername", page.EditPageProperty.PaginationSettings.LoadIndicatorType.ToLower)
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "color", ColorTranslator.ToHtml(page.EditPageProperty.PaginationSettings.LoadIndicatorColor).ToLower)
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "size", page.EditPageProperty.PaginationSettings.LoadIndicatorSize)
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "loadingtext", SetDefaultHtmlTranslation("txt_loading", page.EditPageProperty.PaginationSettings.LoadIndicatorText, dataSourceLookupField))
                    loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "wrapperclass", page.EditPageProperty.PaginationSettings.LoadIndicatorPosition.ToLower)
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "pageloadingtype", loadingindicatorcode)
                End If

                ' The edit page with no primary key gets empty text here.
                viewcode = pageviewactionmethods




            ElseIf formLayoutType = "list" Then
                ' List pages always start from "tabular_list_container". The display type changes
                ' only the inner component templates.
                pageviewactionmethods = CodeViews(String.Format("{0}_container", listviewlayout))
                tablewrappercode = ""
                ' Any display type other than "Tabular List" appends "custom" to the template keys
                ' used below, e.g. "list_groupcustom" and "tableactionbtnbodycustom".
                If page.ListPageProperty.DisplayType <> "Tabular List" Then
                    tablewrappercode = "custom"
                End If
                ' Keys become "pagecomponenttype" or "pagecomponenttypecustom", and
                ' "pagecomponentcontent" or "pagecomponentcontentcustom".
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "componenttemplate", CodeViews("pagecomponenttype" & tablewrappercode))
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "componentcontent", CodeViews("pagecomponentcontent" & tablewrappercode))
                ' Column and wrapper classes from the table template options are inserted as
                ' written.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "compcolclass", page.ListPageProperty.TableTemplateOptions.CompColClass)
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "compwrapperclass", page.ListPageProperty.TableTemplateOptions.CompWrapperClass)

                listtitlecode = ""
                ' Set before the custom-view test, so ordinary tables keep function_list.
                functionCode = CodeActions("function_list")
                ' This comparison is exact and case-sensitive, unlike the lowercased test used for
                ' isTable.
                If page.Table.Type = "customview" Then
                    functionCode = CodeActions("function_customlist")

                    ' The stored custom SQL and its parameters are turned into one SQL string,
                    ' which is analysed and embedded below.
                    Dim queryStatement = New SqlQuery(page.Table.CustomSqlText, page.Table.CustomSqlParams)
                    Dim sql As String = queryStatement.ToString
                    ' On MySQL, SQL_CALC_FOUND_ROWS is inserted right after the first SELECT, so
                    ' the total row count can be read with FOUND_ROWS() after a limited query.
                    ' "SELECT id FROM t" becomes "SELECT SQL_CALC_FOUND_ROWS  id FROM t".
                    If Not sql.ToUpper.Contains("SQL_CALC_FOUND_ROWS") And SystemConfig.DatabaseType.ToLower = "mysql" Then
                        Dim position = sql.ToLower.IndexOf("select") + 6
                        sql = sql.Insert(position, " SQL_CALC_FOUND_ROWS ")
                    End If
                    ' If the custom SQL already contains LIMIT, no limit statement is added.
                    If Not sql.ToUpper.Contains("LIMIT") Then
                        ' The limit is added only when the text has no LIMIT anywhere, in any
                        ' case.
                        functionCode = ReplacePseudoCode(functionCode, "sqllimitstatement", CodeActions("sqllimitstatement"))

                    End If

                    ' The query is flattened to one line before it is embedded. Only CRLF pairs
                    ' are replaced; bare LF breaks stay.
                    sql = sql.Replace(vbNewLine, " ")
                    SetQueryParams(functionCode, sql)
                Else
                    functionCode = CodeActions("function_list")
                End If

                controlhtmlcode = ""
                ' Per-page collections built in the field loop: search conditions, GROUP BY names,
                ' join clauses and record-format statements.
                Dim searchconditions As String = ""
                Dim groupbyfieldnames As String = ""
                Dim listjoinstatement As String = ""
                Dim recordStatements As String = ""


                ' Each list field may add a select column, a header and a cell, a search
                ' condition, a GROUP BY entry and a record format. These steps are independent of
                ' each other.
                For Each viewfield In page.ListFields
                    ' Primary key fields are always selected even when not shown, so links built
                    ' from data.<key> have a value.
                    If viewfield.Output = True Or viewfield.PrimaryKey Then

                        Dim fieldsJsonObjectList As String = CodeSys("fieldsjsonobject")
                        fieldsJsonObjectList = ReplacePseudoCode(fieldsJsonObjectList, "fieldname", viewfield.FieldName)

                        If viewfield.Output Then
                            ' Only shown fields get a header entry, holding the field name and its
                            ' display title.
                            Dim jsoninitcodeobject As String = CodeSys("fieldsjsontableheader")
                            jsoninitcodeobject = ReplacePseudoCode(jsoninitcodeobject, "fieldname", viewfield.FieldName)
                            jsoninitcodeobject = ReplacePseudoCode(jsoninitcodeobject, "displaytitle", viewfield.ListTagProperty.Display)
                            fieldsJsonArray &= jsoninitcodeobject
                        End If

                        Dim fieldstringcode As String = ""
                        ' An expression equal to "table.field" is selected as written. Other
                        ' expressions are aliased to the field name, e.g. COUNT(x) with field
                        ' "total" gives COUNT(x) AS total. An expression with no field name is
                        ' used bare.
                        If Not viewfield.FieldExpression = "" Then
                            If Not viewfield.FieldName = "" Then
                                If viewfield.FieldExpression = viewfield.FieldTable.Name & "." & viewfield.FieldName Then
                                    fieldstringcode = viewfield.FieldExpression
                                Else
                                    fieldstringcode = viewfield.FieldExpression & " AS " & SetFieldDbName(viewfield.FieldName)
                                End If
                            Else
                                fieldstringcode = viewfield.FieldExpression

                            End If
                        Else
                            ' With joins, plain fields are qualified with their table name, so
                            ' columns that exist in more than one table stay unambiguous.
                            If page.ListPageProperty.Join.Count > 0 Then
                                fieldstringcode = SetFieldDbName(viewfield.FieldTable.Name) & "." & SetFieldDbName(viewfield.FieldName)
                            Else
                                fieldstringcode = SetFieldDbName(viewfield.FieldName)
                            End If
                        End If


                        ' Each selected column becomes one fieldarray entry, e.g. "COUNT(x) AS
                        ' total".
                        Dim jsonArrayCode As String = CodeSys("fieldarray")
                        jsonArrayCode = ReplacePseudoCode(jsonArrayCode, "fieldname", fieldstringcode)
                        fieldsmodel &= jsonArrayCode

                    End If
                    ' Fields that are selected only because they are primary keys get no header or
                    ' cell.
                    If viewfield.Output Then
                        formSubGroup = ""
                        formGroup = ""
                        ' The per-field translation key, e.g. "orders_list_status".
                        fieldSourceLookupField = dataSourceLookupField & "_" & viewfield.FieldName
                        ' A field with display type "None" is still selected but gets no header or
                        ' cell.
                        If viewfield.ListTagProperty.DisplayType <> "None" Then
                            ' The cell template is "list_group" or "list_groupcustom".
                            formSubGroup = CodeViews("list_group" & tablewrappercode)
                            ' Sortable columns use a separate title template.
                            If viewfield.ListTagProperty.Sortable Then
                                formGroup = CodeViews("list_title_sortable")
                            Else
                                formGroup = CodeViews("list_title")
                            End If

                            ' The header icon is inserted as written, and an empty icon fills the
                            ' slot with nothing.
                            formGroup = ReplacePseudoCode(formGroup, "headericon", viewfield.ListTagProperty.HeaderIcon)
                        End If
                        ' A numeric width gets "px", so "120" gives style="width:120px;". A "--"
                        ' prefix makes it a class, so "--col-2" gives class="col-2". Other text
                        ' such as "20%" goes into the style as given.
                        If viewfield.ListTagProperty.ColumnWidth <> "" Then
                            Dim columnwidth = viewfield.ListTagProperty.ColumnWidth
                            ' IsNumeric accepts "120" but not "120px", so only bare numbers get
                            ' the unit.
                            If IsNumeric(columnwidth) Then
                                columnwidth &= "px"
                            End If
                            If columnwidth.StartsWith("--") Then
                                columnwidth = columnwidth.Replace("--", "")
                                formGroup = ReplacePseudoCode(formGroup, "columnwidth", "class=""" & columnwidth & """")

                            Else
                                formGroup = ReplacePseudoCode(formGroup, "columnwidth", "style=""width:" & columnwidth & ";""")
                            End If
                        End If
                        ' The header title is translated with the key "title" and the field's
                        ' lookup key.
                        formGroup = ReplacePseudoCode(formGroup, "fieldlabel", SetDefaultHtmlTranslation("title", viewfield.ListTagProperty.Display, fieldSourceLookupField))
                        formGroup = ReplacePseudoCode(formGroup, "fieldname", viewfield.FieldName)
                        ' Reset for each field, so a cell template from the previous field is not
                        ' reused.
                        defaultControl = ""
                        Dim pagelinkcode As String = ""
                        ' This writes into the page's own settings, so the default link stays on
                        ' the field after generation.
                        If viewfield.PrimaryKey And viewfield.ListTagProperty.PageLink = "" Then
                            viewfield.ListTagProperty.PageLink = "--CurrentRecordDetail--"

                        End If
                        ' Plain text has three forms: a record-detail button, plain text, or a
                        ' link when PageLink is set.
                        If viewfield.ListTagProperty.DisplayType = "PlainText" Then
                            Dim viewfieldrecorddetail = viewfield.ListTagProperty.PlainTextProperties.RecordDetailRelation

                            ' A record-detail link needs both a detail table and a detail field
                            ' name. Otherwise plain text or a plain link is used.
                            If viewfieldrecorddetail.DetailFieldName <> "" And viewfieldrecorddetail.DetailTable <> "" Then
                                ' The lowercased DetailDisplayStyle becomes part of the template
                                ' key.
                                defaultControl = CodeViews("view_value_recorddetail_" & viewfieldrecorddetail.DetailDisplayStyle.ToLower)
                                ' "--RecordValue--" shows the field's own value as the button
                                ' text.
                                If viewfieldrecorddetail.RecordDisplayText = "--RecordValue--" Then
                                    ' The button text is then the plain-text value template
                                    ' itself.
                                    defaultControl = ReplacePseudoCode(defaultControl, "buttontext", CodeViews("view_value_plaintext"))
                                Else
                                    defaultControl = ReplacePseudoCode(defaultControl, "buttontext", viewfieldrecorddetail.RecordDisplayText)

                                End If
                                ' StrConv ProperCase capitalises each word, e.g. "view" gives
                                ' "View".
                                defaultControl = ReplacePseudoCode(defaultControl, "detailpagetype", StrConv(viewfieldrecorddetail.DetailPage, VbStrConv.ProperCase))
                                defaultControl = ReplacePseudoCode(defaultControl, "detailtablename", viewfieldrecorddetail.DetailTable)
                                defaultControl = ReplacePseudoCode(defaultControl, "detailfieldname", viewfieldrecorddetail.DetailFieldName)
                                defaultControl = ReplacePseudoCode(defaultControl, "masterfieldname", viewfieldrecorddetail.MasterField)


                            ElseIf viewfield.ListTagProperty.PageLink = "" Then

                                ' No link and no relation gives plain text.
                                defaultControl = CodeViews("view_value_plaintext")
                            Else
                                ' Any non-empty PageLink, including the tokens resolved below,
                                ' uses the link template.
                                defaultControl = CodeViews("view_value_link")

                            End If
                        ElseIf viewfield.ListTagProperty.DisplayType = "Image" Then
                            ' Image cells become a linked image when a page link is set.
                            If viewfield.ListTagProperty.PageLink = "" Then
                                defaultControl = CodeViews("view_value_image")
                            Else
                                defaultControl = CodeViews("view_value_link_image")
                            End If
                            IncludeImagePreviewPlugin = True
                        ElseIf viewfield.ListTagProperty.DisplayType = "StaticMap" Then
                            ' Map cells follow the same link rule as images.
                            If viewfield.ListTagProperty.PageLink = "" Then
                                defaultControl = CodeViews("view_value_map")
                            Else
                                defaultControl = CodeViews("view_value_link_map")
                            End If
                            IncludeMapPreviewPlugin = True
                        ElseIf viewfield.ListTagProperty.DisplayType = "Custom" Then
                            ' Custom code is inserted as written.
                            defaultControl = CodeViews("view_value_custom")
                            defaultControl = ReplacePseudoCode(defaultControl, "customcode", viewfield.ListTagProperty.CustomCode)


                        End If
                        ' Link tokens for table "orders" and field "status" expand as follows.
                        ' CurrentRecordDetail gives '/orders/view/' + data.<key>.
                        ' CurrentFieldCategory gives '/orders/list/status/' + data.status.
                        ' CurrentFieldValueSearch gives '/orders?search=' + data.status.
                        ' CurrentFieldValue switches to the file template with data.status.
                        If viewfield.ListTagProperty.PageLink = "--CurrentRecordDetail--" And tableprimarykeyfield <> "" Then
                            pagelinkcode = "'/" & viewfield.FieldTable.Name.ToLower & "/view/' +  data." & tableprimarykeyfield
                        ElseIf viewfield.ListTagProperty.PageLink = "--CurrentFieldCategory--" Then
                            pagelinkcode = "'/" & viewfield.FieldTable.Name.ToLower & "/list/" & viewfield.FieldName & "/' + data." & viewfield.FieldName
                        ElseIf viewfield.ListTagProperty.PageLink = "--CurrentFieldValueSearch--" Then
                            pagelinkcode = "'/" & viewfield.FieldTable.Name.ToLower & "?search=' + data." & viewfield.FieldName

                        ElseIf viewfield.ListTagProperty.PageLink = "--CurrentFieldValue--" Then
                            defaultControl = CodeViews("view_value_file")
                            pagelinkcode = "data." & viewfield.FieldName
                        ElseIf viewfield.ListTagProperty.PageLink = "--CurrentRecordDetail--" Then
                            ' Reached only when the record-detail token is set but the table has
                            ' no primary key, giving '/orders/view/0'.
                            pagelinkcode = "'/" & viewfield.FieldTable.Name.ToLower & "/view/0'"
                        Else
                            ' If() turns a Nothing link into empty text before the token is
                            ' removed.
                            pagelinkcode = If(viewfield.ListTagProperty.PageLink, "").Replace("--CurrentRecordDetail--", "")
                            ' Custom links are quoted and given a leading slash unless they
                            ' contain both quote kinds. "products/list" becomes '/products/list',
                            ' and an empty link becomes '/'.
                            If Not pagelinkcode.Contains("'") Or Not pagelinkcode.Contains("""") Then
                                If pagelinkcode.Trim.StartsWith("/") Then
                                    pagelinkcode = "'" & pagelinkcode & "'"
                                Else
                                    pagelinkcode = "'/" & pagelinkcode & "'"

                                End If

                            End If

                        End If

                        ' These fills run for every display type. Templates without the slots are
                        ' left unchanged.
                        defaultControl = ReplacePseudoCode(defaultControl, "pagelink", pagelinkcode)
                        ' The image size slots take the width and height of ImageResizeDimesion.
                        defaultControl = ReplacePseudoCode(defaultControl, "imagewidth", viewfield.ListTagProperty.ImageResizeDimesion.Width)
                        defaultControl = ReplacePseudoCode(defaultControl, "imageheight", viewfield.ListTagProperty.ImageResizeDimesion.Height)
                        defaultControl = ReplacePseudoCode(defaultControl, "fieldname", viewfield.FieldName)
                        ' In the custom layout, a labelled field gets a bold translated label
                        ' followed by " : " before its value.
                        If tablewrappercode = "custom" And viewfield.ListTagProperty.Display <> "" Then
                            defaultControl = ReplacePseudoCode(defaultControl, "fieldwithcolon", "<strong>" & SetDefaultHtmlTranslation("label", viewfield.ListTagProperty.Display, fieldSourceLookupField) & "</strong> : ")
                        End If
                        ' In the custom layout every cell except Custom ones is wrapped in the
                        ' custom-list item template.
                        If tablewrappercode = "custom" And viewfield.ListTagProperty.DisplayType <> "Custom" Then
                            Dim customlistcode As String = CodeViews("pagecomponentcustomlist")
                            If viewfield.ListTagProperty.Display = "" Then
                                ' Both branches fill the value slot with the same control markup.
                                ' A label, when set, was already added through fieldwithcolon
                                ' above.
                                customlistcode = ReplacePseudoCode(customlistcode, "value", defaultControl)

                            Else
                                customlistcode = ReplacePseudoCode(customlistcode, "value", defaultControl)
                            End If
                            ' Custom cells skip the wrapper and go straight into the group.
                            formSubGroup = ReplacePseudoCode(formSubGroup, "content", customlistcode)
                        Else
                            formSubGroup = ReplacePseudoCode(formSubGroup, "content", defaultControl)
                        End If
                        ' Header titles and cells are appended in the same order, so columns line
                        ' up.
                        listtitlecode = listtitlecode & formGroup & vbCrLf
                        controlhtmlcode = controlhtmlcode & formSubGroup & vbCrLf

                    End If
                    ' Searchability does not depend on whether the field is shown.
                    If viewfield.Searchable = True Then
                        ' Only plain main-table fields, or joined fields whose expression is
                        ' exactly "table.field", are searchable. Computed expressions are never
                        ' searched.
                        If (Not viewfield.ParentJoinTableName = "" And viewfield.FieldExpression = viewfield.FieldTable.Name & "." & viewfield.FieldName) Or (viewfield.FieldExpression = "" And viewfield.ParentJoinTableName = "") Then

                            ' One search_condition snippet per searchable field. They are joined
                            ' into searchconditions in field order.
                            searchconditionstatement = CodeActions("search_condition")
                            If page.ListPageProperty.Join.Count > 0 Then
                                ' Joined list pages qualify the searched column with its table
                                ' name, like the select list does.
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "fieldname", SetFieldDbName(viewfield.FieldTable.Name) & "." & SetFieldDbName(viewfield.FieldName))
                            Else
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "fieldname", SetFieldDbName(viewfield.FieldName))

                            End If


                            ' "=" matches exactly. "%LIKE" matches the end, "LIKE%" the start, and
                            ' "%LIKE%" any position. Any other operator leaves the placeholders
                            ' unfilled.
                            If viewfield.SearchOperator = "=" Then
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "textparams", "$text")
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "operator", "=")
                            ElseIf viewfield.SearchOperator = "%LIKE" Then
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "textparams", "%$text")
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "operator", "LIKE")
                            ElseIf viewfield.SearchOperator = "LIKE%" Then
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "textparams", "$text%")
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "operator", "LIKE")
                            ElseIf viewfield.SearchOperator = "%LIKE%" Then
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "textparams", "%$text%")
                                searchconditionstatement = ReplacePseudoCode(searchconditionstatement, "operator", "LIKE")
                            End If
                            ' Conditions are joined as they are, so each snippet has to carry its
                            ' own connector.
                            searchconditions &= searchconditionstatement
                        End If
                    End If

                    ' Only plain fields can be grouped. The list is trimmed below, so "status,
                    ' type, " becomes "status, type".
                    If viewfield.GroupBy And viewfield.FieldExpression = "" Then
                        groupbyfieldnames &= SetFieldDbName(viewfield.FieldName) & ", "
                    End If
                    'get record format according to filter

                    Dim recordstatement As String = ""
                    If Not viewfield.ListTagProperty.RecordFilter = "" Then
                        ' Record filters are trimmed first, so spaces around the "--" markers do
                        ' not stop them matching.
                        Dim field_filter = viewfield.ListTagProperty.RecordFilter.Trim
                        ' "--fn--" applies a PHP function to the record's field. "--strtoupper--"
                        ' gives strtoupper($record['__fieldname']), and "--round(2)--" gives
                        ' round($record['__fieldname'],2). Every "(" gets the record argument.
                        ' Other text is treated as a raw PHP statement ending in one semicolon.
                        If field_filter.StartsWith("--") And field_filter.EndsWith("--") Then
                            field_filter = field_filter.Replace("--", "")
                            ' Each function filter fills the recordformatstatement snippet with
                            ' the function call and the field name.
                            recordstatement = CodeActions("recordformatstatement")
                            If field_filter.Contains("(") Then
                                field_filter = field_filter.Replace("(", "($record['__fieldname'],")
                            Else
                                field_filter &= "($record['__fieldname'])"
                            End If
                            recordstatement = ReplacePseudoCode(recordstatement, "function", field_filter)
                            recordstatement = ReplacePseudoCode(recordstatement, "fieldname", viewfield.FieldName)

                        Else
                            ' Raw statements keep a single semicolon, e.g. "$x = 1;;" becomes "$x
                            ' = 1;".
                            recordstatement = field_filter.Trim.Trim(";") & ";"

                        End If
                    End If
                    ' An empty filter adds nothing.
                    recordStatements &= recordstatement

                Next
                ' The record-format placeholder is filled only when at least one field has a
                ' filter.
                If recordStatements <> "" Then
                    ' All field statements go into one group snippet, which fills the controller's
                    ' recordformatstatement slot.
                    recordformatstatementgroup = CodeActions("recordformatstatementgroup")
                    recordformatstatementgroup = ReplacePseudoCode(recordformatstatementgroup, "recordstatement", recordStatements)

                    functionCode = ReplacePseudoCode(functionCode, "recordformatstatement", recordformatstatementgroup)
                End If


                groupbyfieldnames = groupbyfieldnames.Trim.Trim(",")
                For Each join As JoinTableModel In page.ListPageProperty.Join
                    ' Joins missing a table or either field are skipped. An empty type defaults to
                    ' INNER JOIN and is saved back into the page settings. "LEFT JOIN" is passed
                    ' as "LEFT".
                    If Not join.LeftField = "" And Not join.RightField = "" And Not join.Table = "" Then
                        If join.JoinType = "" Then
                            join.JoinType = "INNER JOIN"
                        End If
                        ' Each valid join fills one joinstatement snippet with its table, both
                        ' fields and the type.
                        Dim joinstatement = CodeActions("joinstatement")
                        joinstatement = ReplacePseudoCode(joinstatement, "tablename", SetFieldDbName(join.Table))
                        joinstatement = ReplacePseudoCode(joinstatement, "leftfield", SetFieldDbName(join.LeftField))
                        joinstatement = ReplacePseudoCode(joinstatement, "rightfield", SetFieldDbName(join.RightField))
                        joinstatement = ReplacePseudoCode(joinstatement, "jointype", join.JoinType.Replace("JOIN", "").Trim)

                        listjoinstatement &= joinstatement

                    End If
                Next
                ' Filled even when empty, so a page without joins gets an empty slot.
                functionCode = ReplacePseudoCode(functionCode, "joinstatement", listjoinstatement)

                ' Built for every list page. An empty searchconditions still gives the surrounding
                ' snippet.
                searchstatement = CodeActions("search_statement")
                searchstatement = ReplacePseudoCode(searchstatement, "searchconditions", searchconditions)
                jsliststatement = ""
                groupbystatement = ""
                limitcountstatment = ""
                ' An empty OrderField, or a custom view whose SQL already has ORDER BY, uses the
                ' plain orderbystatement snippet instead.
                If Not page.ListPageProperty.OrderField = "" And (page.Table.Type <> "customview" Or Not page.Table.CustomSqlText.ToLower.Contains("order by")) Then
                    ' Each comma-separated entry is split on spaces into a field and a direction.
                    ' "name ASC" orders by name, ascending.
                    Dim fieldList = page.ListPageProperty.OrderField.Trim.Split(",").ToList
                    ' This snippet wraps the single-order entries built below.
                    jsliststatement = CodeActions("orderbystatementwithdefault")
                    allorderbystatement = ""
                    Dim orderstatementsingle As String
                    For Each orderfield In fieldList
                        Dim fieldTypeValue As List(Of String) = orderfield.Trim.Split(" ").ToList
                        Dim orderoption = fieldTypeValue.First
                        Dim ordertype = If(fieldTypeValue.Count > 1, fieldTypeValue.Last, "")
                        If ordertype = "" Then
                            ' A field with no direction sorts descending, so "name" gives name
                            ' DESC.
                            ordertype = "DESC"
                        End If

                        orderstatementsingle = CodeActions("orderbystatementsingle")
                        orderstatementsingle = ReplacePseudoCode(orderstatementsingle, "orderby", orderoption)
                        orderstatementsingle = ReplacePseudoCode(orderstatementsingle, "defaultorderbytype", ordertype)
                        ' One entry per comma-separated field, joined in order.
                        allorderbystatement &= orderstatementsingle

                    Next
                    jsliststatement = ReplacePseudoCode(jsliststatement, "allorderstatements", allorderbystatement)
                Else
                    jsliststatement = CodeActions("orderbystatement")

                End If

                ' A limit of 0 or less, or one equal to the global query limit, uses the shared
                ' constants, so later changes to the global default carry through. Any other value
                ' such as 20 is written in directly.
                If page.ListPageProperty.RecordLimit > 0 Then
                    ' Both the controller limit and the Vue page limit come from the same setting,
                    ' so they always agree.
                    If page.ListPageProperty.RecordLimit = AppSettings.QueryLimit Then
                        functionCode = ReplacePseudoCode(functionCode, "limitcount", "MAX_RECORD_COUNT")
                        vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "pagelimit", "defaultPageLimit")
                    Else
                        functionCode = ReplacePseudoCode(functionCode, "limitcount", page.ListPageProperty.RecordLimit)
                        vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "pagelimit", page.ListPageProperty.RecordLimit)
                    End If

                Else
                    functionCode = ReplacePseudoCode(functionCode, "limitcount", "MAX_RECORD_COUNT")
                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "pagelimit", "defaultPageLimit")
                End If
                Dim wherestatment As String = ""
                ' Filters are inserted as a WHERE fragment exactly as written.
                If page.ListPageProperty.Filters <> "" Then
                    ' The wherestatement snippet wraps the filter text.
                    wherestatment = CodeActions("wherestatement")
                    wherestatment = ReplacePseudoCode(wherestatment, "statement", page.ListPageProperty.Filters)
                End If
                ' An empty filter still fills the slot with empty text.
                functionCode = ReplacePseudoCode(functionCode, "wherestatment", wherestatment)
                Dim havingstatement As String = ""
                ' Same handling as the filter: the HAVING text goes into its snippet as written.
                If page.ListPageProperty.Having <> "" Then
                    havingstatement = CodeActions("havingstatement")
                    havingstatement = ReplacePseudoCode(havingstatement, "statement", page.ListPageProperty.Having)
                End If


                ' Custom views without their own GROUP BY get the plain groupbystatement snippet.
                If groupbyfieldnames <> "" Then
                    groupbystatement = CodeActions("groupbystatementwithdefault")
                    groupbystatement = ReplacePseudoCode(groupbystatement, "groupby", groupbyfieldnames)
                ElseIf page.Table.Type.ToLower = "customview" And Not page.Table.CustomSqlText.ToLower.Contains("group by") Then
                    groupbystatement = CodeActions("groupbystatement")
                End If


                ' The import function is generated only for the page named "list". With neither
                ' import flag set, its placeholder is filled with an empty string.
                If page.Name.ToLower = "list" Then
                    ' Each import function kind comes with its allowed extensions, e.g. both flags
                    ' give "'csv','json'".
                    Dim importdatafunctioncode As String = ""
                    Dim importfileextensions As String = ""
                    ' CSV and JSON together use a combined function. Otherwise whichever single
                    ' flag is set picks its function.
                    If page.ListPageProperty.TableTemplateOptions.ImportCSVData.JsonEnabled And page.ListPageProperty.TableTemplateOptions.ImportCSVData.Enabled Then
                        importdatafunctioncode = CodeActions("function_datacsvjsonimport")
                        importfileextensions = "'csv','json'"

                    ElseIf page.ListPageProperty.TableTemplateOptions.ImportCSVData.JsonEnabled Then
                        importdatafunctioncode = CodeActions("function_datajsonimport")
                        importfileextensions = "'json'"


                    ElseIf page.ListPageProperty.TableTemplateOptions.ImportCSVData.Enabled Then
                        importdatafunctioncode = CodeActions("function_datacsvimport")
                        importfileextensions = "'csv'"

                    End If

                    ' Fields and the quote character are inserted as written from the import
                    ' settings.
                    importdatafunctioncode = ReplacePseudoCode(importdatafunctioncode, "fields", page.ListPageProperty.TableTemplateOptions.ImportCSVData.Fields)
                    importdatafunctioncode = ReplacePseudoCode(importdatafunctioncode, "quote", page.ListPageProperty.TableTemplateOptions.ImportCSVData.QuoteChar)
                    ' SaveFile chooses between the snippet that keeps the uploaded file and the
                    ' one that reads it directly.
                    If page.ListPageProperty.TableTemplateOptions.ImportCSVData.SaveFile Then
                        importdatafunctioncode = ReplacePseudoCode(importdatafunctioncode, "uploadstatements", CodeActions("importdatauploadstatment"))
                    Else
                        importdatafunctioncode = ReplacePseudoCode(importdatafunctioncode, "uploadstatements", CodeActions("importdatafilestatment"))

                    End If
                    If page.ListPageProperty.TableTemplateOptions.ImportCSVData.UseTransactional Then
                        ' The transaction flag is appended as an extra argument, ", true" or ",
                        ' false".
                        importdatafunctioncode = ReplacePseudoCode(importdatafunctioncode, "usertransaction", ", true")
                    Else
                        importdatafunctioncode = ReplacePseudoCode(importdatafunctioncode, "usertransaction", ", false")
                    End If
                    ' The separator is inserted as written.
                    importdatafunctioncode = ReplacePseudoCode(importdatafunctioncode, "delimiter", page.ListPageProperty.TableTemplateOptions.ImportCSVData.SeparatorChar)
                    importdatafunctioncode = ReplacePseudoCode(importdatafunctioncode, "allowedextension", importfileextensions)
                    ' Pages named anything other than "list" leave importcsvdatafunction unfilled.
                    functionCode = ReplacePseudoCode(functionCode, "importcsvdatafunction", importdatafunctioncode)
                End If


                ' The remaining query pieces are inserted together. groupbystatement and
                ' limitcountstatment can be empty.
                functionCode = ReplacePseudoCode(functionCode, "havingstatement", havingstatement)
                functionCode = ReplacePseudoCode(functionCode, "orderbystatement", jsliststatement)
                functionCode = ReplacePseudoCode(functionCode, "groupbystatement", groupbystatement)
                functionCode = ReplacePseudoCode(functionCode, "limitcountstatment", limitcountstatment)
                functionCode = ReplacePseudoCode(functionCode, "searchstatement", searchstatement)
                ' Cells and header titles fill separate slots and are built in the same order.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "content", controlhtmlcode)
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "title", listtitlecode)


                'create export and action component as well as pagination buttons
                If Not tableprimarykeyfield = "" Then
                    ' The checkbox column, the select-all statement and the multi-delete button
                    ' are added only when the table has a primary key field.
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "includecheckboxtitle", CodeViews("includechecktitle"))
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "includecheckboxview", CodeViews("includecheckview"))
                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "selectallstatement", CodeSys("selectallstatement"))
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "multideletebutton", CodeViews("multideletebutton"))

                End If
                ' The export button slot is filled for every list page. The export component below
                ' depends on ExportButton.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "exportbutton", CodeViews("exportbutton"))
                ' Either import flag adds the import button.
                If page.ListPageProperty.TableTemplateOptions.ImportCSVData.Enabled Or page.ListPageProperty.TableTemplateOptions.ImportCSVData.JsonEnabled Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "importbutton", CodeViews("importbutton"))
                End If
                ' The sequence column templates are always inserted. The listsequence flag in the
                ' Vue script controls them.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "sequencetitle", CodeViews("records_sequence_title"))
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "sequenceview", CodeViews("records_sequence_view"))
                If page.ListPageProperty.TableTemplateOptions.ExportButton Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "listexportcomponent", CodeViews("list_export_component"))
                End If
                ' The list action component needs the delete button, row checkboxes and a real
                ' table.
                If page.ListPageProperty.TableTemplateOptions.DeleteButton And page.ListPageProperty.IncludeCheckbox And isTable Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "listactioncomponent", CodeViews("list_action_component"))
                End If
                Dim pageflow As String = ""
                ' PageStyle values are matched exactly as stored. Any other value falls back to
                ' numbered pagination.
                If page.ListPageProperty.PaginationSettings.PageStyle = "LoadMore" Then
                    ' LoadMore and the infinite-scroll style each have their own template.
                    pageflow = CodeViews("records_loadmore")
                ElseIf page.ListPageProperty.PaginationSettings.PageStyle = "InifinteScroll" Then
                    pageflow = CodeViews("records_infinite_scroll")
                Else
                    pageflow = CodeViews("records_pagination")

                End If

                ' Load-more texts are translated for every page style. Templates without the slots
                ' are left unchanged.
                pageflow = ReplacePseudoCode(pageflow, "btnloadmoretext", SetDefaultHtmlTranslation("btn_load_more", page.ListPageProperty.PaginationSettings.LoadmoreButtonText, dataSourceLookupField))
                pageflow = ReplacePseudoCode(pageflow, "loadmorecompletedtext", SetDefaultHtmlTranslation("txt_completed_load", page.ListPageProperty.PaginationSettings.LoadmoreCompletedText, dataSourceLookupField))
                ' Pagination switches are written as lowercase text.
                pageflow = ReplacePseudoCode(pageflow, "showrecordcount", page.ListPageProperty.PaginationSettings.RecordCount.ToString.ToLower)
                pageflow = ReplacePseudoCode(pageflow, "showpagecount", page.ListPageProperty.PaginationSettings.JumpList.ToString.ToLower)
                pageflow = ReplacePseudoCode(pageflow, "showpagelimit", page.ListPageProperty.PaginationSettings.LimitCount.ToString.ToLower)

                ' Only NumericPrevNext uses LinkRangeLimit as its offset. Every other style gets
                ' "0".
                If page.ListPageProperty.PaginationSettings.PageStyle = "NumericPrevNext" Then
                    pageflow = ReplacePseudoCode(pageflow, "offset", page.ListPageProperty.PaginationSettings.LinkRangeLimit)
                Else
                    pageflow = ReplacePseudoCode(pageflow, "offset", "0")
                End If
                Dim loadingindicatorcode As String = CodeViews("loadindicator")

                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "loadername", page.ListPageProperty.PaginationSettings.LoadIndicatorType.ToLower)
                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "color", ColorTranslator.ToHtml(page.ListPageProperty.PaginationSettings.LoadIndicatorColor).ToLower)
                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "size", page.ListPageProperty.PaginationSettings.LoadIndicatorSize)
                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "loadingtext", SetDefaultHtmlTranslation("txt_loading", page.ListPageProperty.PaginationSettings.LoadIndicatorText, dataSourceLookupField))
                ' Unlike the add and edit pages, the wrapper class is inserted here in its stored
                ' case.
                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "wrapperclass", page.ListPageProperty.PaginationSettings.LoadIndicatorPosition)
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "pageloadingtype", loadingindicatorcode)

                ' The pagination markup goes into its own slot, separate from the load indicator.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "recordspagination", pageflow)
                'create action buttons

                createeditbutton = False
                createdeletebutton = False
                viewactionbutton = False
                ' Edit and delete buttons need the target page to exist and be generated, a
                ' primary key, and a real table. View buttons do not need a real table.
                If page.Table.ActionPages.Exists(Function(x) x.Type.ToLower = "edit") And Not tableprimarykeyfield = "" And isTable Then
                    ' When the edit page exists, the button follows that page's Generate flag.
                    createeditbutton = page.Table.ActionPages.FirstOrDefault(Function(x) x.Type.ToLower = "edit").Generate
                End If

                If page.Table.ActionPages.Exists(Function(x) x.Type.ToLower = "delete") And Not tableprimarykeyfield = "" And isTable Then
                    createdeletebutton = page.Table.ActionPages.FirstOrDefault(Function(x) x.Type.ToLower = "delete").Generate

                End If
                ' View buttons need only the view page and a primary key.
                If page.Table.ActionPages.Exists(Function(x) x.Type.ToLower = "view") And Not tableprimarykeyfield = "" Then
                    viewactionbutton = page.Table.ActionPages.FirstOrDefault(Function(x) x.Type.ToLower = "view").Generate
                End If
                If createeditbutton Or createdeletebutton Or viewactionbutton Then
                    ' The action header and body are added when any one of the three buttons
                    ' applies.
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tableactionbtnhead", CodeViews("tableactionbtnhead"))
                    Dim actiongbttongroupcode As String = ""
                    ' The body key takes the wrapper suffix, e.g.
                    ' "tableactionbtnbodydropdowncustom".
                    If page.ListPageProperty.TableTemplateOptions.ActionButtonDisplayStyle = "Dropdown" Then
                        actiongbttongroupcode = CodeViews(String.Format("tableactionbtnbodydropdown{0}", tablewrappercode))
                    Else
                        actiongbttongroupcode = CodeViews(String.Format("tableactionbtnbody{0}", tablewrappercode))

                    End If
                    ' Visibility of the button group comes from BuildActionBtnGroupVisibility for
                    ' this page.
                    actiongbttongroupcode = ReplacePseudoCode(actiongbttongroupcode, "vifcanmanagepageprop", BuildActionBtnGroupVisibility(page))
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tableactionbtnbody", actiongbttongroupcode)
                    Dim viewsst As String = ""
                    ' The dropdown style uses the "_simple" button templates. The modal variants
                    ' are "record_edit_btn_simplemodal" and "record_edit_btnmodal".
                    If page.ListPageProperty.TableTemplateOptions.ActionButtonDisplayStyle.ToLower = "dropdown" Then
                        viewsst = CStr("_simple")
                    End If
                    ' Each button needs both its template option and its target page.
                    If page.ListPageProperty.TableTemplateOptions.DeleteButton And createdeletebutton Then
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "deletebutton", CodeViews(String.Format("{0}{1}", "record_delete_btn", viewsst)))
                    End If
                    If page.ListPageProperty.TableTemplateOptions.EditButton And createeditbutton Then
                        ' The modal variant is picked by the ModalEdit option.
                        If page.ListPageProperty.TableTemplateOptions.ModalEdit Then
                            pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "editbutton", CodeViews(String.Format("{0}{1}{2}", "record_edit_btn", viewsst, "modal")))

                        Else

                            pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "editbutton", CodeViews(String.Format("{0}{1}", "record_edit_btn", viewsst)))
                        End If
                    End If
                    ' View buttons follow the same pattern, using ModalView.
                    If page.ListPageProperty.TableTemplateOptions.ViewButton And viewactionbutton Then

                        If page.ListPageProperty.TableTemplateOptions.ModalView Then
                            pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "viewbutton", CodeViews(String.Format("{0}{1}{2}", "record_view_btn", viewsst, "modal")))
                        Else

                            pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "viewbutton", CodeViews(String.Format("{0}{1}", "record_view_btn", viewsst)))
                        End If
                    End If
                End If
                ' Load-more and infinite scroll share the same loader function.
                If page.ListPageProperty.PaginationSettings.PageStyle = "LoadMore" Or page.ListPageProperty.PaginationSettings.PageStyle = "InifinteScroll" Then
                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "listpageloadfunction", CodeSys("listpageloadmore"))

                Else

                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "listpageloadfunction", CodeSys("listpageload"))
                End If
                ' The primary key name is inserted as written, and is empty text when there is
                ' none.
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "tableprimarykey", tableprimarykeyfield)
                ' Boolean settings are written as lowercase text to match JavaScript literals,
                ' e.g. True gives "true".
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "searchfield", page.ListPageProperty.SearchField.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "addbutton", page.ListPageProperty.AddButton.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "viewbutton", page.ListPageProperty.TableTemplateOptions.ViewButton.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "editbutton", page.ListPageProperty.TableTemplateOptions.EditButton.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "deletebutton", page.ListPageProperty.TableTemplateOptions.DeleteButton.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "exportbutton", page.ListPageProperty.TableTemplateOptions.ExportButton.ToString.ToLower)
                ' This flag follows only the CSV Enabled option. The import button above also
                ' appears for JSON imports.
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "importbutton", page.ListPageProperty.TableTemplateOptions.ImportCSVData.Enabled.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "emptyrecordmsg", SetDefaultHtmlTranslation("empty_record_prompt", page.ListPageProperty.EmptyRecordMessage, dataSourceLookupField))
                ' The delete message comes from the delete page's settings.
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "deleteflashmsg", SetDefaultHtmlTranslation("promt_after_delete", page.DeletePageProperty.MessageAfterDelete, dataSourceLookupField))
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "listsequence", page.ListPageProperty.ListSequence.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "multicheckbox", page.ListPageProperty.IncludeCheckbox.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "paginate", page.ListPageProperty.Pagination.ToString.ToLower)
                ' The page load function goes into one of two slots: loadonupdate when the page
                ' reloads on navigation, and loadifnotonupdate otherwise.
                If page.ListPageProperty.TableTemplateOptions.ReloadOnNavigate Then
                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "loadonupdate", CodeSys("pageloadfunction"))
                Else
                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "loadifnotonupdate", CodeSys("pageloadfunction"))
                End If
                ' The prompt action and its message are added only when a prompt message is set.
                If page.DeletePageProperty.PromptMessageBeforeDelete <> "" Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "promptdeleteaction", CodeViews("record_delete_prompt_action"), False, True)
                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "promptdeletemessage", SetDefaultHtmlTranslation("prompt_before_delete", page.DeletePageProperty.PromptMessageBeforeDelete, dataSourceLookupField))
                End If
                ' A responsive table gets "table-responsive", and any other table gets
                ' "table-fixed".
                If page.ListPageProperty.TableTemplateOptions.TableResponsive Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tableresponsive", "table-responsive")
                Else
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tableresponsive", "table-fixed")
                End If
                ' Styles accumulate with spaces, e.g. hover, striped and compact give "table-hover
                ' table-striped table-sm". With hover off the string starts with a space.
                tablestyles = ""
                ' Hover starts the class list. The other styles are appended with a leading space.
                If page.ListPageProperty.TableTemplateOptions.TableHoverable Then
                    tablestyles = "table-hover"
                End If
                If page.ListPageProperty.TableTemplateOptions.TableStriped Then
                    tablestyles &= " table-striped"
                End If
                If page.ListPageProperty.TableTemplateOptions.TableDark Then
                    tablestyles &= " table-dark"
                End If
                If page.ListPageProperty.TableTemplateOptions.TableCompact Then
                    tablestyles &= " table-sm"
                End If

                tableclass = ""
                ' Header colours become Bootstrap classes, e.g. "primary" and "white" give
                ' "bg-primary text-white".
                If page.ListPageProperty.TableTemplateOptions.TableHeaderBackground <> "" Then
                    ' An empty text colour leaves only the background class.
                    tableclass = "bg-" & page.ListPageProperty.TableTemplateOptions.TableHeaderBackground
                End If

                If page.ListPageProperty.TableTemplateOptions.TableHeaderTextColor <> "" Then
                    tableclass &= " text-" & page.ListPageProperty.TableTemplateOptions.TableHeaderTextColor
                End If
                ' The card test is case-sensitive and matches anywhere in the wrapper class text.
                If page.ListPageProperty.TableTemplateOptions.WrapperClass.Contains("card") Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "wrapperclasscardheader", "card-header")
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "wrapperclasscardfooter", "card-footer")
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "wrapperclasscardbody", "card-body")

                Else
                    ' Non-card wrappers use fixed padding and border classes in place of the card
                    ' parts.
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "wrapperclasscardheader", "p-3 mb-2 border-bottom")
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "wrapperclasscardfooter", "page-footer")
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "wrapperclasscardbody", "page-body")

                End If


                ' Keep this after the three wrapperclasscard replacements, whose placeholder names
                ' begin with this one.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "wrapperclass", page.ListPageProperty.TableTemplateOptions.WrapperClass)
                ' tableclass can be empty text or start with a space.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tableheaderclasses", tableclass)

                ' A "horizontal" border style adds no class.
                If page.ListPageProperty.TableTemplateOptions.TableBorderStyle.ToLower = "none" Then
                    ' Border classes are appended after the other styles.
                    tablestyles &= " table-borderless"

                ElseIf page.ListPageProperty.TableTemplateOptions.TableBorderStyle.ToLower = "both" Then
                    tablestyles &= " table-bordered"
                ElseIf page.ListPageProperty.TableTemplateOptions.TableBorderStyle.ToLower = "horizontal" Then

                End If

                ' The same style string goes into both the Vue script and the view.
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "tablestyle", tablestyles)
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tablestyle", tablestyles)

                ' Button texts are translated with the page name, not the table-and-type key.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "viewbtntext", SetDefaultHtmlTranslation("view_btn_text", page.ListPageProperty.TableTemplateOptions.ViewButtonText, page.Name))
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "editbtntext", SetDefaultHtmlTranslation("edit_btn_text", page.ListPageProperty.TableTemplateOptions.EditButtonText, page.Name))
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "deletebtntext", SetDefaultHtmlTranslation("delete_btn_text", page.ListPageProperty.TableTemplateOptions.DeleteButtonText, page.Name))
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "exportbtntext", SetDefaultHtmlTranslation("export_btn_text", page.ListPageProperty.TableTemplateOptions.ExportButtonText, page.Name))
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "importbtntext", SetDefaultHtmlTranslation("import_btn_text", page.ListPageProperty.TableTemplateOptions.ImportButtonText, page.Name))
                ' The list view is complete here. The page-wide replacements near the end run on
                ' it next.
                viewcode = pageviewactionmethods

            ElseIf formLayoutType = "view" Then
                ' Without a primary key, the view function is replaced by a PHP comment, but the
                ' view template is still built.
                If tableprimarykeyfield = "" Then
                    functionCode = "// No View Function Generated Because No Field is Defined as the Primary Key on the Database Table"
                Else
                    functionCode = CodeActions("function_view")
                End If

                'Begin View Pages
                Dim formTableGroup As String = "tabular"

                ' "Custom List" selects the custom view templates. Every other display type uses
                ' the tabular ones.
                If page.ViewPageProperty.DisplayType = "Custom List" Then
                    formTableGroup = "custom"

                End If

                ' The login table's view pages use account or user templates. "accountview" shows
                ' the signed-in user's own record.
                If page.Table.Name = LoginRegistrationConfig.LoginTable Then
                    ' Only the page named "accountview" uses the account container. Other view
                    ' pages of the login table use the user container.
                    If page.Name.ToLower = "accountview" Then

                        pageviewactionmethods = CodeViews(formTableGroup & "_account_view_container")
                    Else
                        pageviewactionmethods = CodeViews(formTableGroup & "_user_view_container")

                    End If
                    ' With a photo field configured, the profile photo template is used; otherwise
                    ' the avatar.
                    If Not LoginRegistrationConfig.PhotoField = "" Then
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "accountviewprofilepic", CodeViews("account_view_profile_photo"))
                    Else
                        pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "accountviewprofilepic", CodeViews("account_view_profile_avatar"))
                    End If
                    ' Fills the login-related placeholders of the chosen container.
                    ReplaceAllLoginParamenter(pageviewactionmethods)
                Else
                    ' Other tables use "tabular_view_container" or "custom_view_container".
                    pageviewactionmethods = CodeViews(formTableGroup & "_view_container")

                End If
                ' View-page switches are written as lowercase "true" or "false".
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "editbutton", page.ViewPageProperty.EditButton.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "editbutton", page.ViewPageProperty.EditButton.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "deletebutton", page.ViewPageProperty.DeleteButton.ToString.ToLower)
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "exportbutton", page.ViewPageProperty.ExportButton.ToString.ToLower)

                ' Unlike list pages, each style has its own slot. An unset style leaves its slot
                ' unfilled.
                If page.ViewPageProperty.TableTemplateProperty.TableHoverable Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tablehover", "table-hover")
                End If
                If page.ViewPageProperty.TableTemplateProperty.TableStriped Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tablestriped", "table-striped")
                End If
                ' "horizontal" fills the border slot with empty text.
                If page.ViewPageProperty.TableTemplateProperty.TableBorderStyle.ToLower = "none" Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tableborder", "table-borderless")
                ElseIf page.ViewPageProperty.TableTemplateProperty.TableBorderStyle.ToLower = "both" Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tableborder", "table-bordered")
                ElseIf page.ViewPageProperty.TableTemplateProperty.TableBorderStyle.ToLower = "horizontal" Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "tableborder", "")

                End If

                ' The view page's mail settings sit under TableTemplateProperty.
                If page.ViewPageProperty.TableTemplateProperty.MailAction.SendMail Then
                    functionCode = ReplacePseudoCode(functionCode, "sendmailaction", SetMailAction(page.ViewPageProperty.TableTemplateProperty.MailAction))
                End If

                childform = ""
                ' Only "Tabular List" uses the table row group. Any other display type, including
                ' "Custom List", uses view_group_custom.
                formGroup = "view_group_table"
                If page.ViewPageProperty.DisplayType = "Tabular List" Then
                    formGroup = "view_group_table"
                Else
                    formGroup = "view_group_custom"
                End If

                ' joincode collects the join clauses, and fieldfunctionnames the record-format
                ' statements, for the view controller.
                Dim joincode As String = ""
                fieldfunctionnames = ""
                ' Each view field may add a fetched column, a shown group and a record-format
                ' statement.
                For Each viewfield In page.ViewFields

                    ' Primary key fields are always fetched, even when not shown.
                    If viewfield.Output = True Or viewfield.PrimaryKey Then
                        ' fieldsetopening is reused here to hold the fields-object entry.
                        fieldsetopening = CodeSys("fieldsjsonobject")
                        fieldsetopening = ReplacePseudoCode(fieldsetopening, "fieldname", viewfield.FieldName)
                        jsonInitFields &= fieldsetopening
                        Dim fieldsettingarray As String = CodeSys("fieldsjsonarray")
                        fieldsettingarray = ReplacePseudoCode(fieldsettingarray, "fieldname", viewfield.FieldName)
                        fieldsJsonArray &= fieldsettingarray
                        Dim fieldstringcode As String = ""
                        ' Select expressions follow the same rules as on list pages, qualifying
                        ' plain fields when the view page has joins.
                        If Not viewfield.FieldExpression = "" Then
                            If Not viewfield.FieldName = "" Then
                                If viewfield.FieldExpression = viewfield.FieldTable.Name & "." & viewfield.FieldName Then
                                    fieldstringcode = viewfield.FieldExpression
                                Else
                                    fieldstringcode = viewfield.FieldExpression & " AS " & SetFieldDbName(viewfield.FieldName)
                                End If
                            Else
                                fieldstringcode = viewfield.FieldExpression

                            End If
                        Else
                            If page.ViewPageProperty.Join.Count > 0 Then
                                fieldstringcode = SetFieldDbName(viewfield.FieldTable.Name) & "." & SetFieldDbName(viewfield.FieldName)
                            Else
                                fieldstringcode = SetFieldDbName(viewfield.FieldName)
                            End If
                        End If


                        Dim jsonArrayCode As String = CodeSys("fieldarray")
                        jsonArrayCode = ReplacePseudoCode(jsonArrayCode, "fieldname", fieldstringcode)
                        fieldsmodel &= jsonArrayCode

                    End If
                    If viewfield.Output Then
                        ' The per-field translation key, e.g. "orders_view_status".
                        fieldSourceLookupField = dataSourceLookupField & "_" & viewfield.FieldName
                        defaultControl = ""
                        ' Custom fields use their own wrapper. "None" leaves the wrapper empty, so
                        ' the field is fetched but not shown.
                        If viewfield.ViewTagProperty.DisplayType = "Custom" Then
                            ' Custom fields use their own wrapper key. Other displays use the
                            ' group chosen above.
                            defaultControl = CodeViews("view_group_customcustom")
                        ElseIf viewfield.ViewTagProperty.DisplayType <> "None" Then
                            defaultControl = CodeViews(formGroup)


                        End If
                        ' The header icon is inserted as written.
                        defaultControl = ReplacePseudoCode(defaultControl, "headericon", viewfield.ViewTagProperty.HeaderIcon)
                        htmlinputcode = ""
                        Dim pagelinkcode As String = ""
                        ' On view pages the link tokens are resolved only inside the plain-text
                        ' link branch and the image link branch.
                        If viewfield.ViewTagProperty.DisplayType = "PlainText" Then

                            Dim viewfieldrecorddetail = viewfield.ViewTagProperty.PlainTextProperties.RecordDetailRelation

                            If viewfieldrecorddetail.DetailFieldName <> "" And viewfieldrecorddetail.DetailTable <> "" Then

                                ' The record-detail button is built the same way as in list cells.
                                htmlinputcode = CodeViews("view_value_recorddetail_" & viewfieldrecorddetail.DetailDisplayStyle.ToLower)
                                If viewfieldrecorddetail.RecordDisplayText = "--RecordValue--" Then
                                    htmlinputcode = ReplacePseudoCode(htmlinputcode, "buttontext", CodeViews("view_value_plaintext"))
                                Else
                                    htmlinputcode = ReplacePseudoCode(htmlinputcode, "buttontext", viewfieldrecorddetail.RecordDisplayText)

                                End If
                                htmlinputcode = ReplacePseudoCode(htmlinputcode, "detailpagetype", StrConv(viewfieldrecorddetail.DetailPage, VbStrConv.ProperCase))
                                htmlinputcode = ReplacePseudoCode(htmlinputcode, "detailtablename", viewfieldrecorddetail.DetailTable)
                                htmlinputcode = ReplacePseudoCode(htmlinputcode, "detailfieldname", viewfieldrecorddetail.DetailFieldName)
                                htmlinputcode = ReplacePseudoCode(htmlinputcode, "masterfieldname", viewfieldrecorddetail.MasterField)


                            ElseIf viewfield.ViewTagProperty.PageLink = "" Then
                                htmlinputcode = CodeViews("view_value_plaintext")
                            Else
                                ' The link template is chosen before the token is resolved, so
                                ' only CurrentFieldValue switches to the file template.
                                htmlinputcode = CodeViews("view_value_link")
                                If viewfield.ViewTagProperty.PageLink = "--CurrentRecordDetail--" And tableprimarykeyfield <> "" Then
                                    pagelinkcode = "'/" & viewfield.FieldTable.Name.ToLower & "/view/' +  data." & tableprimarykeyfield
                                ElseIf viewfield.ViewTagProperty.PageLink = "--CurrentFieldCategory--" Then
                                    pagelinkcode = "'/" & viewfield.FieldTable.Name.ToLower & "/list/" & viewfield.FieldName & "/' + data." & viewfield.FieldName
                                ElseIf viewfield.ViewTagProperty.PageLink = "--CurrentFieldValueSearch--" Then
                                    pagelinkcode = "'/" & viewfield.FieldTable.Name.ToLower & "?search=' + data." & viewfield.FieldName

                                ElseIf viewfield.ViewTagProperty.PageLink = "--CurrentFieldValue--" Then
                                    htmlinputcode = CodeViews("view_value_file")
                                    pagelinkcode = "data." & viewfield.FieldName
                                ElseIf viewfield.ViewTagProperty.PageLink = "--CurrentRecordDetail--" Then
                                    ' Reached only when the token is set but no primary key
                                    ' exists.
                                    pagelinkcode = "'/" & viewfield.FieldTable.Name.ToLower & "/view/0'"
                                Else
                                    pagelinkcode = viewfield.ViewTagProperty.PageLink.Replace("--CurrentRecordDetail--", "")

                                    If Not pagelinkcode.Contains("'") Or Not pagelinkcode.Contains("""") Then
                                        If pagelinkcode.Trim.StartsWith("/") Then
                                            pagelinkcode = "'" & pagelinkcode & "'"
                                        Else
                                            pagelinkcode = "'/" & pagelinkcode & "'"

                                        End If

                                    End If

                                End If
                            End If

                        ElseIf viewfield.ViewTagProperty.DisplayType = "Image" Then
                            ' Images without a link use the plain image template.
                            If viewfield.ViewTagProperty.PageLink = "" Then
                                htmlinputcode = CodeViews("view_value_image")
                            Else
                                htmlinputcode = CodeViews("view_value_link_image")
                                ' Unlike the plain-text links above, these image link paths have
                                ' no leading slash.
                                If viewfield.ViewTagProperty.PageLink = "--CurrentRecordDetail--" Then
                                    pagelinkcode = "'" & viewfield.FieldTable.Name.ToLower & "/view/' + data." & tableprimarykeyfield
                                ElseIf viewfield.ViewTagProperty.PageLink = "--CurrentFieldCategory--" Then
                                    pagelinkcode = "'" & viewfield.FieldTable.Name.ToLower & "/list/" & viewfield.FieldName & "/' + data." & viewfield.FieldName
                                ElseIf viewfield.ViewTagProperty.PageLink = "--CurrentFieldValue--" Then
                                    pagelinkcode = "data." & viewfield.FieldName
                                    htmlinputcode = CodeViews("view_value_link_image")
                                Else
                                    ' Custom image links are quoted and given a leading slash
                                    ' unless they contain both quote kinds.
                                    pagelinkcode = viewfield.ViewTagProperty.PageLink
                                    If Not pagelinkcode.Contains("'") Or Not pagelinkcode.Contains("""") Then
                                        If pagelinkcode.Trim.StartsWith("/") Then
                                            pagelinkcode = "'" & pagelinkcode & "'"
                                        Else
                                            pagelinkcode = "'/" & pagelinkcode & "'"

                                        End If

                                    End If
                                End If


                            End If

                        ElseIf viewfield.ViewTagProperty.DisplayType = "Custom" Then
                            ' Custom code is inserted as written.
                            htmlinputcode = CodeViews("view_value_custom")
                            htmlinputcode = ReplacePseudoCode(htmlinputcode, "customcode", viewfield.ViewTagProperty.CustomCode)

                        End If
                        ' These fills run for every display type. Templates without the slots are
                        ' left unchanged.
                        htmlinputcode = ReplacePseudoCode(htmlinputcode, "pagelink", pagelinkcode)
                        htmlinputcode = ReplacePseudoCode(htmlinputcode, "imagewidth", viewfield.ViewTagProperty.ImageResizeDimesion.Width)
                        htmlinputcode = ReplacePseudoCode(htmlinputcode, "imageheight", viewfield.ViewTagProperty.ImageResizeDimesion.Height)

                        htmlinputcode = ReplacePseudoCode(htmlinputcode, "fieldname", viewfield.FieldName)
                        ' An empty display label leaves the group's fieldlabel slot unfilled.
                        If Not viewfield.ViewTagProperty.Display = "" Then
                            defaultControl = ReplacePseudoCode(defaultControl, "fieldlabel", SetDefaultHtmlTranslation("label", viewfield.ViewTagProperty.Display, fieldSourceLookupField))
                        End If

                        ' The value markup goes into the group's fieldvalue slot.
                        defaultControl = ReplacePseudoCode(defaultControl, "fieldvalue", htmlinputcode)
                        ' Groups are joined with line breaks in field order.
                        childform &= defaultControl & vbCrLf


                    End If

                    fieldWhereConditionCode = ""
                    ' Same record-filter rules as on list pages.
                    If Not viewfield.ViewTagProperty.RecordFilter = "" Then
                        Dim field_filter = viewfield.ViewTagProperty.RecordFilter.Trim
                        If field_filter.StartsWith("--") And field_filter.EndsWith("--") Then
                            field_filter = field_filter.Replace("--", "")
                            fieldWhereConditionCode = CodeActions("recordformatstatement")
                            If field_filter.Contains("(") Then
                                field_filter = field_filter.Replace("(", "($record['__fieldname'],")
                            Else
                                field_filter &= "($record['__fieldname'])"
                            End If
                            fieldWhereConditionCode = ReplacePseudoCode(fieldWhereConditionCode, "function", field_filter)
                            fieldWhereConditionCode = ReplacePseudoCode(fieldWhereConditionCode, "fieldname", viewfield.FieldName)

                        Else
                            fieldWhereConditionCode = field_filter.Trim.Trim(";") & ";"

                        End If
                    End If
                    ' Empty filters add nothing.
                    fieldfunctionnames &= fieldWhereConditionCode
                Next
                ' Unlike list pages, the statements go in directly, with no group snippet.
                If fieldfunctionnames <> "" Then
                    functionCode = ReplacePseudoCode(functionCode, "recordformatstatement", fieldfunctionnames)
                End If
                ' Same join rules as on list pages, except that the type is not trimmed, so "LEFT
                ' JOIN" gives "LEFT ".
                For Each join As JoinTableModel In page.ViewPageProperty.Join
                    If Not join.LeftField = "" And Not join.RightField = "" And Not join.Table = "" Then
                        If join.JoinType = "" Then
                            join.JoinType = "INNER JOIN"
                        End If
                        Dim joinstatement = CodeActions("joinstatement")
                        joinstatement = ReplacePseudoCode(joinstatement, "tablename", SetFieldDbName(join.Table))
                        joinstatement = ReplacePseudoCode(joinstatement, "leftfield", SetFieldDbName(join.LeftField))
                        joinstatement = ReplacePseudoCode(joinstatement, "rightfield", SetFieldDbName(join.RightField))
                        joinstatement = ReplacePseudoCode(joinstatement, "jointype", join.JoinType.Replace("JOIN", ""))

                        joincode &= joinstatement

                    End If
                Next
                ' Filled even when empty.
                functionCode = ReplacePseudoCode(functionCode, "joinstatement", joincode)


                ' The shown groups fill the container's content slot.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "content", childform)
                createeditbutton = False
                createdeletebutton = False

                ' Same rules as the list page: the target page must exist, there must be a primary
                ' key, the table must be real, and the target's Generate flag decides.
                If page.Table.ActionPages.Exists(Function(x) x.Type.ToLower = "edit") And Not tableprimarykeyfield = "" And isTable Then
                    createeditbutton = page.Table.ActionPages.FirstOrDefault(Function(x) x.Type.ToLower = "edit").Generate
                End If
                If page.Table.ActionPages.Exists(Function(x) x.Type.ToLower = "delete") And Not tableprimarykeyfield = "" And isTable Then
                    createdeletebutton = page.Table.ActionPages.FirstOrDefault(Function(x) x.Type.ToLower = "delete").Generate
                End If

                ' Each button is added only when its rule above holds.
                If createdeletebutton Then

                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "viewdeletebutton", CodeViews("viewrecord_delete_btn"))
                End If
                If createeditbutton Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "vieweditbutton", CodeViews("viewrecord_edit_btn"))

                End If
                'create view action button
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "viewexportbutton", CodeViews("viewrecord_export_btn"))
                ' Visibility of the action buttons comes from the same helper as on list pages.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "vifcanmanagepageprop", BuildActionBtnGroupVisibility(page))
                ' Here the prompt message is inserted without translation.
                If page.DeletePageProperty.PromptMessageBeforeDelete <> "" Then
                    pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "promptdeleteaction", CodeViews("record_delete_prompt_action"))
                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "promptdeletemessage", page.DeletePageProperty.PromptMessageBeforeDelete)
                End If
                ' The delete message is also inserted without translation.
                vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "deleteflashmsg", page.DeletePageProperty.MessageAfterDelete)

                ' The view load indicator lowercases the type, the colour and the position.
                Dim loadingindicatorcode As String = CodeViews("loadindicator")
                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "loadername", page.ViewPageProperty.PaginationSettings.LoadIndicatorType.ToLower)
                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "color", ColorTranslator.ToHtml(page.ViewPageProperty.PaginationSettings.LoadIndicatorColor).ToLower)
                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "size", page.ViewPageProperty.PaginationSettings.LoadIndicatorSize)
                ' The loading text is inserted without translation.
                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "loadingtext", page.ViewPageProperty.PaginationSettings.LoadIndicatorText)
                loadingindicatorcode = ReplacePseudoCode(loadingindicatorcode, "wrapperclass", page.ViewPageProperty.PaginationSettings.LoadIndicatorPosition.ToLower)
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "pageloadingtype", loadingindicatorcode)

                ' Button texts are translated with the page name.
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "editbtntext", SetDefaultHtmlTranslation("edit_btn_text", page.ViewPageProperty.TableTemplateProperty.EditButtonText, page.Name))
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "deletebtntext", SetDefaultHtmlTranslation("delete_btn_text", page.ViewPageProperty.TableTemplateProperty.DeleteButtonText, page.Name))
                pageviewactionmethods = ReplacePseudoCode(pageviewactionmethods, "exportbtntext", SetDefaultHtmlTranslation("export_btn_text", page.ViewPageProperty.TableTemplateProperty.ExportButtonText, page.Name))

                ' The view page is complete here. The page-wide replacements near the end run on
                ' it next.
                viewcode = pageviewactionmethods


            ElseIf formLayoutType = "delete" Then
                ' A Nothing or whitespace-only message leaves flashmsg empty.
                If Not String.IsNullOrWhiteSpace(page.DeletePageProperty.MessageAfterDelete) Then
                    flashmsg = page.DeletePageProperty.MessageAfterDelete

                End If
                ' Delete pages build no view code, so viewcode stays empty.
                If tableprimarykeyfield = "" Then
                    functionCode = "// No Delete Function Generated Because No Field is Defined as the Primary Key on the Database Table/View"

                Else

                    ' When DeleteRecord is off, the record is soft-deleted by setting one field to
                    ' a fixed value, e.g. is_deleted to 1.
                    If page.DeletePageProperty.DeleteMethod.DeleteRecord Then
                        ' DeleteRecord removes the row.
                        functionCode = CodeActions("function_delete")
                    Else

                        ' The soft delete sets UpdateFieldname to UpdateFieldValue, both inserted
                        ' as written.
                        functionCode = CodeActions("function_update_delete")
                        functionCode = ReplacePseudoCode(functionCode, "updatedeletefieldname", page.DeletePageProperty.DeleteMethod.UpdateFieldname)
                        functionCode = ReplacePseudoCode(functionCode, "updatedeletefieldvalue", page.DeletePageProperty.DeleteMethod.UpdateFieldValue)

                    End If

                    ' Mail is added only when there is a delete function.
                    If page.DeletePageProperty.MailAction.SendMail Then
                        functionCode = ReplacePseudoCode(functionCode, "sendmailaction", SetMailAction(page.DeletePageProperty.MailAction))
                    End If
                End If

            ElseIf formLayoutType = "custom" Then

            End If

            ' For example, "'id','name'," becomes "'id','name'".
            formmodel = formmodel.Trim.Trim(",")
            fieldsmodel = fieldsmodel.Trim.Trim(",")
            ' Trimming removes the leading and trailing whitespace left by the templates.
            viewcode = viewcode.Trim
            ' The registration view uses the fixed object name "user", matching the Vue script.
            If page.Name.ToLower = "userregister" Then
                viewcode = ReplacePseudoCode(viewcode, "vuecomponentobject", "user")

            Else
                viewcode = ReplacePseudoCode(viewcode, "vuecomponentobject", GetVueComponentObjectName(page))
            End If
            ' The Vue script gets the lowercased table name, while the view template keeps its
            ' case.
            vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "tablename", AppFunc.SanitizeStringVariable(page.Table.Name, "_").ToLower)

            viewcode = ReplacePseudoCode(viewcode, "tablename", AppFunc.SanitizeStringVariable(page.Table.Name, "_"))
            ' The display label and the lowercased page name are inserted as written.
            viewcode = ReplacePseudoCode(viewcode, "tabledisplaylabel", page.Table.DisplayLabel)
            viewcode = ReplacePseudoCode(viewcode, "pagename", page.Name.ToLower)
            ' The PHP tags are inserted by placeholder.
            viewcode = ReplacePseudoCode(viewcode, "phpopentag", "<?php")
            viewcode = ReplacePseudoCode(viewcode, "phpclosetag", "?>")
            ' Table name plus page name, lowercased, e.g. "Orders" and "List" give "orderslist".
            vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "routename", (page.Table.Name & page.Name).ToLower)
            Dim pagetitle = page.PageTitle
            ' An empty title becomes a '' literal, so the script gets an empty string.
            If pagetitle = "" Then
                pagetitle = "''"
            End If
            vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "pageheadertitle", pagetitle)
            ' The primary key name is empty text when there is none.
            viewcode = ReplacePseudoCode(viewcode, "tableprimarykey", tableprimarykeyfield)


            'Remove  -[] placeholder

            viewcode = regReplacePseudoCode.Replace(viewcode, "")
            ' Each page type reads only its own redirect. The trims drop surrounding spaces, so a
            ' space-only redirect counts as none.
            Dim redirecttoadd = page.AddPageProperty.RedirectToAfterAdd.Trim
            Dim redirecttoedit = page.EditPageProperty.RedirectToAfterUpdate.Trim
            Dim redirecttodelete = page.DeletePageProperty.RedirectToAfterDelete.Trim
            Dim redirectstatement = ""
            ' The account edit page always goes back to '#/account' through a window redirect, but
            ' only when a redirect is set.
            If formLayoutType = "edit" And Not redirecttoedit = "" Then
                'Default vue redirect code

                If page.Name.ToLower = "accountedit" Then
                    ' The window redirect template takes the fixed '#/account' path.
                    redirectstatement = CodeSys("windowredirectstatementafterupdate")
                    redirectstatement = ReplacePseudoCode(redirectstatement, "path", "'#/account'")
                Else
                    ' Other edit pages use the plain redirect template, with the path inserted as
                    ' written.
                    redirectstatement = CodeSys("redirectostatement")
                    redirectstatement = ReplacePseudoCode(redirectstatement, "path", redirecttoedit)
                End If
            ElseIf formLayoutType = "add" And Not redirecttoadd = "" Then
                ' Add and delete pages use the same redirect template with their own paths.
                redirectstatement = CodeSys("redirectostatement")
                redirectstatement = ReplacePseudoCode(redirectstatement, "path", redirecttoadd)

            ElseIf formLayoutType = "delete" And Not redirecttodelete = "" Then
                ' The delete redirect is inserted as written.
                redirectstatement = CodeSys("redirectostatement")
                redirectstatement = ReplacePseudoCode(redirectstatement, "path", redirecttodelete)

            End If
            ' Registration always uses its own redirect, ignoring the add-page redirect.
            If page.Name.ToLower = "userregister" Then
                ' This replaces any redirect chosen above.
                redirectstatement = CodeSys("redirectoafterregisterstatement")
                ' With email verification on, registration sends the verification mail. Otherwise
                ' it goes home and may sign the user in.
                If LoginRegistrationConfig.isConfigured And LoginRegistrationConfig.EnableEmailVerification Then
                    ' Verification fills both the verification statement and the after-register
                    ' action with the send-mail snippet.
                    functionCode = ReplacePseudoCode(functionCode, "emailverificationdstatement", CodeActions("emailverificationdstatement"))
                    functionCode = ReplacePseudoCode(functionCode, "actionafterregisterstatement", CodeActions("sendmailafterregistrationstatement"))

                    vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "redirectstatmentafter", redirectstatement)
                Else
                    ' Without verification, the after-register action goes to the home page.
                    functionCode = ReplacePseudoCode(functionCode, "actionafterregisterstatement", CodeActions("gotohomeafterregistrationstatement"))


                    If LoginRegistrationConfig.AutoLoginRegistration = True Then
                        ' Auto-login also fills the session snippet.
                        functionCode = ReplacePseudoCode(functionCode, "setuserloginsessionautologin", CodeActions("setuserloginsessionautologin"))
                        vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "redirectstatmentafter", redirectstatement)
                    Else

                        vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "redirectstatmentafter", redirectstatement)

                    End If

                End If
                ' The login table's configured fields fill the registration controller's
                ' placeholders.
                functionCode = ReplacePseudoCode(functionCode, "defaultpage", ProjectDefaultPage)
                functionCode = ReplacePseudoCode(functionCode, "emailfield", LoginRegistrationConfig.EmailField)
                functionCode = ReplacePseudoCode(functionCode, "passwordfield", LoginRegistrationConfig.PasswordField)
                functionCode = ReplacePseudoCode(functionCode, "tablename", LoginRegistrationConfig.LoginTable)
                functionCode = ReplacePseudoCode(functionCode, "useridfield", LoginRegistrationConfig.UserIDField)
                functionCode = ReplacePseudoCode(functionCode, "usernamefield", LoginRegistrationConfig.UserNameField)

                functionCode = ReplacePseudoCode(functionCode, "userphotofield", LoginRegistrationConfig.PhotoField)

            End If

            ' On the registration page the branches above already filled this slot. For other
            ' pages this is the only fill, and an empty statement clears it.
            vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "redirectstatmentafter", redirectstatement)

            ' First pass of the page-wide fills. They are repeated after the primary key
            ' conditions are inserted.
            functionCode = ReplacePseudoCode(functionCode, "tableprimarykey", tableprimarykeyfield)
            functionCode = ReplacePseudoCode(functionCode, "fieldsmodel", fieldsmodel)
            functionCode = ReplacePseudoCode(functionCode, "formmodel", formmodel)
            functionCode = ReplacePseudoCode(functionCode, "tablename", page.Table.Name)
            ' Edit pages of the login table use the "Account" model name. Every other page uses
            ' the formatted table name.
            If formLayoutType = "edit" And page.Table.Name = LoginRegistrationConfig.LoginTable Then
                functionCode = ReplacePseudoCode(functionCode, "modelclassinitname", "Account")

            Else
                functionCode = ReplacePseudoCode(functionCode, "modelclassinitname", FormatClassName(page.Table.Name))

            End If
            ' The display label is inserted as written.
            functionCode = ReplacePseudoCode(functionCode, "tabledisplaylabel", page.Table.DisplayLabel)
            ' In this pass pagename takes the lowercased formatted page name.
            functionCode = ReplacePseudoCode(functionCode, "pagename", FormatClassName(page.Name).ToLower)
            'The function and view method name are the same except the index function
            If page.Name.ToLower = "list" Then
                ' Only the page named "list", in any case, gets index and load.
                functionCode = ReplacePseudoCode(functionCode, "pagefunctionname", "index")
                functionCode = ReplacePseudoCode(functionCode, "pagefunctioncall", "load")
            Else
                ' Other pages use the same lowercased formatted name for both the function and the
                ' call.
                functionCode = ReplacePseudoCode(functionCode, "pagefunctionname", FormatClassName(page.Name).ToLower)
                functionCode = ReplacePseudoCode(functionCode, "pagefunctioncall", FormatClassName(page.Name).ToLower)
            End If

            ' The registration controller points at a fixed view file and layout.
            If page.Name.ToLower = "userregister" Then
                functionCode = ReplacePseudoCode(functionCode, "viewname", "index/register.php")
                functionCode = ReplacePseudoCode(functionCode, "viewlayout", "default_layout.php")

            Else
                ' The view file path is "<sanitised table in lowercase>/<page name in
                ' lowercase>.php", e.g. "orders/list.php".
                Dim viewName As String = AppFunc.SanitizeStringVariable(page.Table.Name, "_").ToLower & "/" & page.Name.ToLower & ".php"
                functionCode = ReplacePseudoCode(functionCode, "viewname", viewName)
                ' Other pages use the page's own layout setting.
                functionCode = ReplacePseudoCode(functionCode, "viewlayout", page.Layout)
            End If

            ' Filled for every page, after the registration-only fill above.
            functionCode = ReplacePseudoCode(functionCode, "defaultpage", ProjectDefaultPage)
            ' Every page uses the "container" value.
            functionCode = ReplacePseudoCode(functionCode, "containerlayout", containerlayout)
            'replace the primary key conditions
            Dim addfirstcon As Boolean = False
            ' The key conditions are joined in table field order.
            Dim primConditionCode As String = ""
            ' Every primary key field adds a condition, so composite keys are matched in full. The
            ' first uses the "first" template, which has its own variant for delete pages; the
            ' rest use the "other" template.
            For Each field In page.Table.Fields
                If field.PrimaryKey = True Then
                    Dim defaultcondition As String = ""

                    ' Only the first primary key field takes the "first" template.
                    If addfirstcon = False Then
                        ' Delete pages use first_primarykey_condition, and all other pages
                        ' first_primarykey_condition1.
                        If page.Type.ToLower = "delete" Then

                            defaultcondition = CodeActions("first_primarykey_condition")
                        Else
                            defaultcondition = CodeActions("first_primarykey_condition1")

                        End If

                        addfirstcon = True
                    Else
                        ' The second and later key fields use other_primarykey_condition.
                        defaultcondition = CodeActions("other_primarykey_condition")
                    End If
                    ' Keys are qualified with their table whenever the view page has joins,
                    ' whatever this page's type.
                    If page.ViewPageProperty.Join.Count > 0 Then
                        ' The qualified form is "<table>.<field>", each part passed through
                        ' SetFieldDbName.
                        defaultcondition = ReplacePseudoCode(defaultcondition, "tableprimarykey", SetFieldDbName(field.FieldTable.Name) & "." & SetFieldDbName(field.FieldName))
                    Else
                        defaultcondition = ReplacePseudoCode(defaultcondition, "tableprimarykey", SetFieldDbName(field.FieldName))
                    End If

                    ' A table with no primary key leaves this empty.
                    primConditionCode &= defaultcondition
                End If
            Next

            ' The slot is filled even when the text is empty.
            functionCode = ReplacePseudoCode(functionCode, "conditionforprimkeystatement", primConditionCode)
            ' Repeated after the key conditions are inserted, so placeholders in those snippets
            ' are filled too. Here pagename keeps its case, unlike the earlier lowercased pass.
            functionCode = ReplacePseudoCode(functionCode, "fieldsmodel", fieldsmodel)
            functionCode = ReplacePseudoCode(functionCode, "formmodel", formmodel)
            functionCode = ReplacePseudoCode(functionCode, "tablename", page.Table.Name)
            functionCode = ReplacePseudoCode(functionCode, "tabledisplaylabel", page.Table.DisplayLabel)
            functionCode = ReplacePseudoCode(functionCode, "pagename", FormatClassName(page.Name))
            ' Auto-login code is added only for a configured registration without email
            ' verification.
            If page.Name.ToLower = "userregister" And LoginRegistrationConfig.isConfigured = True And LoginRegistrationConfig.EnableEmailVerification = False Then
                ' This repeats the auto-login test made earlier, now to append the login statement
                ' itself.
                If LoginRegistrationConfig.AutoLoginRegistration Then
                    'append the user login code
                    Dim userAutoLoginCode As String = CodeActions("userautologinstatement")
                    ' And binds tighter than Or here. The email field is used for "Email Only", or
                    ' for "Username Or Email" when an email field is set. Otherwise the username
                    ' field is used.
                    If LoginRegistrationConfig.AuthMethod = "Username Or Email" And Not LoginRegistrationConfig.EmailField = "" Or LoginRegistrationConfig.AuthMethod = "Email Only" Then
                        ' The chosen login field is inserted by name.
                        userAutoLoginCode = ReplacePseudoCode(userAutoLoginCode, "loginfield", LoginRegistrationConfig.EmailField)

                    Else
                        userAutoLoginCode = ReplacePseudoCode(userAutoLoginCode, "loginfield", LoginRegistrationConfig.UserNameField)
                    End If
                    ' The auto-login code fills the userautologinstatement slot.
                    functionCode = ReplacePseudoCode(functionCode, "userautologinstatement", userAutoLoginCode)

                End If
            End If
            'add,edit,delete,list,custom,view
            'add action before after actions into the codes
            Select Case formLayoutType.ToLower
                ' Each page type fills the actionbeforeexecution and actionafterexecution slots
                ' from its own hooks. A blank hook leaves its slot for the cleanup pass.
                Case "add"
                    'add hook actions
                    If Not page.AddPageProperty.ActionBeforeAdd.Trim = "" Then
                        ' Hook code gets one trailing semicolon, with semicolons trimmed from both
                        ' ends, e.g. "log_it();;" becomes "log_it();". List pages get no hooks.
                        functionCode = ReplacePseudoCode(functionCode, "actionbeforeexecution", page.AddPageProperty.ActionBeforeAdd.Trim.Trim(";") & ";")

                    End If

                    If Not page.AddPageProperty.ActionAfterAdd.Trim = "" Then
                        functionCode = ReplacePseudoCode(functionCode, "actionafterexecution", page.AddPageProperty.ActionAfterAdd.Trim.Trim(";") & ";")

                    End If
                ' Edit hooks follow the same trimming rule.
                Case "edit"
                    If Not page.EditPageProperty.ActionBeforeUpdate.Trim = "" Then
                        functionCode = ReplacePseudoCode(functionCode, "actionbeforeexecution", page.EditPageProperty.ActionBeforeUpdate.Trim.Trim(";") & ";")

                    End If
                    If Not page.EditPageProperty.ActionAfterUpdate.Trim = "" Then
                        functionCode = ReplacePseudoCode(functionCode, "actionafterexecution", page.EditPageProperty.ActionAfterUpdate.Trim.Trim(";") & ";")
                    End If
                ' View hooks follow the same rule.
                Case "view"
                    If Not page.ViewPageProperty.ActionBeforeView.Trim = "" Then
                        functionCode = ReplacePseudoCode(functionCode, "actionbeforeexecution", page.ViewPageProperty.ActionBeforeView.Trim.Trim(";") & ";")
                    End If
                    If Not page.ViewPageProperty.ActionAfterView.Trim = "" Then
                        functionCode = ReplacePseudoCode(functionCode, "actionafterexecution", page.ViewPageProperty.ActionAfterView.Trim.Trim(";") & ";")
                    End If
                ' Delete hooks follow the same rule.
                Case "delete"
                    If Not page.DeletePageProperty.ActionBeforeDelete.Trim = "" Then
                        functionCode = ReplacePseudoCode(functionCode, "actionbeforeexecution", page.DeletePageProperty.ActionBeforeDelete.Trim.Trim(";") & ";")
                    End If

                    If Not page.DeletePageProperty.ActionAfterDelete.Trim = "" Then
                        functionCode = ReplacePseudoCode(functionCode, "actionafterexecution", page.DeletePageProperty.ActionAfterDelete.Trim.Trim(";") & ";")

                    End If

            End Select
            ' pageactionname follows pagefunctionname. The list page gets a fixed name, and other
            ' pages get the lowercased formatted page name.
            If page.Name.ToLower = "list" Then
                ' The list page's action is always "get_list".
                functionCode = ReplacePseudoCode(functionCode, "pageactionname", "get_list")
            Else
                functionCode = ReplacePseudoCode(functionCode, "pageactionname", FormatClassName(page.Name).ToLower)
            End If
            ' The user-record statement comes from BuildUserRecordManagement for this page.
            Dim userrecordmanagement As String = BuildUserRecordManagement(page)
            functionCode = ReplacePseudoCode(functionCode, "userrecordmanagementstatement", userrecordmanagement)
            ' When cross-CSRF checking is off, the placeholder is left for the pseudo-code cleanup
            ' to remove.
            If AppSettings.EnableCrossCSRFCheck = True Then
                functionCode = ReplacePseudoCode(functionCode, "csrfcheckstatment", CodeActions("csrfcheckstatment"))
            End If


            ' The PHP tags are filled just before the cleanup pass.
            functionCode = ReplacePseudoCode(functionCode, "phpopentag", "<?php")
            functionCode = ReplacePseudoCode(functionCode, "phpclosetag", "?>")

            'on the code generated we remove all our pseudo comments
            functionCode = regReplacePseudoCode.Replace(functionCode, "")

            ' initializeplugin stays empty unless allinitplugin has text. It is appended after the
            ' view code.
            Dim initializeplugin As String = ""
            If allinitplugin <> "" Then
                initializeplugin = CodeViews("allplugininit")
                initializeplugin = ReplacePseudoCode(initializeplugin, "allinitplugin", allinitplugin)

            End If

            ' Icon markers in the view are replaced after the pseudo-code cleanup.
            viewcode = ReplacePagePseudoIcons(viewcode)

            ' Outputs are assigned only here, after every step has succeeded.
            page.ControllerCode = functionCode
            ' The plugin init markup follows the view template.
            page.ViewCode = viewcode & initializeplugin
            ' The last Vue placeholders are filled from values gathered in the branches above.
            ' Page types that add nothing fill them with empty text.
            vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "flashmsg", flashmsg)
            vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "initpagefieldsjson", jsonInitFields)
            vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "initpagefieldsarrayjson", fieldsJsonArray)
            vuecomponentscript = ReplacePseudoCode(vuecomponentscript, "otherdefaultdata", childComponentData)
            ' The Vue script is stored last.
            page.VueComponentScript = vuecomponentscript

        Catch ex As Exception
            ' Only the stack trace is logged, not the exception message.
            SetPublishLog(ex.StackTrace)
        End Try

    End Sub
End Class
