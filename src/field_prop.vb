''' <summary>
''' Holds one field's display settings and exposes them through several property-grid views that all
''' share this single state. The constructor fills in defaults and builds the text, image, custom
''' and none view objects, passing this instance to each as its parent. The wrapper classes below
''' keep no copy of the settings: each property reads and writes its parent late-bound through an
''' Object reference, so an edit made in one view shows up in every other. Setting DisplayType, here
''' or through any wrapper that forwards it, stores the value first and then calls
''' FormHome.setActiveActionFieldProperties.
''' </summary>
<Serializable()> Public Class FieldDisplayViewTagProp

    Private _clickaction As String
    Private _viewtag As String

    ''' <summary>
    ''' Size is a structure, so until it is assigned this is an empty 0 by 0 size rather than
    ''' Nothing; the wrappers' size getters pass that empty value straight through.
    ''' </summary>
    Private _imageresize As Size

    Private _displaylabel As String
    Private _customtag As String

    ''' <summary>
    ''' PageType is only declared here; nothing in this class reads or writes it.
    ''' </summary>
    Public PageType As String
    ''' <summary>
    ''' The owning field, reached by the text view's constructor as Parent.MeProp, so it must
    ''' already be assigned before that view is created.
    ''' </summary>
    Public MeProp As ActionViewField

    ''' <summary>
    ''' Builds the defaults from the owning field, then creates the four views over this instance;
    ''' the assignment order matters because the text view reads MeProp while it is being
    ''' constructed.
    ''' </summary>
    Sub New(ByVal parent As ActionViewField)
        ' Assigned first: the FieldDisplayListTagTextProp constructor on the next lines
        ' dereferences MeProp.FieldTable and MeProp.FieldName, so moving this line below them
        ' would fail with a null reference.
        MeProp = parent
        ' Entry 0 of FormHome.ViewTagList is the default display type, so that list must hold at
        ' least one item whenever a field is created, or this indexing throws.
        _viewtag = FormHome.ViewTagList(0)
        ' The initial label is derived from the raw field name by MakeTextReadable; users can
        ' later overwrite it through Display or any wrapper's Display property.
        _displaylabel = MakeTextReadable(parent.FieldName)
        ' Each view receives Me, not a copy, so every later read or write through a view lands in
        ' this object's backing fields.
        PlainTextProperties = New FieldDisplayListTagTextProp(Me)
        ImageTagProperties = New FieldDisplayListTagImageProp(Me)
        CustomTagProperties = New FieldDisplayListTagCustomProp(Me)
        NoneTagProperties = New FieldDisplayNoneTagCustomProp(Me)
    End Sub

    ''' <summary>
    ''' Backing fields for the four views; a setter may replace a view with an object whose parent
    ''' is some other instance, after which that view no longer edits this one.
    ''' </summary>
    Private _plaintexttagproperties As FieldDisplayListTagTextProp
    Private _imagetagproperties As FieldDisplayListTagImageProp
    Private _customtagproperties As FieldDisplayListTagCustomProp
    Private _nonetagproperties As FieldDisplayNoneTagCustomProp

    Private _Sortable As Boolean

    ''' <summary>
    ''' The Category and Description attributes only steer how a property grid groups and captions
    ''' the member; they do not change the stored value.
    ''' </summary>
    <System.ComponentModel.Description("Default Value"), System.ComponentModel.Category("02. Edit Page")>
    Public Property PlainTextProperties As FieldDisplayListTagTextProp
        Get
            Return _plaintexttagproperties
        End Get
        Set(value As FieldDisplayListTagTextProp)
            _plaintexttagproperties = value
        End Set
    End Property

    <System.ComponentModel.Description("Default Value"), System.ComponentModel.Category("02. Edit Page")>
    Public Property ImageTagProperties As FieldDisplayListTagImageProp
        Get
            Return _imagetagproperties
        End Get
        Set(value As FieldDisplayListTagImageProp)
            _imagetagproperties = value
        End Set
    End Property

    <System.ComponentModel.Description("Default Value"), System.ComponentModel.Category("02. Edit Page")>
    Public Property CustomTagProperties As FieldDisplayListTagCustomProp
        Get
            Return _customtagproperties
        End Get
        Set(value As FieldDisplayListTagCustomProp)
            _customtagproperties = value
        End Set
    End Property

    <System.ComponentModel.Description("Default Value"), System.ComponentModel.Category("02. Edit Page")>
    Public Property NoneTagProperties As FieldDisplayNoneTagCustomProp
        Get
            Return _nonetagproperties
        End Get
        Set(value As FieldDisplayNoneTagCustomProp)
            _nonetagproperties = value
        End Set
    End Property

    ''' <summary>
    ''' The ViewTagList type converter supplies the choices a property grid offers, but the setter
    ''' below accepts any string, including ones not in that list.
    ''' </summary>
    <System.ComponentModel.Category("Field Design"), System.ComponentModel.Description("How to display the component"), System.ComponentModel.TypeConverter(GetType(ViewTagList))>
    Public Property DisplayType As String
        Get
            Return _viewtag
        End Get
        Set(value As String)
            ' The value is stored before the FormHome call so that anything the call reads from
            ' this object already sees the new display type.
            _viewtag = value
            ' Runs on every assignment, even when the value is unchanged, and also when a
            ' wrapper's DisplayType setter forwards here.
            FormHome.setActiveActionFieldProperties()
        End Set
    End Property

    ''' <summary>
    ''' Hidden from a grid showing this object directly; users reach it through the wrappers, which
    ''' re-expose it with DisplayName "Sortable".
    ''' </summary>
    <System.ComponentModel.Description("Data Type"), System.ComponentModel.Browsable(False)>
    Property Sortable As Boolean
        Get
            Return _Sortable
        End Get
        Set(value As Boolean)
            _Sortable = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the link target as plain text; the wrappers show it as "Field Link", and their
    ''' description lets it be a custom page string with a query such as
    ''' products?order_by=datefield&amp;order_type=desc.
    ''' </summary>
    <System.ComponentModel.TypeConverter(GetType(LinkActionList)), System.ComponentModel.Description("02. Field Links To!"), System.ComponentModel.Category("Field Design")>
    Property PageLink As String
        Get
            Return _clickaction
        End Get
        Set(value As String)
            _clickaction = value
        End Set
    End Property

    ''' <summary>
    ''' Backing text for custom display code, kept as typed with no parsing or checks.
    ''' </summary>
    <System.ComponentModel.Category("Field Design"), System.ComponentModel.Description("Data Type")>
    Property CustomCode As String
        Get
            Return _customtag
        End Get
        Set(value As String)
            _customtag = value
        End Set
    End Property

    ''' <summary>
    ''' Shown under the display name "Display Label"; every wrapper forwards its own Display
    ''' property to this one.
    ''' </summary>
    <System.ComponentModel.Description("Data Type"), System.ComponentModel.Category("02. Image Properties"), System.ComponentModel.DisplayName("Display Label")>
    Property Display As String
        Get
            Return _displaylabel
        End Get
        Set(value As String)
            _displaylabel = value
        End Set
    End Property
    <System.ComponentModel.Description("Data Type"), System.ComponentModel.Category("03. Image Properties")>
    Property ImageResizeDimesion As Size
        Get
            Return _imageresize
        End Get
        Set(value As Size)
            _imageresize = value
        End Set
    End Property


    ''' <summary>
    ''' Free text with no validation; the wrappers' description allows sizes or a class, for example
    ''' 100px, 30% or --fit--.
    ''' </summary>
    Private _ColumnWidth As String
    Property ColumnWidth As String
        Get
            Return _ColumnWidth
        End Get
        Set(value As String)
            _ColumnWidth = value
        End Set
    End Property

    ''' <summary>
    ''' The wrappers present this value under the name FormatRecordField, so the two names refer to
    ''' one stored string.
    ''' </summary>
    Private _RecordFilter As String
    <System.ComponentModel.Description("Default Value"), System.ComponentModel.Category("02. Edit Page")>
    Property RecordFilter As String
        Get
            Return _RecordFilter
        End Get
        Set(value As String)
            _RecordFilter = value
        End Set
    End Property

    Private _FieldFooterExpression As String

    ''' <summary>
    ''' Hidden in this grid and also in the text and image views, so it can only be set from code.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property FieldFooterExpression As String
        Get
            Return _FieldFooterExpression
        End Get
        Set(value As String)
            _FieldFooterExpression = value
        End Set
    End Property

    ''' <summary>
    ''' The wrappers expose this as FieldHeaderIcon and attach IconPickerEditor to pick it; here it
    ''' is a plain string.
    ''' </summary>
    Private _HeaderIcon As String

    Public Property HeaderIcon As String
        Get
            Return _HeaderIcon
        End Get
        Set(value As String)
            _HeaderIcon = value
        End Set
    End Property

End Class

''' <summary>
''' Map-style view over a parent object, forwarding display, link, width, label, sort and size
''' settings to it by name. Its location members, AddressField, LatitudeField and LongitudeField,
''' are likewise resolved on the parent at run time, only when each property is read or written.
''' </summary>
<Serializable()> Public Class FieldDisplayListTagStaticMapProp

    ''' <summary>
    ''' Typed as Object, so every Me.Parent member below is late-bound: the name is looked up at run
    ''' time, and a parent lacking it raises MissingMemberException on that access rather than a
    ''' compile error.
    ''' </summary>
    Dim Parent As Object

    Sub New(ByVal ParentClass As Object)
        Me.Parent = ParentClass
    End Sub

    <System.ComponentModel.TypeConverter(GetType(ViewTagList)), System.ComponentModel.Description("How to render the field record with html view. you can use custom display and provide your own custom view"), System.ComponentModel.Category("01. Display Type")>
    Property DisplayType As String
        Get
            ' No local state: reading goes straight to the parent, and writing triggers the
            ' parent's own DisplayType setter logic.
            Return Me.Parent.DisplayType
        End Get
        Set(value As String)
            Me.Parent.DisplayType = value
        End Set
    End Property


    <System.ComponentModel.TypeConverter(GetType(RecordFormatList)), System.ComponentModel.Description("PHP statements to format record field before display "), System.ComponentModel.Category("01. Display Type")>
    Property FormatRecordField As String
        Get
            ' Maps the grid name FormatRecordField onto the parent's RecordFilter property.
            Return Me.Parent.RecordFilter
        End Get
        Set(value As String)
            Me.Parent.RecordFilter = value
        End Set
    End Property

    <System.ComponentModel.Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor)), System.ComponentModel.Category("01. Display Type"), System.ComponentModel.Description("Header icon [if page display style is Table]")>
    Property FieldHeaderIcon As String
        Get
            Return Me.Parent.HeaderIcon
        End Get
        Set(value As String)
            Me.Parent.HeaderIcon = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("Sortable"), System.ComponentModel.Description("Sort table record according to the field value in asceding or descending order"), System.ComponentModel.Category("02. Image Properties")>
    Property Sortable As Boolean
        Get
            Return Me.Parent.Sortable
        End Get
        Set(value As Boolean)
            Me.Parent.Sortable = value
        End Set
    End Property

    <System.ComponentModel.TypeConverter(GetType(LinkActionList)), System.ComponentModel.Description("Link the current field view to a page.  you can set your custom page example : products?order_by=datefield&order_type=desc"), System.ComponentModel.Category("02. Field Links To!"), System.ComponentModel.DisplayName("Field Link")>
    Property PageLink As String
        Get
            Return Me.Parent.PageLink
        End Get
        Set(value As String)
            Me.Parent.PageLink = value
        End Set
    End Property

    <System.ComponentModel.Description("Set the column width or class for the field Example (100px , 30% , --fit--)"), System.ComponentModel.DisplayName("ColumnWidthOrClass")>
    Property ColumnWidth As String
        Get
            Return Me.Parent.ColumnWidth
        End Get
        Set(value As String)
            Me.Parent.ColumnWidth = value
        End Set
    End Property

    <System.ComponentModel.Description("The Display title label for the field"), System.ComponentModel.DisplayName("Display Label")>
    Property Display As String
        Get
            Return Me.Parent.Display
        End Get
        Set(value As String)
            Me.Parent.Display = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the parent's ImageResizeDimesion under the name MapSize, so the map and image views
    ''' edit the same size value.
    ''' </summary>
    <System.ComponentModel.Description("Map Image Dimension"), System.ComponentModel.Category("03. Image Properties")>
    Property MapSize As Size
        Get
            ' The late-bound read yields an Object, so the Nothing test applies to the boxed
            ' result rather than to a Size variable.
            Dim Myent = Me.Parent.ImageResizeDimesion
            ' Returning Nothing from a Size getter yields the default structure, so a parent that
            ' returns Nothing shows up as a size of 0 by 0.
            If Myent Is Nothing Then Return Nothing
            ' DirectCast unboxes the stored Size; a parent returning any other type would make
            ' this cast throw InvalidCastException.
            Return DirectCast(Myent, Size)
        End Get
        Set(value As Size)
            Me.Parent.ImageResizeDimesion = value
        End Set
    End Property

    <System.ComponentModel.Description("Map Image Dimension"), System.ComponentModel.Category("03. Location Latitude Field")>
    Property AddressField As String
        Get
            ' Read by name from the parent at the moment the property is accessed, so the parent
            ' object must expose AddressField itself.
            Return Me.Parent.AddressField
        End Get
        Set(value As String)
            Me.Parent.AddressField = value
        End Set
    End Property

    <System.ComponentModel.Description("Map Image Dimension"), System.ComponentModel.Category("03. Location Latitude Field")>
    Property LatitudeField As String
        Get
            Return Me.Parent.LatitudeField
        End Get
        Set(value As String)
            Me.Parent.LatitudeField = value
        End Set
    End Property

    <System.ComponentModel.Description("Map Image Dimension"), System.ComponentModel.Category("03. Location Latitude Field")>
    Property LongitudeField As String
        Get
            Return Me.Parent.LongitudeField
        End Get
        Set(value As String)
            Me.Parent.LongitudeField = value
        End Set
    End Property

End Class


''' <summary>
''' Image-oriented view over a parent: its properties forward late-bound to the parent's members,
''' adding the resize dimension and a hidden footer expression.
''' </summary>
<Serializable()> Public Class FieldDisplayListTagImageProp

    ''' <summary>
    ''' Late-bound parent reference, as in the map view, so each forwarded name must exist on the
    ''' object passed in.
    ''' </summary>
    Dim Parent As Object

    Sub New(ByVal ParentClass As Object)
        Me.Parent = ParentClass
    End Sub

    <System.ComponentModel.Description("How to render the field record with html view. you can use custom display and provide your own custom view"), System.ComponentModel.Category("01. Display Type"), System.ComponentModel.TypeConverter(GetType(ViewTagList))>
    Property DisplayType As String
        Get
            Return Me.Parent.DisplayType
        End Get
        Set(value As String)
            Me.Parent.DisplayType = value
        End Set
    End Property

    <System.ComponentModel.TypeConverter(GetType(RecordFormatList)), System.ComponentModel.Description("PHP statements to format record field before display "), System.ComponentModel.Category("01. Display Type")>
    Property FormatRecordField As String
        Get
            ' FormatRecordField and the parent's RecordFilter are one value under two names.
            Return Me.Parent.RecordFilter
        End Get
        Set(value As String)
            Me.Parent.RecordFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) keeps it out of this grid too, so its category and description are not
    ''' shown by a grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.Category("01. Display Type"), System.ComponentModel.Description("Javascript Expression that iterate through records and return value")>
    Property FieldFooterExpression As String
        Get
            Return Me.Parent.FieldFooterExpression
        End Get
        Set(value As String)
            Me.Parent.FieldFooterExpression = value
        End Set
    End Property

    <System.ComponentModel.Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor)), System.ComponentModel.Description("Header icon [if page display style is Table]"), System.ComponentModel.Category("01. Display Type")>
    Property FieldHeaderIcon As String
        Get
            Return Me.Parent.HeaderIcon
        End Get
        Set(value As String)
            Me.Parent.HeaderIcon = value
        End Set
    End Property

    <System.ComponentModel.Description("Sort table record according to the field value in asceding or descending order"), System.ComponentModel.Category("02. Image Properties"), System.ComponentModel.DisplayName("Sortable")>
    Property Sortable As Boolean
        Get
            Return Me.Parent.Sortable
        End Get
        Set(value As Boolean)
            Me.Parent.Sortable = value
        End Set
    End Property

    <System.ComponentModel.TypeConverter(GetType(LinkActionList)), System.ComponentModel.Description("Link the current field view to a page.  you can set your custom page example : products?order_by=datefield&order_type=desc"), System.ComponentModel.Category("02. Field Links To!"), System.ComponentModel.DisplayName("Field Link")>
    Property PageLink As String
        Get
            Return Me.Parent.PageLink
        End Get
        Set(value As String)
            Me.Parent.PageLink = value
        End Set
    End Property

    <System.ComponentModel.Description("Set the column width or class for the field Example (100px , 30% , --fit--)"), System.ComponentModel.DisplayName("ColumnWidthOrClass")>
    Property ColumnWidth As String
        Get
            Return Me.Parent.ColumnWidth
        End Get
        Set(value As String)
            Me.Parent.ColumnWidth = value
        End Set
    End Property

    <System.ComponentModel.Description("The Display title label for the field"), System.ComponentModel.DisplayName("Display Label")>
    Property Display As String
        Get
            Return Me.Parent.Display
        End Get
        Set(value As String)
            Me.Parent.Display = value
        End Set
    End Property

    <System.ComponentModel.Description("Scale | Resize Image Dimension"), System.ComponentModel.Category("03. Image Properties")>
    Property ImageResizeDimesion As Size
        Get
            ' Same pattern as MapSize: a parent returning Nothing reads back as a 0 by 0 size,
            ' otherwise the boxed Size is unboxed.
            Dim Myent = Me.Parent.ImageResizeDimesion
            If Myent Is Nothing Then Return Nothing
            Return DirectCast(Myent, Size)
        End Get
        Set(value As Size)
            ' Writes the parent's ImageResizeDimesion directly, so a map view over the same parent
            ' sees the change.
            Me.Parent.ImageResizeDimesion = value
        End Set
    End Property

End Class

''' <summary>
''' Plain-text view over a parent: it forwards the common display settings late-bound like the other
''' views, and also owns a master-detail relation created from the parent's field when the view is
''' constructed.
''' </summary>
<Serializable()> Public Class FieldDisplayListTagTextProp

    Dim Parent As Object

    Sub New(ByVal ParentClass As Object)
        Me.Parent = ParentClass
        ' Needs a fully prepared parent at construction: Parent.MeProp and MeProp.FieldTable must
        ' already be non-null, and the relation is seeded with the table name and field name at
        ' this moment.
        Me.RecordDetailRelation = New RecordDetailRelation(Me.Parent.MeProp.FieldTable.Name, Me.Parent.MeProp.FieldName)
    End Sub

    <System.ComponentModel.Description("How to render the field record with html view. you can use custom display and provide your own custom view"), System.ComponentModel.Category("01. Display Type"), System.ComponentModel.TypeConverter(GetType(ViewTagList))>
    Property DisplayType As String
        Get
            Return Me.Parent.DisplayType
        End Get
        Set(value As String)
            Me.Parent.DisplayType = value
        End Set
    End Property

    <System.ComponentModel.TypeConverter(GetType(RecordFormatList)), System.ComponentModel.Description("PHP statements to format record field before display "), System.ComponentModel.Category("01. Display Type")>
    Property FormatRecordField As String
        Get
            ' As in the other views, the value is held by the parent under the name RecordFilter.
            Return Me.Parent.RecordFilter
        End Get
        Set(value As String)
            Me.Parent.RecordFilter = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.Description("Javascript Expression that iterate through records and return value"), System.ComponentModel.Category("01. Display Type")>
    Property FieldFooterExpression As String
        Get
            Return Me.Parent.FieldFooterExpression
        End Get
        Set(value As String)
            Me.Parent.FieldFooterExpression = value
        End Set
    End Property

    <System.ComponentModel.Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor)), System.ComponentModel.Description("Header icon [if page display style is Table]"), System.ComponentModel.Category("01. Display Type")>
    Property FieldHeaderIcon As String
        Get
            Return Me.Parent.HeaderIcon
        End Get
        Set(value As String)
            Me.Parent.HeaderIcon = value
        End Set
    End Property

    <System.ComponentModel.Description("Sort table record according to the field value in asceding or descending order"), System.ComponentModel.Category("02. Image Properties"), System.ComponentModel.DisplayName("Sortable")>
    Property Sortable As Boolean
        Get
            Return Me.Parent.Sortable
        End Get
        Set(value As Boolean)
            Me.Parent.Sortable = value
        End Set
    End Property

    <System.ComponentModel.TypeConverter(GetType(LinkActionList)), System.ComponentModel.Description("Link the current field view to a page.  you can set your custom page example : products?order_by=datefield&order_type=desc"), System.ComponentModel.Category("02. Field Links To!"), System.ComponentModel.DisplayName("Field Link")>
    Property PageLink As String
        Get
            Return Me.Parent.PageLink
        End Get
        Set(value As String)
            Me.Parent.PageLink = value
        End Set
    End Property

    <System.ComponentModel.Description("Set the column width or class for the field Example (100px , 30% , --fit--)"), System.ComponentModel.DisplayName("ColumnWidthOrClass")>
    Property ColumnWidth As String
        Get
            Return Me.Parent.ColumnWidth
        End Get
        Set(value As String)
            Me.Parent.ColumnWidth = value
        End Set
    End Property

    <System.ComponentModel.Description("The Display title label for the field"), System.ComponentModel.DisplayName("Display Label")>
    Property Display As String
        Get
            Return Me.Parent.Display
        End Get
        Set(value As String)
            Me.Parent.Display = value
        End Set
    End Property

    ''' <summary>
    ''' Held by this view rather than the parent, so the other views do not share it; replacing the
    ''' parent's PlainTextProperties with a new view drops this relation.
    ''' </summary>
    Private _RecordDetailRelation As RecordDetailRelation

    ''' <summary>
    ''' PageDetailRelationEditor is the grid editor for this value, and category "01" places it
    ''' apart from the forwarded display settings.
    ''' </summary>
    <System.ComponentModel.Description("Set Master Detail Relationship Of The Field Record"), System.ComponentModel.Category("01"), System.ComponentModel.Editor(GetType(PageDetailRelationEditor), GetType(System.Drawing.Design.UITypeEditor)), System.ComponentModel.DisplayName("Master Detail Relation")>
    Property RecordDetailRelation As RecordDetailRelation
        Get
            Return _RecordDetailRelation
        End Get
        Set(value As RecordDetailRelation)
            ' The setter stores whatever is assigned, including Nothing, with no check against the
            ' field the relation was built from.
            _RecordDetailRelation = value
        End Set
    End Property

End Class
