' Describes one database column as a field of a generated add/edit form. The constructor reads the
' column's name, data type, default value and extra info, and from them decides whether the field
' appears on the add and edit pages. It also picks a starting control and textbox type from shared
' lists on FormHome. Per-control settings live in separate property objects, and each one is given
' this field when it is built; ComponentModel attributes group them for a property grid. Several
' setters reach into FormHome: DefaultValue triggers a refresh call, UseHtmlEditor rewrites the
' active list and view fields' display, and AddPage and EditPage show message boxes. Clone makes
' an independent copy by binary serialization.
Imports System.ComponentModel.Design
<Serializable> _
Public Class ActionFormField
    Implements ICloneable
    ''' <summary>
    ''' Deep copy by a binary round trip: everything reachable from this field, including FieldTable
    ''' and every property object, is written to memory and read back. Every type in that graph must
    ''' therefore be marked Serializable, or Serialize throws. The result is typed Object, so
    ''' callers cast it back.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim bin As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim ms As New System.IO.MemoryStream()
        bin = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        bin.Serialize(ms, Me)
        'Set the position to the first byte
        ms.Seek(0, System.IO.SeekOrigin.Begin)
        ' Deserialize reads from the stream's current position, which after Serialize is the end,
        ' so the rewind above is what lets it read the copy.
        Return bin.Deserialize(ms)
    End Function
    ''' <summary>
    ''' fieldtb must not be Nothing, because its Type is read below. datatype is lower-cased once
    ''' here, so the later type tests ignore case, while the field-name tests lower-case on each
    ''' check. Passing Nothing for any string argument makes the ToLower calls throw.
    ''' </summary>
    Public Sub New(ByVal fieldname As String, ByVal datatype As String, ByVal fieldtb As DBTable, Optional defaultvalue As String = "", Optional FieldInfo As String = "")
        _field = fieldname
        _datatype = datatype.ToLower
        _defaultvalue = defaultvalue
        _fieldinfo = FieldInfo
        _fieldtb = fieldtb
        _includeedit = True
        _includeadd = True
        ' A field is left off both pages when its default contains current_timestamp in any case,
        ' or when the owning object's Type lacks "table"; for example, a Type of "VIEW" excludes
        ' every field. VB Or evaluates both sides, so the Type is read even when the first test
        ' already succeeded.
        If defaultvalue.ToLower.Contains("current_timestamp") Or Me._fieldtb.Type.ToLower.Contains("table") = False Then
            _includeadd = False
            _includeedit = False
        End If
        ' Auto-increment columns are excluded too. This test is independent of the one above, so
        ' either one alone turns both flags off, and nothing here turns them back on.
        If Me._fieldinfo.ToLower.Contains("auto_increment") Then
            _includeadd = False
            _includeedit = False
        End If
        ' Every per-control settings object is created up front, whatever control is chosen below,
        ' so switching FormTag later finds its settings already present.
        Me._formtextboxprop = New FormTagTextboxProperties(Me)
        Me._formtextboxpasswordprop = New FormTagTextboxPasswordProperties(Me)
        Me._formtextboxhiddenprop = New FormTagTextboxHiddenProperties(Me)
        Me._formtextboxdateprop = New FormTagDateTimeProperties(Me)
        Me._formselectprop = New FormTagSelectProperties(Me)
        Me._formradioprop = New FormTagRadioProperties(Me)
        Me._formcheckprop = New FormTagCheckboxProperties(Me)
        Me._formtextareaprop = New FormTagTexareaProperties(Me)
        Me._formfileprop = New FormTagFileProperties(Me)
        Me._noneprop = New NoneProperties(Me)
        TextBoxNumberProperties = New FormTagTextboxNumberProperties(Me)
        TextBoxOtherProperties = New FormTagTextboxOtherProperties(Me)
        ' This test stands apart from the ElseIf chain below, so a decimal column still reaches
        ' the field-name tests. For example, type "decimal(10,2)" named "due_date" first gets
        ' textbox entry 1, then the "date" name test overwrites it with entry 8.
        If _datatype.Contains("float") Or _datatype.Contains("decimal") Or _datatype.Contains("real") Then
            _formtextboxprop.TextboxType = FormHome.FormTextboxTypeList(1)
        End If
        ' The chain below stops at the first match and tests the type before the name. int and
        ' text are substring matches, so "tinyint" and "bigint" take this branch, while date,
        ' datetime and time need the exact type string.
        If _datatype.Contains("int") Then
            _formtextboxprop.TextboxType = FormHome.FormTextboxTypeList(1)
        ElseIf _datatype.Contains("text") Then
            FormTag = FormHome.FormControlTypeList(1)
        ElseIf _datatype.ToLower = "date" Then
            _formtextboxprop.TextboxType = FormHome.FormTextboxTypeList(6)
        ElseIf _datatype.ToLower = "datetime" Then
            _formtextboxprop.TextboxType = FormHome.FormTextboxTypeList(8)
        ElseIf _datatype.ToLower = "time" Then
            _formtextboxprop.TextboxType = FormHome.FormTextboxTypeList(7)
        ElseIf fieldname.ToLower.Contains("password") Then
            _formtextboxprop.TextboxType = FormHome.FormTextboxTypeList(3)
        ElseIf fieldname.ToLower.Contains("photo") Or fieldname.ToLower.Contains("image") Or fieldname.ToLower.Contains("img") Then
            FormTag = FormHome.FormControlTypeList(5)
            ' Image fields differ from plain file fields only by restricting uploads to entry 1 of
            ' the shared extension list.
            _formfileprop.AllowedFileExtentions = FormHome.FileUploadExtensionList(1)
        ElseIf fieldname.ToLower.Contains("file") Or fieldname.ToLower.Contains("attach") Then
            FormTag = FormHome.FormControlTypeList(5)
        ElseIf fieldname.ToLower.Contains("gender") Or fieldname.ToLower.Contains("sex") Then
            FormTag = FormHome.FormControlTypeList(3)
            ' Options are stored one per line, so this DataSource holds two lines.
            DataSource = "Male" & vbNewLine & "Female"
        ElseIf fieldname.ToLower.Contains("date") Then
            _formtextboxprop.TextboxType = FormHome.FormTextboxTypeList(8)
        ElseIf fieldname.ToLower.Contains("time") Then
            _formtextboxprop.TextboxType = FormHome.FormTextboxTypeList(7)
        ElseIf fieldname.ToLower.Contains("email") Then
            _formtextboxprop.TextboxType = FormHome.FormTextboxTypeList(2)
        ElseIf _datatype.StartsWith("varchar") Then
            Dim lengthofdat As Integer = 30
            Dim regex As New System.Text.RegularExpressions.Regex("\d+")
            Dim match = regex.Match(_datatype)
            If match.Success Then
                lengthofdat = CInt(match.Value)
                If lengthofdat > 300 Then
                    FormTag = FormHome.FormControlTypeList(1)
                End If
            End If
        End If
        ' The label is built from the raw field name after all other setup and can be replaced
        ' through DisplayLabel.
        _displaylabel = AppFunc.MakeTextReadable(_field)
    End Sub
    ''' <summary>
    ''' These initializers give the values a new field holds before the constructor body runs.
    ''' </summary>
    Private _validationmin As Integer = 0
    Private _validationmax As Integer = 64000
    Private _validationtrim As Boolean = True
    Private _validationerrormsg As String = ""
    Private _placeholdercaption As String = ""
    Private _icon As String = ""
    Private _displaylabel As String = ""
    Private _disabled As Boolean = False
    Private _readonly As Boolean = False
    Private _validationrequired As Boolean = False
    Private _name As String = ""
    Private _field As String = ""
    Private _optionlabel As String = ""
    Private _datatype As String = ""
    ''' <summary>
    ''' The table or view owning this column; AddPage, EditPage and PrimaryKey all read it.
    ''' </summary>
    Private _fieldtb As DBTable
    ''' <summary>
    ''' Holds only an explicitly chosen control. When it is empty, FormTag reports entry 0 of the
    ''' control list, and Placeholder compares against this raw value rather than FormTag.
    ''' </summary>
    Private _formtag As String = ""
    Private _fieldsettitle As String = ""
    Private _checkduplicateondbtable As Boolean = False
    Private _defaultvalue As String = ""
    Private _fieldinfo As String = ""
    Private _datasource As String = ""
    Private _includeadd As Boolean = True
    Private _includeedit As Boolean = True
    ''' <summary>
    ''' Password confirmation starts on for every field, not only password fields.
    ''' </summary>
    Private _includepasswordconfirm As Boolean = True
    Private _userhtmleditor As Boolean = False
    Private _helpblock As String = ""
    Private _formtextboxprop As FormTagTextboxProperties
    Private _formtextboxpasswordprop As FormTagTextboxPasswordProperties
    Private _formtextboxhiddenprop As FormTagTextboxHiddenProperties
    Private _formselectprop As FormTagSelectProperties
    Private _formradioprop As FormTagRadioProperties
    Private _formcheckprop As FormTagCheckboxProperties
    Private _formtextareaprop As FormTagTexareaProperties
    Private _formfileprop As FormTagFileProperties
    Private _noneprop As NoneProperties
    Private _formtextboxdateprop As FormTagDateTimeProperties
    ''' <summary>
    ''' Backs TextboxType only; the textbox type the constructor picks is stored on
    ''' TextBoxProperties, a separate object.
    ''' </summary>
    Private _textboxtype As String = "Text"
    <ComponentModel.Browsable(False)>
    <ComponentModel.ReadOnly(True)>
    <ComponentModel.Description("Default Value")>
    <ComponentModel.Category("02. Table")>
    Public Property FieldTable() As DBTable
        Get
            Return _fieldtb
        End Get
        Set(ByVal value As DBTable)
            _fieldtb = value
        End Set
    End Property
    <ComponentModel.Category("02. Edit Page")>
    <ComponentModel.Description("Default Value")>
    Public Property TextBoxProperties() As FormTagTextboxProperties
        Get
            Return _formtextboxprop
        End Get
        Set(ByVal value As FormTagTextboxProperties)
            _formtextboxprop = value
        End Set
    End Property
    ''' <summary>
    ''' The initializer reads the application setting once, when the field is created, so later
    ''' changes to that setting do not reach existing fields or their clones.
    ''' </summary>
    Public Property Required() As Boolean = FormHome.AppSettings.FormFieldValidationRequired

    Public Property ValidationType() As String = ""

    Public Property MinLength() As String
    Public Property MaxLength() As String

    Public Property MinValue() As String

    Public Property MaxValue() As String
    Public Property ValueStep As Single = 1
    Public Property DecimalPlaces As Integer = 0
    Public Property RegExp() As String = ""
    Public Property FieldWidth As String = ""
    <ComponentModel.Category("02. Edit Page")>
    <ComponentModel.Description("Default Value")>
    Public Property NoneProperties() As NoneProperties
        Get
            Return _noneprop
        End Get
        Set(ByVal value As NoneProperties)
            _noneprop = value
        End Set
    End Property
    <ComponentModel.Category("02. Edit Page")>
    <ComponentModel.Description("Default Value")>
    Public Property TextBoxPasswordProperties() As FormTagTextboxPasswordProperties
        Get
            Return _formtextboxpasswordprop
        End Get
        Set(ByVal value As FormTagTextboxPasswordProperties)
            _formtextboxpasswordprop = value
        End Set
    End Property
    ''' <summary>
    ''' These two settings objects are also built in the constructor with this field passed in, but
    ''' they live in auto-implemented properties.
    ''' </summary>
    Public Property TextBoxOtherProperties As FormTagTextboxOtherProperties
    Public Property TextBoxNumberProperties As FormTagTextboxNumberProperties
    <ComponentModel.Category("02. Edit Page")>
    <ComponentModel.Description("Default Value")>
    Public Property TextBoxDateProperties() As FormTagDateTimeProperties
        Get
            Return _formtextboxdateprop
        End Get
        Set(ByVal value As FormTagDateTimeProperties)
            _formtextboxdateprop = value
        End Set
    End Property
    <ComponentModel.Category("02. Edit Page")>
    <ComponentModel.Description("Default Value")>
    Public Property TextBoxHiddenProperties() As FormTagTextboxHiddenProperties
        Get
            Return _formtextboxhiddenprop
        End Get
        Set(ByVal value As FormTagTextboxHiddenProperties)
            _formtextboxhiddenprop = value
        End Set
    End Property
    <ComponentModel.Description("Display Label")>
    <ComponentModel.Category("05. Control Properties")>
    Public Property DisplayLabel() As String
        Get
            Return _displaylabel
        End Get
        Set(ByVal value As String)
            _displaylabel = value
        End Set
    End Property
    Public Property OptionDisplayStyle() As String = "Button"

    Public Property InputIcon() As String
        Get
            Return _icon
        End Get
        Set(ByVal value As String)
            _icon = value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores any string, then sets the date icon marker for entries 6 and 8 of the
    ''' textbox list, or the time marker for entry 7. Any other value leaves the current icon as it
    ''' was, so moving from a date type to a text type keeps the date icon.
    ''' </summary>
    Public Property TextboxType() As String
        Get
            Return _textboxtype
        End Get
        Set(ByVal value As String)
            _textboxtype = value
            'if textboxtype is date then autodefine icon
            If _textboxtype = FormHome.FormTextboxTypeList(6) Then
                Me.InputIcon = "vradicon[date_range]vradicon"
            ElseIf _textboxtype = FormHome.FormTextboxTypeList(8) Then
                Me.InputIcon = "vradicon[date_range]vradicon"
            ElseIf _textboxtype = FormHome.FormTextboxTypeList(7) Then
                Me.InputIcon = "vradicon[access_time]vradicon"
            End If
        End Set
    End Property

    <ComponentModel.Category("05. Control Properties")>
    <ComponentModel.Description("Default Value")>
    Public Property DefaultValue() As String
        Get
            Return _defaultvalue
        End Get
        Set(ByVal value As String)
            _defaultvalue = value
            ' Runs on every assignment, even one repeating the current value, and only after the
            ' new value is stored, so anything it reads from this field sees the new default.
            FormHome.setActiveActionFieldProperties()
        End Set
    End Property
    <ComponentModel.Description("Field Name")>
    <ComponentModel.Category("05. Control Properties")>
    Public Property OptionLabel() As String
        Get
            Return _optionlabel
        End Get
        Set(ByVal value As String)
            _optionlabel = value
        End Set
    End Property
    Public Property Placeholder() As String
        Get
            ' With no caption set, the text depends on the raw control choice. "File" gives
            ' "Browse ...", "Select" gives the select prompt, and anything else, including the
            ' unset default, gives "Enter " plus DisplayLabel, e.g. "Enter First Name". Assigning
            ' an empty string returns to this derived text.
            If _placeholdercaption = "" Then
                If _formtag = "File" Then
                    Return "Browse ..."
                ElseIf _formtag = "Select" Then
                    Return "Select A Value ... "
                Else
                    Return "Enter " & DisplayLabel
                End If
            Else
                Return _placeholdercaption
            End If

        End Get
        Set(ByVal value As String)
            _placeholdercaption = value
        End Set
    End Property

    <ComponentModel.Description("Default Value")>
    <ComponentModel.Category("02. Edit Page")>
    Public Property SelectProperties() As FormTagSelectProperties
        Get
            Return _formselectprop
        End Get
        Set(ByVal value As FormTagSelectProperties)
            _formselectprop = value
        End Set
    End Property
    <ComponentModel.Description("Default Value")>
    <ComponentModel.Category("02. Edit Page")>
    Public Property RadioProperties() As FormTagRadioProperties
        Get
            Return _formradioprop
        End Get
        Set(ByVal value As FormTagRadioProperties)
            _formradioprop = value
        End Set
    End Property
    <ComponentModel.Description("Default Value")>
    <ComponentModel.Category("02. Edit Page")>
    Public Property CheckboxProperties() As FormTagCheckboxProperties
        Get
            Return _formcheckprop
        End Get
        Set(ByVal value As FormTagCheckboxProperties)
            _formcheckprop = value
        End Set
    End Property
    <ComponentModel.Category("02. Edit Page")>
    <ComponentModel.Description("Default Value")>
    Public Property FileProperties() As FormTagFileProperties
        Get
            Return _formfileprop
        End Get
        Set(ByVal value As FormTagFileProperties)
            _formfileprop = value
        End Set
    End Property
    <ComponentModel.Description("Default Value")>
    <ComponentModel.Category("02. Edit Page")>
    Public Property TextareaProperties() As FormTagTexareaProperties
        Get
            Return _formtextareaprop
        End Get
        Set(ByVal value As FormTagTexareaProperties)
            _formtextareaprop = value
        End Set
    End Property
    <ComponentModel.Description("Field Name")>
    <ComponentModel.ReadOnly(True)>
    <ComponentModel.Category("00. Database")>
    Public Property FieldName() As String
        Get
            Return _field
        End Get
        Set(ByVal value As String)
            _field = value
        End Set
    End Property
    <ComponentModel.Description("Data Type")>
    <ComponentModel.ReadOnly(True)>
    <ComponentModel.Category("00. Database")>
    Public Property DataType() As String
        Get
            Return _datatype
        End Get
        Set(ByVal value As String)
            _datatype = value
        End Set
    End Property
    Public Property FieldsetTitle() As String
        Get
            Return _fieldsettitle
        End Get
        Set(ByVal value As String)
            _fieldsettitle = value
        End Set
    End Property
    <ComponentModel.Description("Data Type")>
    <ComponentModel.ReadOnly(True)>
    <ComponentModel.Category("00. Database")>
    Public Property ExtraFieldInfo() As String
        Get
            Return _fieldinfo
        End Get
        Set(ByVal value As String)
            _fieldinfo = value
        End Set
    End Property
    Public ReadOnly Property PrimaryKey() As Boolean
        Get
            ' A case-insensitive comparison with the table's primary key name, so "ID" and "id"
            ' match. It is recomputed on every read and needs FieldTable to be set.
            If Me.FieldTable.PrimaryKey.ToLower = Me.FieldName.ToLower Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    <ComponentModel.Description("Check if a record exited on the database table before inserting.")>
    <ComponentModel.Browsable(False)>
    <ComponentModel.Category("07. Validation")>
    Public Property CheckDuplicate() As Boolean
        Get
            Return _checkduplicateondbtable
        End Get
        Set(ByVal value As Boolean)
            _checkduplicateondbtable = value
        End Set
    End Property
    <ComponentModel.Description("Default Value")>
    <ComponentModel.DefaultValue("Text")>
    <ComponentModel.TypeConverter(GetType(ControlTypeList))>
    <ComponentModel.Category("01. Add Page")>
    Public Property FormTag() As String
        Get
            ' FormTag never returns empty, because an unset value falls back to entry 0. The
            ' DefaultValue attribute above only affects how a property grid shows and resets it.
            If _formtag = "" Then
                Return FormHome.FormControlTypeList.GetValue(0)
            Else
                Return _formtag
            End If
        End Get
        Set(ByVal value As String)
            _formtag = value
        End Set
    End Property
    <ComponentModel.Category("01. Add Page")>
    <ComponentModel.Description("Default Value")>
    Public Property AddPage() As Boolean
        Get
            Return _includeadd
        End Get
        Set(ByVal value As Boolean)
            ' Anything whose Type lacks "table" can never be included: a message is shown and the
            ' flag is forced to False, even when False was requested. For tables, only a request
            ' for True on an auto-increment or current-timestamp column asks for confirmation. No
            ' stores False and Yes stores True; a request for False is stored without a prompt.
            If _fieldtb.Type.ToLower.Contains("table") Then
                If _fieldinfo.ToLower.Contains("auto_increment") And value = True Then
                    If MsgBox("Are You Sure You Want To Add Field With Auto Increment ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        _includeadd = False
                    Else
                        _includeadd = value
                    End If
                ElseIf _fieldinfo.ToLower.Contains("current_timestamp") And value = True Then
                    If MsgBox("Are You Sure You Want To Add Field With Auto Update With Current Time Stamp ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        _includeadd = False
                    Else
                        _includeadd = value
                    End If
                Else
                    _includeadd = value
                End If
            Else
                MsgBox("Cannot Add Or Edit Database View And Custom View ")
                _includeadd = False
            End If

        End Set

    End Property
    <ComponentModel.Category("01. Add Page")>
    <ComponentModel.Description("Default Value")>
    Public Property EditPage() As Boolean
        Get
            Return _includeedit
        End Get
        Set(ByVal value As Boolean)
            ' Same rules as AddPage, applied to the edit-page flag with edit wording in the
            ' prompts.
            If _fieldtb.Type.ToLower.Contains("table") Then
                If _fieldinfo.ToLower.Contains("auto_increment") And value = True Then
                    If MsgBox("Are You Sure You Want To Edit Field With Auto Increment ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        _includeedit = False
                    Else
                        _includeedit = value
                    End If
                ElseIf _fieldinfo.ToLower.Contains("current_timestamp") And value = True Then
                    If MsgBox("Are You Sure You Want To Edit Field With Auto Update With Current Time Stamp ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        _includeedit = False
                    Else
                        _includeedit = value
                    End If
                Else
                    _includeedit = value
                End If
            Else
                MsgBox("Cannot Add Or Edit Database View And Custom View ")
                _includeedit = False
            End If

        End Set
    End Property
    <ComponentModel.Description("Default Value")>
    <ComponentModel.Category("05. Control Properties")>
    Public Property Disabled() As Boolean
        Get
            Return _disabled
        End Get
        Set(ByVal value As Boolean)
            _disabled = value
        End Set
    End Property
    <ComponentModel.Description("Default Value")>
    <ComponentModel.Category("05. Control Properties")>
    Public Property Read_Only() As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property
    <ComponentModel.Description("Check if a record exited on the database table before inserting.")>
    <ComponentModel.Category("05. Control Properties")>
    Public Property UseHtmlEditor() As Boolean
        Get
            Return _userhtmleditor
        End Get
        Set(ByVal value As Boolean)
            If value Then
                ' Turning the editor on fills the shared htmlbindfield template, replacing
                ' "__fieldname" with this field's name; a field "body" puts "body" wherever the
                ' marker stood. This runs before the flag is stored.
                Dim bindingcode As String = FormHome.CodeViews("htmlbindfield")
                bindingcode = bindingcode.Replace("__fieldname", Me.FieldName)
                ' Only the currently active list and view fields on FormHome are changed, and only
                ' when their display type is not already Custom, so existing custom code is kept.
                ' Turning the editor off changes neither of them.
                If FormHome.ActActionListField.ListTagProperty.DisplayType <> "Custom" Then
                    FormHome.ActActionListField.ListTagProperty.DisplayType = "Custom"
                    FormHome.ActActionListField.ListTagProperty.CustomCode = bindingcode
                End If
                If FormHome.ActActionViewField.ViewTagProperty.DisplayType <> "Custom" Then
                    FormHome.ActActionViewField.ViewTagProperty.DisplayType = "Custom"
                    FormHome.ActActionViewField.ViewTagProperty.CustomCode = bindingcode
                End If

            End If
            _userhtmleditor = value
        End Set
    End Property
    <ComponentModel.Description("Data Source of the control Type")>
    <ComponentModel.Category("05. Control Properties")>
    <ComponentModel.Browsable(True)>
    <ComponentModel.Bindable(True)>
    Public Property DataSource() As String
        Get
            Return _datasource
        End Get
        Set(ByVal value As String)
            _datasource = value
        End Set
    End Property
    <ComponentModel.Description("Data Type")>
    <ComponentModel.Category("03. List Page")>
    Public Property PasswordConfirmation() As Boolean
        Get
            Return _includepasswordconfirm
        End Get
        Set(ByVal value As Boolean)
            _includepasswordconfirm = value
        End Set
    End Property
    Public Property HelpBlock() As String
        Get
            Return _helpblock
        End Get
        Set(value As String)
            _helpblock = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by the validation trim flag, which starts True, so new fields trim input unless this
    ''' is switched off.
    ''' </summary>
    Public Property Trim() As Boolean
        Get
            Return _validationtrim
        End Get
        Set(value As Boolean)
            _validationtrim = value
        End Set
    End Property


End Class
