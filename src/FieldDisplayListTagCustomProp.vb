' Exposes a chosen set of a parent object's display settings to a property grid, with no storage
' of its own: each property reads and writes the member of the same meaning on the parent. The
' parent is typed Object, so every access is late-bound and resolved at run time. The parent must
' therefore expose DisplayType, RecordFilter, FieldFooterExpression, HeaderIcon, Sortable,
' CustomCode, ColumnWidth and Display, or the access fails when the property is used. The
' attributes only shape how the grid groups, labels and edits these values.
Imports System.ComponentModel

<Serializable>
Public Class FieldDisplayListTagCustomProp
    ''' <summary>
    ''' Set once by the constructor; every property below reads and writes through it.
    ''' </summary>
    Private Parent As Object
    Sub New(ByVal ParentClass As Object)
        Parent = ParentClass
    End Sub

    ''' <summary>
    ''' The type converter supplies the grid's choices for this string; the chosen value is passed
    ''' straight to the parent.
    ''' </summary>
    <Category("01. Display Type"), Description("How to render the field record with html view. you can use custom display and provide your own custom view"), TypeConverter(GetType(VueRad.ViewTagList))> Public Property DisplayType() As String
        Get
            Return Parent.DisplayType
        End Get

        Set(ByVal value As String)
            Parent.DisplayType = value
        End Set
    End Property


    ''' <summary>
    ''' The grid shows this as FormatRecordField, but the value lives in the parent's RecordFilter
    ''' member.
    ''' </summary>
    <Description("PHP statements to format record field before display "), TypeConverter(GetType(VueRad.RecordFormatList)), Category("01. Display Type")> Public Property FormatRecordField() As String
        Get
            Return Parent.RecordFilter
        End Get

        Set(ByVal value As String)
            Parent.RecordFilter = value
        End Set
    End Property




    ''' <summary>
    ''' Browsable(False) only hides the property from the grid; code can still read and set it
    ''' through the parent.
    ''' </summary>
    <Browsable(False), Description("Javascript Expression that iterate through records and return value"), Category("01. Display Type")> Public Property FieldFooterExpression() As String
        Get
            Return Parent.FieldFooterExpression
        End Get

        Set(ByVal value As String)
            Parent.FieldFooterExpression = value
        End Set
    End Property

    ''' <summary>
    ''' The grid opens IconPickerEditor to pick the value, which is stored in the parent's
    ''' HeaderIcon.
    ''' </summary>
    <Category("01. Display Type"), Description("Header icon [if page display style is Table]"), Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))> Public Property FieldHeaderIcon() As String
        Get
            Return Parent.HeaderIcon
        End Get

        Set(ByVal value As String)
            Parent.HeaderIcon = value
        End Set
    End Property
    <Category("02. Image Properties"), Description("Sort table record according to the field value in asceding or descending order"), DisplayName("Sortable")> Public Property Sortable() As Boolean
        Get
            Return Parent.Sortable
        End Get
        Set(ByVal value As Boolean)
            Parent.Sortable = value
        End Set
    End Property

    <Category("01"), Description("Edit Your own custom view code"), Editor(GetType(CustomCodeEditor), GetType(System.Drawing.Design.UITypeEditor))> Public Property CustomCode() As String
        Get
            Return Parent.CustomCode
        End Get
        Set(ByVal value As String)
            Parent.CustomCode = value
        End Set
    End Property

    ''' <summary>
    ''' The grid label is ColumnWidthOrClass while code uses ColumnWidth; the string is stored
    ''' unchecked, so "100px", "30%" or a class name all pass.
    ''' </summary>
    <Description("Set the column width or class for the field Example (100px , 30% , --fit--)"), DisplayName("ColumnWidthOrClass")> Public Property ColumnWidth() As String
        Get
            Return Parent.ColumnWidth
        End Get
        Set(ByVal value As String)
            Parent.ColumnWidth = value
        End Set
    End Property
    <DisplayName("Display Label"), Description("The Display title label for the field")>
    Public Property Display() As String
        Get
            Return Parent.Display
        End Get
        Set(ByVal value As String)
            Parent.Display = value
        End Set
    End Property


End Class
