' FieldDisplayListTagProp holds how one field appears on a list page: its display type, link,
' label, width, sorting, image size, custom code, filter and header icon. The constructor sets the
' display type from FormHome.ViewTagList(0) and the label from MakeTextReadable on the field name.
' It also creates four sub-property objects, each given this instance. Several setters use
' FormHome's shared state: DisplayType calls setActiveActionFieldProperties; PageLink,
' RecordFilter and HeaderIcon copy their value to FormHome.ActActionViewField's ViewTagProperty;
' and PageLink checks FormHome.ActTable and may show a message box.
Imports System.ComponentModel

<Serializable()> _
Public Class FieldDisplayListTagProp

    Dim _clickaction, _columnwidth, _customtag, _listtag As String
    Dim _sortable As Boolean
    Private _imageresize As Size
    Dim _displaylabel As String
    ''' <summary>
    ''' A public field that no code here sets or reads.
    ''' </summary>
    Public PageType As String
    ''' <summary>
    ''' The owning list field, set once in the constructor.
    ''' </summary>
    Public MeProp As ActionListField

    ''' <summary>
    ''' MeProp, the display type and the label are set before the four sub-property objects are
    ''' created with Me, so those objects receive an instance whose defaults are already set. A
    ''' Nothing parent throws at parent.FieldName.
    ''' </summary>
    Sub New(ByVal parent As ActionListField)
        MeProp = parent
        _listtag = FormHome.ViewTagList(0)
        _displaylabel = MakeTextReadable(parent.FieldName)
        PlainTextProperties = New FieldDisplayListTagTextProp(Me)
        ImageTagProperties = New FieldDisplayListTagImageProp(Me)
        CustomTagProperties = New FieldDisplayListTagCustomProp(Me)
        NoneTagProperties = New FieldDisplayNoneTagCustomProp(Me)
    End Sub

    ''' <summary>
    ''' Holders for the four sub-property objects made in the constructor; their setters replace the
    ''' object without any check, Nothing included.
    ''' </summary>
    Private _plaintexttagproperties As FieldDisplayListTagTextProp
    <Description("Default Value"), _
        Category("02. Edit Page")> _
    Public Property PlainTextProperties() As FieldDisplayListTagTextProp
        Get
            Return _plaintexttagproperties
        End Get
        Set(ByVal value As FieldDisplayListTagTextProp)
            _plaintexttagproperties = value
        End Set
    End Property


    Private _imagetagproperties As FieldDisplayListTagImageProp
    <Description("Default Value"), _
    Category("02. Edit Page")> _
    Public Property ImageTagProperties() As FieldDisplayListTagImageProp
        Get
            Return _imagetagproperties
        End Get
        Set(ByVal value As FieldDisplayListTagImageProp)
            _imagetagproperties = value
        End Set
    End Property


    Private _customtagproperties As FieldDisplayListTagCustomProp

    <Category("02. Edit Page"), _
    Description("Default Value")> _
    Public Property CustomTagProperties() As FieldDisplayListTagCustomProp
        Get
            Return _customtagproperties
        End Get
        Set(ByVal value As FieldDisplayListTagCustomProp)
            _customtagproperties = value
        End Set
    End Property

    Private _nonetagproperties As FieldDisplayNoneTagCustomProp
    <Description("Default Value"), _
       Category("02. Edit Page")> _
    Public Property NoneTagProperties() As FieldDisplayNoneTagCustomProp
        Get
            Return _nonetagproperties
        End Get
        Set(ByVal value As FieldDisplayNoneTagCustomProp)
            _nonetagproperties = value
        End Set
    End Property

#Region "Shared Property Accross Tag Type"
    ''' <summary>
    ''' The value comes from the ViewTagList converter and is stored before
    ''' FormHome.setActiveActionFieldProperties runs, so that call sees the new type.
    ''' </summary>
    <Description("Data Type"), _
    TypeConverter(GetType(ViewTagList)), _
    Category("01. Display Type")> _
    Public Property DisplayType() As String
        Get
            Return _listtag
        End Get
        Set(ByVal value As String)
            _listtag = value
            FormHome.setActiveActionFieldProperties()
        End Set
    End Property

    <DisplayName("Field Link"), _
     Description("Data Type"), _
    TypeConverter(GetType(LinkActionList)), _
    Category("02. Field Record Links To!")> _
    Public Property PageLink() As String
        Get
            Return _clickaction
        End Get
        Set(ByVal value As String)

            ' The link is copied to the active view field only while that field has none, so a
            ' link already chosen for the view is kept; a field the view page lacks has none to
            ' copy to. This copy runs before the primary-key check below, so the view field keeps
            ' the value even when it is refused here.
            If FormHome.ActActionViewField IsNot Nothing AndAlso FormHome.ActActionViewField.ViewTagProperty.PageLink = "" Then
                FormHome.ActActionViewField.ViewTagProperty.PageLink = value
            End If

            ' Only the second LinkActionTypeList entry is checked, and it is refused only when the
            ' active table has both an empty PrimaryKey and HasPrimaryKey False: PrimaryKey ""
            ' with HasPrimaryKey True is accepted. All three parts are evaluated, because the
            ' condition uses And rather than AndAlso.
            If value = FormHome.LinkActionTypeList.ElementAt(1) And
                FormHome.ActTable.PrimaryKey = "" And
                FormHome.ActTable.HasPrimaryKey = False Then
                ' The modal box blocks until dismissed, and a refusal clears the link to "" rather
                ' than restoring the previous one.
                MsgBox("Please select a field as the primary before you can set link to view record", MsgBoxStyle.OkOnly, "Primary Key field not defined")
                _clickaction = ""
            Else
                _clickaction = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Has no attributes and no initializer, so it starts as Nothing.
    ''' </summary>
    Public Property ColumnWidth() As String
        Get
            Return _columnwidth
        End Get
        Set(ByVal value As String)
            _columnwidth = value
        End Set
    End Property

    <DisplayName("Display Label"), _
    Description("Display Label")> _
    Public Property Display() As String
        Get
            Return _displaylabel
        End Get
        Set(ByVal value As String)
            _displaylabel = value
        End Set
    End Property

    <DisplayName("Sortable"), _
    Description("Data Type"), _
    Category("02. Image Properties")> _
    Public Property Sortable() As Boolean
        Get
            Return _sortable
        End Get
        Set(ByVal value As Boolean)
            _sortable = value
        End Set
    End Property

    ''' <summary>
    ''' Size is a value type, so this starts at 0 by 0 until set.
    ''' </summary>
    <Description("Set Image Size. This will resize the image using image resize lib for optimization"), _
    Category("03. Image Properties")> _
    Public Property ImageResizeDimesion() As Size
        Get
            Return _imageresize
        End Get
        Set(ByVal value As Size)
            _imageresize = value
        End Set
    End Property

    <Description("Edit  Field Component View"), _
    DisplayName("CustomView")> _
    Public Property CustomCode() As String
        Get
            Return _customtag
        End Get
        Set(ByVal value As String)
            _customtag = value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for RecordFilter, Nothing until assigned.
    ''' </summary>
    Dim _recordfilter As String
    <Category("02. Edit Page"), _
    Description("Default Value")> _
    Public Property RecordFilter() As String
        Get
            Return _recordfilter
        End Get
        Set(ByVal value As String)
            _recordfilter = value
            ' The filter is mirrored onto the active view field, unless the view page lacks this field.
            If FormHome.ActActionViewField IsNot Nothing Then FormHome.ActActionViewField.ViewTagProperty.RecordFilter = value
        End Set
    End Property

    Dim _headericon As String
    ''' <summary>
    ''' Hidden from the grid by Browsable(False), but it is still a public property that code can
    ''' set.
    ''' </summary>
    <Browsable(False)> _
    Public Property FieldFooterExpression() As String
        Get
            Return _FieldFooterExpression
        End Get
        Set(ByVal value As String)
            _FieldFooterExpression = value
        End Set
    End Property
    Dim _FieldFooterExpression As String
    ''' <summary>
    ''' No attributes, so the grid shows it under its default group.
    ''' </summary>
    Public Property HeaderIcon() As String
        Get
            Return _headericon
        End Get
        Set(ByVal value As String)
            _headericon = value
            ' The active view field's header icon follows this one, in the same way as
            ' RecordFilter.
            If FormHome.ActActionViewField IsNot Nothing Then FormHome.ActActionViewField.ViewTagProperty.HeaderIcon = value
        End Set
    End Property
#End Region

End Class
