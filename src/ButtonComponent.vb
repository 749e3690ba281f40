' Holds the settings of a button that the designer edits in a property grid. The ComponentModel
' attributes decide how each setting appears there: Category groups the settings, Browsable(False)
' hides the record filter and order settings, and TypeConverters or an editor supply pick lists.
' Assigning LinkPath also clears FilterBy and OrderyBy. The constructor fills in the button text
' and the starting link.
Imports System.ComponentModel
Imports System.Drawing
<Serializable()> _
Public Class ButtonComponent

    ''' <summary>
    ''' Backing field for LinkPath. The constructor writes it directly, so the setter's clearing of
    ''' FilterBy and OrderyBy does not run at construction.
    ''' </summary>
    Private _link As String = ""
    <Description("The Link to Open when clicked")> _
    <Category("01. Page Records")>
    <DisplayNameAttribute("PageLink")> _
    <TypeConverter(GetType(AllActionPageList))>
    Public Property LinkPath As String
        Get
            Return _link
        End Get
        Set(value As String)
            _link = value
            ' Changing the link clears the field-based filter and order, so a field picked for the
            ' old link does not stay attached to the new one.
            FilterBy = ""
            OrderyBy = ""
        End Set
    End Property

    <Browsable(False)>
    <TypeConverter(GetType(CurrentPageFieldsList))> _
    <Category("01. Page Records")>
    <Description("Filter results by table field")> _
    Public Property FilterBy As String = ""

    <Browsable(False)>
    <Category("01. Page Records")>
    <TypeConverter(GetType(ActiveDesignPageFieldValueList))> _
    <Description("Filter results by table field value. You can enter simple text or bind to current page data. eg data.user_id")> _
    Public Property FilterValue As String = ""


    <Description("Filter results by table field value. You can enter simple text or bind to current page data. eg data.user_id")> _
    <TypeConverter(GetType(ActiveDesignPageFieldValueList))> _
    <Browsable(False)>
    <Category("01. Page Records")>
    Public Property RecordID As String = ""

    <Browsable(False)>
    <TypeConverter(GetType(CurrentPageFieldsList))> _
    <Category("01. Page Records")>
    <Description("The Page Title")> _
    Public Property OrderyBy As String = ""

    ''' <summary>
    ''' Descending order is the default when no order type is chosen.
    ''' </summary>
    <Browsable(False)>
    <TypeConverter(GetType(ActivePageRecordOrderTypeList))> _
    <Category("01. Page Records")>
    <Description("The Page Title")> _
    Public Property OrderType As String = "DESC"

    <Category("02. Design")>
    <Description("Button Text")> _
    Public Property Text As String = ""

    <Category("02. Design")>
    <Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("Button Icon")> _
    Public Property Icon As String = ""

    <Category("02. Design")>
    <Description("Button Class")> _
    Public Property ButtonClass As String = "btn-primary"

    <Category("02. Design")>
    <Description("Button Class")> _
    Public Property OpenAsModal As Boolean = False

    <Browsable(False)> _
    Public Property IncludeIfAddbutton As Boolean = False


    Sub New()
        Text = "Button"
        Try
            ' Reading the page combobox can throw. Any exception is caught and ignored, so _link
            ' keeps its empty initial value. On success the page text is stored in lower case,
            ' e.g. "Orders" becomes "orders".
            _link = FormHome.PageCombobox.Text.ToLower
        Catch ex As Exception

        End Try
    End Sub

End Class
