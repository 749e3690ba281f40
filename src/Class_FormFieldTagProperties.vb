' Four Serializable property-grid adapters are defined here, one each for the select, file-upload,
' radio and checkbox kinds of form field. Each wraps the ActionFormField passed to its
' constructor, and most of its properties read and write that field directly, so a grid edit
' changes the shared field object rather than a copy. Other properties are auto-properties or
' private fields that keep their state in the adapter itself. The attributes only decide how the
' grid groups, labels and edits each property. Two setters do more than store a value: the upload
' extension setter rewrites matching list and view page fields, and the checkbox DisplayAs setter
' calls FormHome.SetFieldTagProperties.
Imports System.ComponentModel

<Serializable()> _
Public Class FormTagSelectProperties
    ''' <summary>
    ''' The wrapped field that every pass-through property dereferences; constructing with Nothing
    ''' makes each of those getters and setters throw NullReferenceException.
    ''' </summary>
    Private Parent As ActionFormField

    Public Sub New(ByVal _parent As ActionFormField)
        Parent = _parent
    End Sub

    ''' <summary>
    ''' The value is edited through CustomPropertyEditor and stored only as the string
    ''' Parent.DataSource, which the radio and checkbox adapters map onto as well.
    ''' </summary>
    <Description("Set Datasource For The Control"), _
    Category("1. Control Properties"), _
    Editor(GetType(CustomPropertyEditor), _
    GetType(System.Drawing.Design.UITypeEditor))>
    Public Property OptionListDataSource() As String
        Get
            Return Parent.DataSource
        End Get
        Set(ByVal value As String)
            Parent.DataSource = value
        End Set
    End Property

    <Category("2. Validation")> _
    Public Property Required() As Boolean
        Get
            Return Parent.Required
        End Get
        Set(ByVal value As Boolean)
            Parent.Required = value
        End Set
    End Property

    <Description("Set Descriptive Message About The Field Data"), _
    Category("1. Control Properties")> _
    Public Property HelpBlock() As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(ByVal value As String)
            Parent.HelpBlock = value
        End Set
    End Property

    ''' <summary>
    ''' The grid name differs from the field member it maps to, FieldsetTitle, so searches for that
    ''' member lead here and to the same property in the other three adapters.
    ''' </summary>
    <Description("Set Control In Field Set Group With The Title"), _
        Category("1. Control Properties")> _
    Public Property StartWithFieldSetTitle() As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(ByVal value As String)
            Parent.FieldsetTitle = value
        End Set
    End Property

    ''' <summary>
    ''' With no Category attribute the grid lists this under its default group, and the choices it
    ''' offers come from the GridColumnList converter.
    ''' </summary>
    <Description("Field Width")> _
   <TypeConverter(GetType(GridColumnList))> _
    Public Property FieldWidth() As String
        Get
            Return Parent.FieldWidth
        End Get
        Set(ByVal value As String)
            Parent.FieldWidth = value
        End Set
    End Property

    <Editor(GetType(IconPickerEditor), _
   GetType(System.Drawing.Design.UITypeEditor))> _
    <Description("Icon To Use For The Control"), _
    Category("1. Control Properties")> _
    Public Property Inputicon() As String
        Get
            Return Parent.InputIcon
        End Get
        Set(ByVal value As String)
            Parent.InputIcon = value
        End Set
    End Property

    ''' <summary>
    ''' Stored on Parent.DefaultValue, which is the same member the radio adapter's
    ''' DefaultCheckedValue and the checkbox adapter's OptionValue use.
    ''' </summary>
    <Description("Initial Value For The Control. You can bind ActiveUser data to the form field"), _
        Category("1. Control Properties")> _
    Public Property DefaultValue() As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(ByVal value As String)
            Parent.DefaultValue = value
        End Set
    End Property

    <Description("Disabled Control"), _
   Category("1. Control Properties")> _
    Public Property Disabled() As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(ByVal value As Boolean)
            Parent.Disabled = value
        End Set
    End Property

    <Description("Field Header Title | Labels"), _
    Category("1. Control Properties")> _
    Public Property DisplayLabel() As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(ByVal value As String)
            Parent.DisplayLabel = value
        End Set
    End Property

    <Description("Placeholder Text For The Control"), _
        Category("1. Control Properties")> _
    Public Property Placeholder() As String
        Get
            Return Parent.Placeholder
        End Get
        Set(ByVal value As String)
            Parent.Placeholder = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the pass-through properties above, this one and the next two are auto-properties held
    ''' in the adapter, so they are not written to the ActionFormField; MaxSelect starts at -1.
    ''' </summary>
    <Description("Placeholder Text For The Control"), _
    Category("1. Control Properties")> _
    Public Property MultiSelect() As Boolean = False

    <Description("Placeholder Text For The Control"), _
   Category("1. Control Properties")> _
    Public Property MaxSelect() As Integer = -1

    <Description("Placeholder Text For The Control"), _
   Category("1. Control Properties")> _
    Public Property UseCustomSelect() As Boolean = False

    ''' <summary>
    ''' Pass-through to Parent.CheckDuplicate; the adapter does no duplicate checking itself.
    ''' </summary>
    <Description("Check If a Record with Same Field Value Already Exit in The Database Table Before Adding or Updating"), _
       Category("2. Validation")> _
    Public Property CheckDuplicate() As Boolean
        Get
            Return Parent.CheckDuplicate
        End Get
        Set(ByVal value As Boolean)
            Parent.CheckDuplicate = value
        End Set
    End Property

End Class

''' <summary>
''' The upload adapter mixes pass-through properties with its own defaults, such as one file of up
''' to 3 MB saved under uploads/files/ with a RandomString name, all kept in this object.
''' </summary>
<Serializable()> _
Public Class FormTagFileProperties
    ''' <summary>
    ''' Backing fields that start False; only _multiple is read or written by a property shown here.
    ''' </summary>
    Dim _multiple, _overwriteifexited As Boolean
    Dim _maxfilefilesize As String = ""
    ''' <summary>
    ''' Starts at 800; no property here exposes or changes it.
    ''' </summary>
    Dim _resizeimagedimesion As Integer = 800
    ''' <summary>
    ''' Field initializers run before the constructor body, so FormHome.FileUploadExtensionList must
    ''' already hold at least one entry when an adapter is created, or GetValue(0) throws.
    ''' </summary>
    Dim _filefilters As String = FormHome.FileUploadExtensionList.GetValue(0)
    Dim Parent As ActionFormField

    Public Sub New(ByVal _parent As ActionFormField)
        Parent = _parent
    End Sub

    <Description("Field Header Title | Labels"), _
    Category("01. Control Properties")> _
    Public Property DisplayLabel() As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(ByVal value As String)
            Parent.DisplayLabel = value
        End Set
    End Property

    <Description("Disabled Control"), _
        Category("01. Control Properties")> _
    Public Property Disabled() As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(ByVal value As Boolean)
            Parent.Disabled = value
        End Set
    End Property

    <Description("Set Descriptive Message About The Field Data"), _
    Category("01. Control Properties")> _
    Public Property HelpBlock() As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(ByVal value As String)
            Parent.HelpBlock = value
        End Set
    End Property

    <Description("Set Control In Field Set Group With The Title"), _
       Category("01. Control Properties")> _
    Public Property StartWithFieldSetTitle() As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(ByVal value As String)
            Parent.FieldsetTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Clearing Multiple forces MaxNumberOfFiles to 1, but setting it again does not restore the
    ''' earlier count: with MaxNumberOfFiles at 5, Multiple False gives 1, and a later Multiple True
    ''' still leaves 1.
    ''' </summary>
    <Description("Allow Multiple Upload at a Time"), _
    Category("01. Control Properties"), _
    DisplayName("Multiple")> _
    Public Property Multiple() As Boolean
        Get
            Return _multiple
        End Get
        Set(ByVal value As Boolean)
            ' The flag is stored before MaxNumberOfFiles is adjusted, and turning it on never
            ' changes the file count.
            _multiple = value
            If Not value Then
                MaxNumberOfFiles = 1
            End If
        End Set
    End Property

    <Description("Enable Drag And Drop"), _
    Category("01. Control Properties"), _
    DisplayName("Enable DragAndDrop")> _
    Public Property DragAndDrop As Boolean = True

    <Description("Drag And Drop Message"), _
    Category("01. Control Properties"), _
    DisplayName("DragAndDropMsg")> _
    Public Property DragAndDropMsg As String = "Drop files here to upload"

    ''' <summary>
    ''' Starts as "upload-control"; the WrapperClassListConverter supplies the choices offered in
    ''' the grid.
    ''' </summary>
    <Description("CSS Classes that control the display of the upload control"), _
     TypeConverter(GetType(WrapperClassListConverter)), _
     Category("01. Control Properties")> _
    Public Property ControlClass() As String = "upload-control"
    ''' <summary>
    ''' Has no attributes of its own, so it appears under the grid's default group, unlike the
    ''' Required properties of the other adapters.
    ''' </summary>
    Public Property Required() As Boolean
        Get
            Return Parent.Required
        End Get
        Set(ByVal value As Boolean)
            Parent.Required = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored string unchanged, while the setter also rewrites how this
    ''' field is shown on the table's list and view pages.
    ''' </summary>
    <TypeConverter(GetType(FileUploadExtentionList)), _
     Category("02. Validation"), _
    Description("Allow files with specified extension")> _
    Public Property AllowedFileExtentions() As String
        Get
            Return _filefilters
        End Get
        Set(ByVal value As String)
            ' Stored before any page is touched, so the new value stays even when the page update
            ' below fails; a Nothing value keeps the value too, then throws at ToLower and is
            ' caught.
            _filefilters = value

            ' Any exception, for example from a missing FieldTable, is swallowed by the empty
            ' Catch, so pages updated before the failure keep their changes and the rest stay as
            ' they were.
            Try
                ' Both the list entry at index 1 and value are lowercased, so a value with
                ' capitals still matches. A match sets this field's column on every list and view
                ' page to display as "Image". Any other value resets the display type to the first
                ' ViewTagList entry and the link to LinkActionTypeList(3).
                If FormHome.FileUploadExtensionList.GetValue(1).ToString.ToLower.Contains(value.ToLower) Then
                    ' Each list or view page is matched to this field by FieldName. A page without
                    ' such a field makes FirstOrDefault return Nothing, and that page is
                    ' skipped.
                    Parent.FieldTable.ActionPages.ForEach(Sub(p)
                                                              ' Only pages typed "list" or "view" are touched;
                                                              ' each lookup uses the first field with a matching
                                                              ' FieldName, so a page with duplicate names updates
                                                              ' only one of them.
                                                              If p.Type = "list" Then
                                                                  Dim fld = (p.ListFields.FirstOrDefault(Function(f) f.FieldName = Parent.FieldName))
                                                                  If fld IsNot Nothing Then fld.ListTagProperty.DisplayType = "Image"
                                                              End If

                                                              If p.Type = "view" Then
                                                                  Dim fld = (p.ViewFields.FirstOrDefault(Function(f) f.FieldName = Parent.FieldName))
                                                                  If fld IsNot Nothing Then fld.ViewTagProperty.DisplayType = "Image"
                                                              End If

                                                          End Sub)
                Else
                    ' In the non-image case the display type is reset first and then the link in a
                    ' second pass, so each page is visited twice; the image branch above leaves
                    ' links alone.
                    Parent.FieldTable.ActionPages.ForEach(Sub(p)
                                                              If p.Type = "list" Then
                                                                  Dim fld = (p.ListFields.FirstOrDefault(Function(f) f.FieldName = Parent.FieldName))
                                                                  If fld IsNot Nothing Then fld.ListTagProperty.DisplayType = FormHome.ViewTagList(0)
                                                              End If

                                                              If p.Type = "view" Then
                                                                  Dim fld = (p.ViewFields.FirstOrDefault(Function(f) f.FieldName = Parent.FieldName))
                                                                  If fld IsNot Nothing Then fld.ViewTagProperty.DisplayType = FormHome.ViewTagList(0)
                                                              End If

                                                          End Sub)
                    ' Every list and view field of this column gets the fourth LinkActionTypeList
                    ' entry as its link, replacing any link that was set earlier.
                    Parent.FieldTable.ActionPages.ForEach(Sub(p)
                                                              If p.Type = "list" Then
                                                                  Dim fld = (p.ListFields.FirstOrDefault(Function(f) f.FieldName = Parent.FieldName))
                                                                  If fld IsNot Nothing Then fld.ListTagProperty.PageLink = FormHome.LinkActionTypeList(3)
                                                              End If

                                                              If p.Type = "view" Then
                                                                  Dim fld = (p.ViewFields.FirstOrDefault(Function(f) f.FieldName = Parent.FieldName))
                                                                  If fld IsNot Nothing Then fld.ViewTagProperty.PageLink = FormHome.LinkActionTypeList(3)
                                                              End If
                                                          End Sub)
                End If

            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 1, which agrees with Multiple starting False; only the Multiple setter changes
    ''' it from inside this class.
    ''' </summary>
    <Category("02. Validation"), _
     Description("Maximum Number of Files to Upload at a Go")> _
    Public Property MaxNumberOfFiles() As Integer = 1

    ''' <summary>
    ''' A Single in megabytes, as its DisplayName says, defaulting to 3.
    ''' </summary>
    <DisplayName("Max File Size In MB"), _
       Description("Maximum File size In [MB]"), _
        Category("02. Validation")> _
    Public Property MaxFileSize As Single = 3

    ''' <summary>
    ''' The relative folder path defaults to "uploads/files/", and UploadFileDirectoryList supplies
    ''' the offered choices.
    ''' </summary>
    <Description("Upload Directory Relative Application Root Directory"), _
        TypeConverter(GetType(UploadFileDirectoryList)), _
    Category("01. Control Properties")> _
    Public Property UploadDirectory() As String = "uploads/files/"

    ''' <summary>
    ''' Defaults to "RandomString"; the naming choices come from UploadFileNameFormatList.
    ''' </summary>
    <Description("How to save the File with a format Name"), _
        TypeConverter(GetType(UploadFileNameFormatList)), _
        Category("01. Control Properties")> _
    Public Property FileNameFormat() As String = "RandomString"

    <Description("Save Full Path or The Relative Path of The Uploaded File"), _
        Category("01. Control Properties")> _
    Public Property ReturnFullPath As Boolean = True

    ''' <summary>
    ''' Has no initializer, so it is Nothing until set.
    ''' </summary>
    <Description("Prefix File Name With a Value"), _
        Category("01. Control Properties")> _
    Public Property FileNamePrefix() As String

End Class

''' <summary>
''' The radio adapter follows the select adapter's pattern, adding its own DisplayAs and exposing
''' the field's label and default value under different names.
''' </summary>
<Serializable()> _
Public Class FormTagRadioProperties
    Private Parent As ActionFormField

    Public Sub New(ByVal _parent As ActionFormField)
        Parent = _parent
    End Sub

    <Description("Set Datasource For The Control"), _
    Category("1. Control Properties"), _
    Editor(GetType(CustomPropertyEditor), _
    GetType(System.Drawing.Design.UITypeEditor))>
    Public Property OptionListDataSource() As String
        Get
            Return Parent.DataSource
        End Get
        Set(ByVal value As String)
            Parent.DataSource = value
        End Set
    End Property

    <Category("2. Validation")> _
    Public Property Required() As Boolean
        Get
            Return Parent.Required
        End Get
        Set(ByVal value As Boolean)
            Parent.Required = value
        End Set
    End Property

    ''' <summary>
    ''' Held here with a default of "Normal"; unlike the checkbox adapter's DisplayAs, setting it
    ''' triggers no refresh through FormHome.
    ''' </summary>
    <Description("Set Descriptive Message About The Field Data"), _
        Category("1. Control Properties"), _
           TypeConverter(GetType(CheckboxDisplayStyleList))> _
    Public Property DisplayAs() As String = "Normal"

    <Description("Set Descriptive Message About The Field Data"), _
        Category("1. Control Properties")> _
    Public Property HelpBlock() As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(ByVal value As String)
            Parent.HelpBlock = value
        End Set
    End Property

    <Description("Set Control In Field Set Group With The Title"), _
        Category("1. Control Properties")> _
    Public Property StartWithFieldSetTitle() As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(ByVal value As String)
            Parent.FieldsetTitle = value
        End Set
    End Property

    <Description("Disabled Control"), _
   Category("1. Control Properties")> _
    Public Property Disabled() As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(ByVal value As Boolean)
            Parent.Disabled = value
        End Set
    End Property

    ''' <summary>
    ''' Maps to Parent.DisplayLabel even though the select and file adapters name the same value
    ''' DisplayLabel.
    ''' </summary>
    <Description("Field Header Title | Labels"), _
     Category("1. Control Properties")> _
    Public Property DisplayTitle() As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(ByVal value As String)
            Parent.DisplayLabel = value
        End Set
    End Property

    ''' <summary>
    ''' Maps to Parent.DefaultValue, so the value entered here becomes the field's general default
    ''' value.
    ''' </summary>
    <Description("Default Checked Option Value"), _
     Category("1. Control Properties")> _
    Public Property DefaultCheckedValue() As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(ByVal value As String)
            Parent.DefaultValue = value
        End Set
    End Property

    <Description("Field Width")> _
     <TypeConverter(GetType(GridColumnList))> _
    Public Property FieldWidth() As String
        Get
            Return Parent.FieldWidth
        End Get
        Set(ByVal value As String)
            Parent.FieldWidth = value
        End Set
    End Property

End Class

''' <summary>
''' The checkbox adapter covers a single checkbox as well as an option list, keeping the checked and
''' unchecked labels and values, the display style and the checked flag in itself.
''' </summary>
<Serializable()> _
Public Class FormTagCheckboxProperties
    ''' <summary>
    ''' Local state for Checked and DisplayAs; neither is written to the ActionFormField.
    ''' </summary>
    Dim _checked As Boolean = False
    Private Parent As ActionFormField
    Dim _displayas As String = "Normal"
    Public Sub New(ByVal _parent As ActionFormField)
        Parent = _parent
    End Sub

#Region "Options Related Property"

    <Description("Set Datasource For The Control"), _
    Category("1. Control Properties"), _
    Editor(GetType(CustomPropertyEditor), GetType(System.Drawing.Design.UITypeEditor)), _
    Browsable(True)> _
    Public Property OptionListDataSource() As String
        Get
            Return Parent.DataSource
        End Get
        Set(ByVal value As String)
            Parent.DataSource = value
        End Set
    End Property

    <Category("2. Validation")> _
    Public Property Required() As Boolean
        Get
            Return Parent.Required
        End Get
        Set(ByVal value As Boolean)
            Parent.Required = value
        End Set
    End Property

    ''' <summary>
    ''' The count is kept in Parent.MaxLength as text: setting 5 stores "5" and reading "3" gives 3,
    ''' but MaxLength text that isn't a number makes CInt throw InvalidCastException in the getter.
    ''' </summary>
    <Category("2. Validation"), _
    Browsable(True)> _
    Public Property MaxSelect() As Integer
        Get
            Return CInt(Parent.MaxLength)
        End Get
        Set(ByVal value As Integer)
            Parent.MaxLength = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' The new style is stored before FormHome.SetFieldTagProperties is called, so that call
    ''' already sees it.
    ''' </summary>
    <Description("Set Descriptive Message About The Field Data"), _
        Category("1. Control Properties"), _
     TypeConverter(GetType(CheckboxDisplayStyleList))> _
    Public Property DisplayAs() As String
        Get
            Return _displayas
        End Get
        Set(ByVal value As String)
            _displayas = value
            FormHome.SetFieldTagProperties()
        End Set
    End Property

    ''' <summary>
    ''' This and the next three auto-properties hold their defaults ("True"/"true" and
    ''' "False"/"false") in the adapter, not on the field.
    ''' </summary>
    <Browsable(True)> _
    Public Property CheckedLabel As String = "True"

    <Browsable(True)> _
    Public Property CheckedValue As String = "true"

    <Browsable(True)> _
   Public Property UnCheckedLabel As String = "False"

    <Browsable(True)> _
    Public Property UnCheckedValue As String = "false"

    <Description("Set Descriptive Message About The Field Data"), _
    Category("1. Control Properties")> _
    Public Property HelpBlock() As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(ByVal value As String)
            Parent.HelpBlock = value
        End Set
    End Property

    <Description("Field Header Title | Labels"), _
        Category("1. Control Properties")> _
    Public Property StartWithFieldSetTitle() As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(ByVal value As String)
            Parent.FieldsetTitle = value
        End Set
    End Property

    <Description("Display Label"), _
        Category("1. Control Properties")> _
    Public Property DisplayTitle() As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(ByVal value As String)
            Parent.DisplayLabel = value
        End Set
    End Property

    <Browsable(True), _
    Description("Option Value (If Single)"), _
   Category("1. Control Properties")> _
    Public Property OptionValue() As String
        Get
            ' In Visual Basic, Nothing compares equal to "", so an unset or empty DefaultValue
            ' reads as "true"; the setter stores the raw value, so setting "" still reads back
            ' "true" while the field holds "".
            If Parent.DefaultValue = "" Then
                Return "true"
            Else
                Return Parent.DefaultValue
            End If
        End Get
        Set(ByVal value As String)
            Parent.DefaultValue = value
        End Set
    End Property

    <Browsable(True), _
   Description("Option Label (If Single)"), _
  Category("1. Control Properties")> _
    Public Property OptionLabel() As String
        Get
            ' Pass-through to Parent.OptionLabel, the single-option counterpart of OptionValue.
            Return Parent.OptionLabel
        End Get
        Set(ByVal value As String)
            Parent.OptionLabel = value
        End Set
    End Property

    ''' <summary>
    ''' The checked state lives only in this adapter; the setter may write OptionValue, and through
    ''' it Parent.DefaultValue, before storing the flag.
    ''' </summary>
    <Description("Set If The Control is Checked By Default When Single"), _
        Category("1. Control Properties")> _
    Public Property Checked() As Boolean
        Get
            Return _checked
        End Get
        Set(ByVal value As Boolean)
            If value = True And OptionValue = "" Then OptionValue = "true"
            _checked = value
        End Set
    End Property

    <Description("Disabled Control"), _
        Category("1. Control Properties")> _
    Public Property Disabled() As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(ByVal value As Boolean)
            Parent.Disabled = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other FieldWidth properties, this has no Category and takes its choices from
    ''' GridColumnList.
    ''' </summary>
    <Description("Field Width")> _
     <TypeConverter(GetType(GridColumnList))> _
    Public Property FieldWidth() As String
        Get
            Return Parent.FieldWidth
        End Get
        Set(ByVal value As String)
            Parent.FieldWidth = value
        End Set
    End Property

#End Region

End Class
