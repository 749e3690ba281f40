Imports System.ComponentModel

''' <summary>
''' Design-time settings for a date filter control, grouped in a property grid; the "01." and "02."
''' prefixes make the grid's alphabetical category sort show the data-binding group first.
''' </summary>
<Serializable()> _
Public Class DateFieldComponent

    ''' <summary>
    ''' Starts empty, so FieldName reads "" until a field is bound.
    ''' </summary>
    Private _field As String = ""
    <Category("01. Data Bind")>
    <TypeConverter(GetType(CurrentDesignPageFieldsList))> _
    <Description("Bind the control to a field")> _
    Public Property FieldName As String
        Set
            ' Setting a field rebuilds FilterResultText and overwrites any text the user typed;
            ' clearing the field keeps the old text.
            If Not value = "" Then
                ' For field "due_date" this builds a script string expression: the readable name,
                ' then " : <b>' + this.due_date + '</b>'". The title then shows the bound value.
                Me.FilterResultText = "'" & AppFunc.MakeTextReadable(value) & " : <b>' + this." & value & " + '</b>'"
            End If
            ' The rebuild reads value rather than _field, so storing it after the text is built
            ' does not change the result.
            _field = value
        End Set
        Get
            Return _field
        End Get
    End Property

    <Category("01. Data Bind")>
    <Description("Filter record based on the component current value only")> _
    Public Property SingleFilter As Boolean = True

    <Category("01. Data Bind")>
    <Description("Date selection mode")>
    <TypeConverter(GetType(DateModeList))> _
    Public Property DateMode As String = "Single"

    <Category("01. Data Bind")>
    <Description("Comparator which is used to match the date. e.g =, <=, >=, !=. Please note this is only applicable to Single DateMode")>
    Public Property Comparator As String = "="


    ''' <summary>
    ''' The grid shows this property as "Selection Type", but code still refers to it as DateFormat.
    ''' </summary>
    <Category("01. Data Bind")>
    <Description("Date format to display time control select time format")>
    <DisplayName("Selection Type")> _
    <TypeConverter(GetType(DateFormatList))> _
    Public Property DateFormat As String = "DateOnly"

    <Category("02. Component Design")>
    <Description("Placeholder")> _
    Public Property Placeholder As String = ""

    <Category("02. Component Design")>
    <Description("Control title")> _
    Public Property Label As String = ""

    <Category("02. Component Design")>
    <Description("Show Full Callender")> _
    Public Property InlineDisplay As Boolean = False

    ''' <summary>
    ''' Setting FieldName fills this with a script expression, not plain text, so hand edits here
    ''' last only until the next non-empty FieldName assignment.
    ''' </summary>
    <Category("02. Component Design")>
    <Description("Title to display for the current search result")>
    Public Property FilterResultText As String = ""

    <Category("02. Component Design")>
    <Description("Wrapper class for the control")> _
    Public Property WrapperClass As String = "mb-4"

End Class
