' Adapts one VueRad.ActionFormField for a property grid, with one class per kind of form control:
' text, number, other text types, date/time, hidden, password, textarea, and a field set only on
' the server. Each class keeps the field passed to its constructor as Parent, and its getters and
' setters read and write Parent's members. Grid edits therefore change the shared field object at
' once. The attributes decide what the grid shows: Category groups the properties, the "1." and
' "2." prefixes put those groups in order, TypeConverter supplies drop-down choices, and Editor
' opens a picker.
Imports System.ComponentModel

''' <summary>
''' Grid view of a plain text field. It covers the control type, length and pattern validation, an
''' autocomplete data source, and the usual display settings. It holds no state of its own, so any
''' number of instances over one field always agree.
''' </summary>
<Serializable()>
Public Class FormTagTextboxProperties
    ''' <summary>
    ''' Every property goes through this reference. The constructor does not check it, so a wrapper
    ''' built with Nothing throws NullReferenceException on its first get or set. Because the class
    ''' is serializable, serializing the wrapper also serializes the field object it refers to.
    ''' </summary>
    Private Parent As VueRad.ActionFormField
    Sub New(_parent As VueRad.ActionFormField)
        Parent = _parent
    End Sub

    ''' <summary>
    ''' The converter supplies the drop-down choices, and the chosen string is written straight to
    ''' Parent. Every wrapper class here except NoneProperties and FormTagTexareaProperties shows
    ''' this same setting, so the type can be changed from whichever of those wrappers is displayed.
    ''' </summary>
    <TypeConverter(GetType(VueRad.TextboxTypeList))>
    <Category("1. Control Properties")>
    <Description("TextBox Control Type")>
    Public Property TextboxType As String
        Get
            Return Parent.TextboxType
        End Get
        Set(v As String)
            Parent.TextboxType = v
        End Set
    End Property

    ''' <summary>
    ''' Sets the Required flag on the shared field. Other wrappers over the same field show the
    ''' change at once because they read the same member.
    ''' </summary>
    <Category("2. Validation")>
    Public Property Required As Boolean
        Get
            Return Parent.Required
        End Get
        Set(v As Boolean)
            Parent.Required = v
        End Set
    End Property

    ''' <summary>
    ''' The choices come from VueRad.ValidationTypeList. The value is stored as a plain string on
    ''' Parent and is not checked here.
    ''' </summary>
    <TypeConverter(GetType(VueRad.ValidationTypeList))>
    <Category("2. Validation")>
    Public Property ValidationType As String
        Get
            Return Parent.ValidationType
        End Get
        Set(v As String)
            Parent.ValidationType = v
        End Set
    End Property

    ''' <summary>
    ''' The length is held as a string, so text that is not a number, or a minimum larger than
    ''' MaxLength, is passed to Parent unchanged.
    ''' </summary>
    <Category("2. Validation")>
    Public Property MinLength As String
        Get
            Return Parent.MinLength
        End Get
        Set(v As String)
            Parent.MinLength = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property MaxLength As String
        Get
            Return Parent.MaxLength
        End Get
        Set(v As String)
            Parent.MaxLength = v
        End Set
    End Property

    ''' <summary>
    ''' The pattern is stored as entered. Nothing here checks that it is a valid regular expression.
    ''' </summary>
    <Category("2. Validation")>
    Public Property RegExp As String
        Get
            Return Parent.RegExp
        End Get
        Set(v As String)
            Parent.RegExp = v
        End Set
    End Property

    ''' <summary>
    ''' The grid shows this under a different name from the member it maps to: it reads and writes
    ''' Parent.DataSource. The value is chosen through VueRad.CustomPropertyEditor.
    ''' </summary>
    <Category("1. Control Properties")>
    <Editor(GetType(VueRad.CustomPropertyEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Set Auto Suggest Datasource For The Control")>
    Public Property AutoCompleteDataSource As String
        Get
            Return Parent.DataSource
        End Get
        Set(v As String)
            Parent.DataSource = v
        End Set
    End Property

    ''' <summary>
    ''' The converter offers ready-made values, such as ActiveUser data, as well as free text. The
    ''' result is a string on Parent.DefaultValue.
    ''' </summary>
    <Category("1. Control Properties")>
    <TypeConverter(GetType(VueRad.FormControlDefaultValueBind))>
    <Description("Initial Value For The Control. You can bind ActiveUser data to the form field")>
    Public Property DefaultValue As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(v As String)
            Parent.DefaultValue = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Descriptive Message About The Field Data")>
    Public Property HelpBlock As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(v As String)
            Parent.HelpBlock = v
        End Set
    End Property

    ''' <summary>
    ''' Disabled and Read_Only are separate flags on Parent. Nothing here stops both being True
    ''' together.
    ''' </summary>
    <Category("1. Control Properties")>
    <Description("Disabled Control")>
    Public Property Disabled As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(v As Boolean)
            Parent.Disabled = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Makes The Control Read Only")>
    Public Property Read_Only As Boolean
        Get
            Return Parent.Read_Only
        End Get
        Set(v As Boolean)
            Parent.Read_Only = v
        End Set
    End Property

    ''' <summary>
    ''' There is no Category attribute, so the property grid lists this under its default Misc group
    ''' instead of the numbered groups. The choices come from VueRad.GridColumnList.
    ''' </summary>
    <TypeConverter(GetType(VueRad.GridColumnList))>
    <Description("Field Width")>
    Public Property FieldWidth As String
        Get
            Return Parent.FieldWidth
        End Get
        Set(v As String)
            Parent.FieldWidth = v
        End Set
    End Property

    ''' <summary>
    ''' The icon is chosen through VueRad.IconPickerEditor, and the picked string is stored in
    ''' Parent.InputIcon.
    ''' </summary>
    <Category("1. Control Properties")>
    <Editor(GetType(VueRad.IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Icon To Use For The Control")>
    Public Property Inputicon As String
        Get
            Return Parent.InputIcon
        End Get
        Set(v As String)
            Parent.InputIcon = v
        End Set
    End Property

    ''' <summary>
    ''' The grid name differs from the stored one: this reads and writes Parent.FieldsetTitle.
    ''' </summary>
    <Category("1. Control Properties")>
    <Description("Set Control In Field Set Group With The Title")>
    Public Property StartWithFieldSetTitle As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(v As String)
            Parent.FieldsetTitle = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Field Header Title | Labels")>
    Public Property DisplayLabel As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(v As String)
            Parent.DisplayLabel = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Placeholder Text For The Control")>
    Public Property Placeholder As String
        Get
            Return Parent.Placeholder
        End Get
        Set(v As String)
            Parent.Placeholder = v
        End Set
    End Property

    ''' <summary>
    ''' This only sets the flag on Parent. No duplicate check is run here.
    ''' </summary>
    <Category("2. Validation")>
    <Description("Check If a Record with Same Field Value Already Exit in The Database Table Before Adding or Updating")>
    Public Property CheckDuplicate As Boolean
        Get
            Return Parent.CheckDuplicate
        End Get
        Set(v As Boolean)
            Parent.CheckDuplicate = v
        End Set
    End Property

End Class

''' <summary>
''' Grid view of a numeric field. In place of length limits it exposes minimum, maximum, step and
''' decimal places, and it has no autocomplete source. Like the text view, it keeps nothing but the
''' Parent reference.
''' </summary>
<Serializable()>
Public Class FormTagTextboxNumberProperties
    Private Parent As VueRad.ActionFormField
    Sub New(_parent As VueRad.ActionFormField)
        Parent = _parent
    End Sub

    <Category("1. Control Properties")>
    <TypeConverter(GetType(VueRad.TextboxTypeList))>
    <Description("TextBox Control Type")>
    Public Property TextboxType As String
        Get
            Return Parent.TextboxType
        End Get
        Set(v As String)
            Parent.TextboxType = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property Required As Boolean
        Get
            Return Parent.Required
        End Get
        Set(v As Boolean)
            Parent.Required = v
        End Set
    End Property

    ''' <summary>
    ''' The limits are strings, and nothing here checks them. A MinValue above MaxValue, or text
    ''' that is not a number, reaches Parent unchanged.
    ''' </summary>
    <Category("2. Validation")>
    Public Property MaxValue As String
        Get
            Return Parent.MaxValue
        End Get
        Set(v As String)
            Parent.MaxValue = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property MinValue As String
        Get
            Return Parent.MinValue
        End Get
        Set(v As String)
            Parent.MinValue = v
        End Set
    End Property

    ''' <summary>
    ''' The step is stored as a string on Parent without any check that it is numeric or positive.
    ''' </summary>
    <Category("2. Validation")>
    Public Property ValueStep As String
        Get
            Return Parent.ValueStep
        End Get
        Set(v As String)
            Parent.ValueStep = v
        End Set
    End Property

    ''' <summary>
    ''' This is the only Integer setting in this class. Negative numbers are not rejected here, and
    ''' the description gives 0 as "no decimals".
    ''' </summary>
    <Category("2. Validation")>
    <Description("Allowed Decimal Places. 0 Means No Decimal or Floating Point is Allowed")>
    Public Property DecimalPlaces As Integer
        Get
            Return Parent.DecimalPlaces
        End Get
        Set(v As Integer)
            Parent.DecimalPlaces = v
        End Set
    End Property

    ''' <summary>
    ''' Numeric fields can carry a pattern too. It is stored in the same Parent.RegExp member that
    ''' the text view uses.
    ''' </summary>
    <Category("2. Validation")>
    Public Property RegExp As String
        Get
            Return Parent.RegExp
        End Get
        Set(v As String)
            Parent.RegExp = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <TypeConverter(GetType(VueRad.FormControlDefaultValueBind))>
    <Description("Initial Value For The Control. You can bind ActiveUser data to the form field")>
    Public Property DefaultValue As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(v As String)
            Parent.DefaultValue = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Descriptive Message About The Field Data")>
    Public Property HelpBlock As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(v As String)
            Parent.HelpBlock = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Disabled Control")>
    Public Property Disabled As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(v As Boolean)
            Parent.Disabled = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Makes The Control Read Only")>
    Public Property Read_Only As Boolean
        Get
            Return Parent.Read_Only
        End Get
        Set(v As Boolean)
            Parent.Read_Only = v
        End Set
    End Property

    <TypeConverter(GetType(VueRad.GridColumnList))>
    <Description("Field Width")>
    Public Property FieldWidth As String
        Get
            Return Parent.FieldWidth
        End Get
        Set(v As String)
            Parent.FieldWidth = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Editor(GetType(VueRad.IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Icon To Use For The Control")>
    Public Property Inputicon As String
        Get
            Return Parent.InputIcon
        End Get
        Set(v As String)
            Parent.InputIcon = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Control In Field Set Group With The Title")>
    Public Property StartWithFieldSetTitle As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(v As String)
            Parent.FieldsetTitle = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Field Header Title | Labels")>
    Public Property DisplayLabel As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(v As String)
            Parent.DisplayLabel = v
        End Set
    End Property
    
    <Category("1. Control Properties")>
    <Description("Placeholder Text For The Control")>
    Public Property Placeholder As String
        Get
            Return Parent.Placeholder
        End Get
        Set(v As String)
            Parent.Placeholder = v
        End Set
    End Property

    <Category("2. Validation")>
    <Description("Check If a Record with Same Field Value Already Exit in The Database Table Before Adding or Updating")>
    Public Property CheckDuplicate As Boolean
        Get
            Return Parent.CheckDuplicate
        End Get
        Set(v As Boolean)
            Parent.CheckDuplicate = v
        End Set
    End Property

End Class

''' <summary>
''' Grid view for text box types that need no length, pattern or range settings. It is the text view
''' without those members and without the autocomplete source.
''' </summary>
<Serializable()>
Public Class FormTagTextboxOtherProperties
    Private Parent As VueRad.ActionFormField
    Sub New(_parent As VueRad.ActionFormField)
        Parent = _parent
    End Sub

    <TypeConverter(GetType(VueRad.TextboxTypeList))>
    <Category("1. Control Properties")>
    <Description("TextBox Control Type")>
    Public Property TextboxType As String
        Get
            Return Parent.TextboxType
        End Get
        Set(v As String)
            Parent.TextboxType = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property Required As Boolean
        Get
            Return Parent.Required
        End Get
        Set(v As Boolean)
            Parent.Required = v
        End Set
    End Property

    ''' <summary>
    ''' Uses the same converter as the text view, so the same ready-made values are offered.
    ''' </summary>
    <Category("1. Control Properties")>
    <TypeConverter(GetType(VueRad.FormControlDefaultValueBind))>
    <Description("Initial Value For The Control. You can bind ActiveUser data to the form field")>
    Public Property DefaultValue As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(v As String)
            Parent.DefaultValue = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Descriptive Message About The Field Data")>
    Public Property HelpBlock As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(v As String)
            Parent.HelpBlock = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Disabled Control")>
    Public Property Disabled As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(v As Boolean)
            Parent.Disabled = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Makes The Control Read Only")>
    Public Property Read_Only As Boolean
        Get
            Return Parent.Read_Only
        End Get
        Set(v As Boolean)
            Parent.Read_Only = v
        End Set
    End Property

    ''' <summary>
    ''' Like the other FieldWidth properties, this has no Category attribute and appears under the
    ''' grid's Misc group.
    ''' </summary>
    <TypeConverter(GetType(VueRad.GridColumnList))>
    <Description("Field Width")>
    Public Property FieldWidth As String
        Get
            Return Parent.FieldWidth
        End Get
        Set(v As String)
            Parent.FieldWidth = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Editor(GetType(VueRad.IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Icon To Use For The Control")>
    Public Property Inputicon As String
        Get
            Return Parent.InputIcon
        End Get
        Set(v As String)
            Parent.InputIcon = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Control In Field Set Group With The Title")>
    Public Property StartWithFieldSetTitle As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(v As String)
            Parent.FieldsetTitle = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Field Header Title | Labels")>
    Public Property DisplayLabel As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(v As String)
            Parent.DisplayLabel = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Placeholder Text For The Control")>
    Public Property Placeholder As String
        Get
            Return Parent.Placeholder
        End Get
        Set(v As String)
            Parent.Placeholder = v
        End Set
    End Property

    <Category("2. Validation")>
    <Description("Check If a Record with Same Field Value Already Exit in The Database Table Before Adding or Updating")>
    Public Property CheckDuplicate As Boolean
        Get
            Return Parent.CheckDuplicate
        End Get
        Set(v As Boolean)
            Parent.CheckDuplicate = v
        End Set
    End Property

End Class

''' <summary>
''' Grid view of a date or time field. It relabels three members of Parent with DisplayName and has
''' no DefaultValue converter, so the initial date is typed as free text.
''' </summary>
<Serializable()>
Public Class FormTagDateTimeProperties
    Private Parent As VueRad.ActionFormField
    Sub New(_parent As VueRad.ActionFormField)
        Parent = _parent
    End Sub

    <Category("1. Control Properties")>
    <TypeConverter(GetType(VueRad.TextboxTypeList))>
    <Description("TextBox Control Type")>
    Public Property TextboxType As String
        Get
            Return Parent.TextboxType
        End Get
        Set(v As String)
            Parent.TextboxType = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property Required As Boolean
        Get
            Return Parent.Required
        End Get
        Set(v As Boolean)
            Parent.Required = v
        End Set
    End Property

    ''' <summary>
    ''' The grid shows this as "Selected Date". It has no TypeConverter, so there is no drop-down,
    ''' unlike the text and number views.
    ''' </summary>
    <Category("1. Control Properties")>
    <DisplayName("Selected Date")>
    <Description("Initial Value For The Control. You can bind ActiveUser data to the form field")>
    Public Property DefaultValue As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(v As String)
            Parent.DefaultValue = v
        End Set
    End Property

    ''' <summary>
    ''' The minimum date is stored in Parent.MinLength, the same member the text view shows as a
    ''' length limit. For example, entering a date here and then showing the field with the text
    ''' view displays that date as MinLength.
    ''' </summary>
    <Category("2. Validation")>
    <DisplayName("Min Date|Time")>
    Public Property MinLength As String
        Get
            Return Parent.MinLength
        End Get
        Set(v As String)
            Parent.MinLength = v
        End Set
    End Property

    ''' <summary>
    ''' The maximum date is stored in Parent.MaxLength, so it shares that member with the length
    ''' limit of the text and textarea views.
    ''' </summary>
    <Category("2. Validation")>
    <DisplayName("Max Date|Time")>
    Public Property MaxLength As String
        Get
            Return Parent.MaxLength
        End Get
        Set(v As String)
            Parent.MaxLength = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Descriptive Message About The Field Data")>
    Public Property HelpBlock As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(v As String)
            Parent.HelpBlock = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Disabled Control")>
    Public Property Disabled As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(v As Boolean)
            Parent.Disabled = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Makes The Control Read Only")>
    Public Property Read_Only As Boolean
        Get
            Return Parent.Read_Only
        End Get
        Set(v As Boolean)
            Parent.Read_Only = v
        End Set
    End Property

    ''' <summary>
    ''' There is no Category attribute, so the grid places this under Misc.
    ''' </summary>
    <TypeConverter(GetType(VueRad.GridColumnList))>
    <Description("Field Width")>
    Public Property FieldWidth As String
        Get
            Return Parent.FieldWidth
        End Get
        Set(v As String)
            Parent.FieldWidth = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Editor(GetType(VueRad.IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Icon To Use For The Control")>
    Public Property Inputicon As String
        Get
            Return Parent.InputIcon
        End Get
        Set(v As String)
            Parent.InputIcon = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Control In Field Set Group With The Title")>
    Public Property StartWithFieldSetTitle As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(v As String)
            Parent.FieldsetTitle = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Field Header Title | Labels")>
    Public Property DisplayLabel As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(v As String)
            Parent.DisplayLabel = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Placeholder Text For The Control")>
    Public Property Placeholder As String
        Get
            Return Parent.Placeholder
        End Get
        Set(v As String)
            Parent.Placeholder = v
        End Set
    End Property

End Class

''' <summary>
''' Grid view of a hidden field. It offers only the type, the initial value, Required and
''' CheckDuplicate, because a hidden field has no label, icon or layout settings to edit.
''' </summary>
<Serializable()>
Public Class FormTagTextboxHiddenProperties
    Private Parent As VueRad.ActionFormField
    Sub New(_parent As VueRad.ActionFormField)
        Parent = _parent
    End Sub

    <Category("1. Control Properties")>
    <TypeConverter(GetType(VueRad.TextboxTypeList))>
    <Description("TextBox Control Type")>
    Public Property TextboxType As String
        Get
            Return Parent.TextboxType
        End Get
        Set(v As String)
            Parent.TextboxType = v
        End Set
    End Property

    ''' <summary>
    ''' With no visible control, the initial value set here, or a bound ActiveUser value, is what
    ''' the field holds unless other code changes it.
    ''' </summary>
    <Category("1. Control Properties")>
    <TypeConverter(GetType(VueRad.FormControlDefaultValueBind))>
    <Description("Initial Value For The Control. You can bind ActiveUser data to the form field")>
    Public Property DefaultValue As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(v As String)
            Parent.DefaultValue = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property Required As Boolean
        Get
            Return Parent.Required
        End Get
        Set(v As Boolean)
            Parent.Required = v
        End Set
    End Property

    <Category("2. Validation")>
    <Description("Check If a Record with Same Field Value Already Exit in The Database Table Before Adding or Updating")>
    Public Property CheckDuplicate As Boolean
        Get
            Return Parent.CheckDuplicate
        End Get
        Set(v As Boolean)
            Parent.CheckDuplicate = v
        End Set
    End Property

End Class

''' <summary>
''' The one-member view for a field set only on the server. It exposes just the default value.
''' </summary>
<Serializable()>
Public Class NoneProperties
    Private Parent As VueRad.ActionFormField
    Sub New(_parent As VueRad.ActionFormField)
        Parent = _parent
    End Sub
    ''' <summary>
    ''' The choices come from VueRad.AppLicationFunctionList instead of FormControlDefaultValueBind.
    ''' The chosen string is still stored in the same Parent.DefaultValue used by every other view.
    ''' </summary>
    <DisplayName("Default Value")>
    <Description("Set Default Field Value at The Server Side")>
    <TypeConverter(GetType(VueRad.AppLicationFunctionList))>
    Public Property DefaultValue As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(v As String)
            Parent.DefaultValue = v
        End Set
    End Property
End Class

''' <summary>
''' Grid view of a password field. Most members forward to Parent, but the strength-meter flag and
''' the hashing choice are ordinary auto-properties stored in this wrapper object.
''' </summary>
<Serializable()>
Public Class FormTagTextboxPasswordProperties
    Private Parent As VueRad.ActionFormField
    Sub New(_parent As VueRad.ActionFormField)
        Parent = _parent
    End Sub

    <Category("1. Control Properties")>
    <TypeConverter(GetType(VueRad.TextboxTypeList))>
    <Description("TextBox Control Type")>
    Public Property TextboxType As String
        Get
            Return Parent.TextboxType
        End Get
        Set(v As String)
            Parent.TextboxType = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property Required As Boolean
        Get
            Return Parent.Required
        End Get
        Set(v As Boolean)
            Parent.Required = v
        End Set
    End Property

    ''' <summary>
    ''' This is stored on the wrapper, not on Parent, and Browsable(False) hides it from the grid. A
    ''' new wrapper built for the same field starts again at True.
    ''' </summary>
    <Category("2. Validation")>
    <Browsable(False)>
    Public Property UsePasswordStrengthMetre As Boolean = True

    ''' <summary>
    ''' This is also stored only on the wrapper, with "PHP_Default" as its starting value. Unlike
    ''' the forwarded members, a choice made here is not seen by another wrapper over the same
    ''' field, and a new wrapper starts again from the default.
    ''' </summary>
    <Category("2. Validation")>
    <TypeConverter(GetType(VueRad.PasswordHaslist))>
    <Description("The algorithm used in hashing of the password. Please USE the PHP_Default as is more secured than any other.")>
    Public Property PasswordHashing As String = "PHP_Default"

    <TypeConverter(GetType(VueRad.GridColumnList))>
    <Description("Field Width")>
    Public Property FieldWidth As String
        Get
            Return Parent.FieldWidth
        End Get
        Set(v As String)
            Parent.FieldWidth = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Editor(GetType(VueRad.IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Icon To Use For The Control")>
    Public Property Inputicon As String
        Get
            Return Parent.InputIcon
        End Get
        Set(v As String)
            Parent.InputIcon = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Control In Field Set Group With The Title")>
    Public Property StartWithFieldSetTitle As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(v As String)
            Parent.FieldsetTitle = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Descriptive Message About The Field Data")>
    Public Property HelpBlock As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(v As String)
            Parent.HelpBlock = v
        End Set
    End Property

    ''' <summary>
    ''' Sets the PasswordConfirmation flag on Parent. The grid shows the description "Confirm
    ''' Pssword".
    ''' </summary>
    <Category("2. Validation")>
    <Description("Confirm Pssword")>
    Public Property PasswordConfirmation As Boolean
        Get
            Return Parent.PasswordConfirmation
        End Get
        Set(v As Boolean)
            Parent.PasswordConfirmation = v
        End Set
    End Property

    ''' <summary>
    ''' There is no TypeConverter here, so the initial value is typed as plain text and no
    ''' ActiveUser values are offered.
    ''' </summary>
    <Category("1. Control Properties")>
    <Description("Initial Value For The Control. You can bind ActiveUser data to the form field")>
    Public Property DefaultValue As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(v As String)
            Parent.DefaultValue = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Disabled Control")>
    Public Property Disabled As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(v As Boolean)
            Parent.Disabled = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Makes The Control Read Only")>
    Public Property Read_Only As Boolean
        Get
            Return Parent.Read_Only
        End Get
        Set(v As Boolean)
            Parent.Read_Only = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Display Label")>
    Public Property DisplayLabel As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(v As String)
            Parent.DisplayLabel = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Placeholder Text For The Control")>
    Public Property Placeholder As String
        Get
            Return Parent.Placeholder
        End Get
        Set(v As String)
            Parent.Placeholder = v
        End Set
    End Property

    <Category("2. Validation")>
    <Description("Check If a Record with Same Field Value Already Exit in The Database Table Before Adding or Updating")>
    Public Property CheckDuplicate As Boolean
        Get
            Return Parent.CheckDuplicate
        End Get
        Set(v As Boolean)
            Parent.CheckDuplicate = v
        End Set
    End Property

End Class

''' <summary>
''' Grid view of a multi-line text field. It has length and pattern validation and an HTML editor
''' switch, but no TextboxType property, so the control type cannot be changed from this view. Its
''' row count is kept on the wrapper, not on Parent.
''' </summary>
<Serializable()>
Public Class FormTagTexareaProperties
    Private Parent As VueRad.ActionFormField
    Sub New(_parent As VueRad.ActionFormField)
        Parent = _parent
    End Sub

    <Category("1. Control Properties")>
    <Description("Initial Value For The Control. You can bind ActiveUser data to the form field")>
    Public Property DefaultValue As String
        Get
            Return Parent.DefaultValue
        End Get
        Set(v As String)
            Parent.DefaultValue = v
        End Set
    End Property

    <Description("Field Width")>
    <TypeConverter(GetType(VueRad.GridColumnList))>
    Public Property FieldWidth As String
        Get
            Return Parent.FieldWidth
        End Get
        Set(v As String)
            Parent.FieldWidth = v
        End Set
    End Property

    ''' <summary>
    ''' This is an auto-property stored on this object with a starting value of 5. It has no
    ''' Category attribute, so it appears under Misc, and it is not written to Parent.
    ''' </summary>
    <Description("Number of lines in the textarea")>
    Public Property NumRows As Integer = 5

    <Category("1. Control Properties")>
    <Editor(GetType(VueRad.IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Icon To Use For The Control")>
    Public Property Inputicon As String
        Get
            Return Parent.InputIcon
        End Get
        Set(v As String)
            Parent.InputIcon = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property Required As Boolean
        Get
            Return Parent.Required
        End Get
        Set(v As Boolean)
            Parent.Required = v
        End Set
    End Property

    ''' <summary>
    ''' These are the same Parent.MinLength and Parent.MaxLength members that the text view uses,
    ''' stored as unchecked strings.
    ''' </summary>
    <Category("2. Validation")>
    Public Property MinLength As String
        Get
            Return Parent.MinLength
        End Get
        Set(v As String)
            Parent.MinLength = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property MaxLength As String
        Get
            Return Parent.MaxLength
        End Get
        Set(v As String)
            Parent.MaxLength = v
        End Set
    End Property

    <Category("2. Validation")>
    Public Property RegExp As String
        Get
            Return Parent.RegExp
        End Get
        Set(v As String)
            Parent.RegExp = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Control In Field Set Group With The Title")>
    Public Property StartWithFieldSetTitle As String
        Get
            Return Parent.FieldsetTitle
        End Get
        Set(v As String)
            Parent.FieldsetTitle = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Set Descriptive Message About The Field Data")>
    Public Property HelpBlock As String
        Get
            Return Parent.HelpBlock
        End Get
        Set(v As String)
            Parent.HelpBlock = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Makes The Control Read Only")>
    Public Property Read_Only As Boolean
        Get
            Return Parent.Read_Only
        End Get
        Set(v As Boolean)
            Parent.Read_Only = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Disabled Control")>
    Public Property Disabled As Boolean
        Get
            Return Parent.Disabled
        End Get
        Set(v As Boolean)
            Parent.Disabled = v
        End Set
    End Property

    ''' <summary>
    ''' Only the Parent.UseHtmlEditor flag is set here. No other member of the wrapper depends on
    ''' it.
    ''' </summary>
    <Category("1. Control Properties")>
    <Description("Use WYSIWYG Editor Plugin")>
    Public Property UseHtmlEditor As Boolean
        Get
            Return Parent.UseHtmlEditor
        End Get
        Set(v As Boolean)
            Parent.UseHtmlEditor = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Field Header Title | Labels")>
    Public Property DisplayLabel As String
        Get
            Return Parent.DisplayLabel
        End Get
        Set(v As String)
            Parent.DisplayLabel = v
        End Set
    End Property

    <Category("1. Control Properties")>
    <Description("Placeholder Text For The Control")>
    Public Property Placeholder As String
        Get
            Return Parent.Placeholder
        End Get
        Set(v As String)
            Parent.Placeholder = v
        End Set
    End Property

    ''' <summary>
    ''' Forwards to the same Parent.CheckDuplicate flag as the other views, so the setting carries
    ''' over when the field is shown with a different wrapper.
    ''' </summary>
    <Category("2. Validation")>
    <Description("Check if a record exited on the database table before inserting.")>
    Public Property CheckDuplicate As Boolean
        Get
            Return Parent.CheckDuplicate
        End Get
        Set(v As Boolean)
            Parent.CheckDuplicate = v
        End Set
    End Property

End Class
