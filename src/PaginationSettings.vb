' Holds the pagination and load-indicator options for generated pages. The constructor copies the
' page style, the load-more texts and the five indicator settings from FormHome.AppSettings and
' gives fixed defaults to the rest, so AppSettings must be set up before an instance is created.
' Only the indicator properties lack Browsable(False), so a property grid shows just those, under
' their DisplayName labels.
Imports System.ComponentModel

''' <summary>
''' Serializable lets BinaryFormatter include instances in a serialized graph. Deserializing does
''' not run Sub New, so restored objects keep their saved values instead of reading AppSettings
''' again.
''' </summary>
<Serializable()>
Public Class PaginationSettings
    Private _PageStyle As String
    Private _RecordCount As Boolean
    Private _JumpList As Boolean
    Private _LimitCount As Boolean
    Private _LinkRangeLimit As Integer
    Private _LoadmoreButtonText As String
    Private _LoadmoreCompletedText As String
    Private _InfinteScrollOffset As Integer

    Private _LoadIndicatorType As String
    Private _LoadIndicatorColor As Color
    Private _LoadIndicatorSize As String
    Private _LoadIndicatorPosition As String
    Private _LoadIndicatorText As String

    ''' <summary>
    ''' Values are read from AppSettings once, at construction; replacing an AppSettings value later
    ''' does not change instances already created.
    ''' </summary>
    Sub New()
        PageStyle = FormHome.AppSettings.PaginationStyle
        RecordCount = True
        JumpList = True
        LimitCount = True
        ' LinkRangeLimit starts at 5 and InfinteScrollOffset at 20. Neither setter checks the
        ' range, so zero or negative values are stored as given.
        LinkRangeLimit = 5
        LoadmoreButtonText = FormHome.AppSettings.LoadMoreButtonText
        LoadmoreCompletedText = FormHome.AppSettings.LoadCompletedText
        InfinteScrollOffset = 20

        LoadIndicatorType = FormHome.AppSettings.LoadIndicatorType
        LoadIndicatorColor = FormHome.AppSettings.LoadIndicatorColor
        LoadIndicatorSize = FormHome.AppSettings.LoadIndicatorSize
        LoadIndicatorPosition = FormHome.AppSettings.LoadIndicatorPosition
        LoadIndicatorText = FormHome.AppSettings.LoadIndicatorText

    End Sub

    ''' <summary>
    ''' Returns a one-line summary: type spinner with style numbered gives "Loader: spinner; Style:
    ''' numbered". A Nothing value adds no text, because &amp; treats it as an empty string.
    ''' </summary>
    Overrides Function ToString() As String
        Return "Loader: " & LoadIndicatorType & "; Style: " & PageStyle
    End Function
    ''' <summary>
    ''' Browsable(False) keeps this and the other pagination values out of a property grid, so they
    ''' change only through code.
    ''' </summary>
    <Browsable(False)> Property PageStyle() As String
        Get
            Return _PageStyle
        End Get
        Set(ByVal value As String)
            _PageStyle = value
        End Set
    End Property
    <Browsable(False)> Property RecordCount() As Boolean
        Get
            Return _RecordCount
        End Get
        Set(ByVal value As Boolean)
            _RecordCount = value
        End Set
    End Property

    <Browsable(False)> Property JumpList() As Boolean
        Get
            Return _JumpList
        End Get
        Set(ByVal value As Boolean)
            _JumpList = value
        End Set
    End Property

    <Browsable(False)> Property LimitCount() As Boolean
        Get
            Return _LimitCount
        End Get
        Set(ByVal value As Boolean)
            _LimitCount = value
        End Set
    End Property
    <Browsable(False)> Property LinkRangeLimit() As Integer
        Get
            Return _LinkRangeLimit
        End Get
        Set(ByVal value As Integer)
            _LinkRangeLimit = value
        End Set
    End Property
    <Browsable(False)> Property LoadmoreButtonText() As String
        Get
            Return _LoadmoreButtonText
        End Get
        Set(ByVal value As String)
            _LoadmoreButtonText = value
        End Set
    End Property

    <Browsable(False)> Property LoadmoreCompletedText() As String
        Get
            Return _LoadmoreCompletedText
        End Get
        Set(ByVal value As String)
            _LoadmoreCompletedText = value
        End Set
    End Property
    <Browsable(False)> Property InfinteScrollOffset() As Integer
        Get
            Return _InfinteScrollOffset
        End Get
        Set(ByVal value As Integer)
            _InfinteScrollOffset = value
        End Set
    End Property

    ''' <summary>
    ''' Default loader to be used in pages while loading ajax data
    ''' </summary>
    <DisplayName("IndicatorType") _
    , Description("Load indicator style") _
    , TypeConverter(GetType(LoadIndicatorTypeList)) _
    > Property LoadIndicatorType() As String
        Get
            Return _LoadIndicatorType
        End Get
        Set(ByVal value As String)
            _LoadIndicatorType = value
        End Set
    End Property
    ''' <summary>
    '''  Default value indicator color to be used
    ''' </summary>
    <Description("Color of the indicator") _
    , DisplayName("IndicatorColor") _
    > Property LoadIndicatorColor() As Color
        Get
            ' Starts as whatever FormHome.AppSettings.LoadIndicatorColor held when the object was
            ' built.
            Return _LoadIndicatorColor
        End Get
        Set(ByVal value As Color)
            _LoadIndicatorColor = value
        End Set
    End Property
    ''' <summary>
    ''' Indicator size - css sizes
    ''' </summary>
    <Description("Default Value") _
     , TypeConverter(GetType(CssFontSizeList)) _
     , DisplayName("IndicatorSize") _
        > Property LoadIndicatorSize() As String
        Get
            Return _LoadIndicatorSize
        End Get
        Set(ByVal value As String)
            _LoadIndicatorSize = value
        End Set
    End Property
    ''' <summary>
    ''' This indicator property is visible in a property grid, and its TypeConverter names the list
    ''' the grid uses for choices. The setter still accepts any string.
    ''' </summary>
    <Description("Postion of the indicator") _
    , TypeConverter(GetType(LoadIndicatorPositionList)) _
    , DisplayName("IndicatorPosition") _
    > Property LoadIndicatorPosition() As String
        Get
            Return _LoadIndicatorPosition
        End Get
        Set(ByVal value As String)
            _LoadIndicatorPosition = value
        End Set
    End Property
    ''' <summary>
    ''' Text that is accompanied by the laoder
    ''' </summary>
    <TypeConverter(GetType(StringConverter)) _
    , Description("Indicator text while loading") _
    , DisplayName("IndicatorText") _
    > Property LoadIndicatorText() As String
        Get
            ' StringConverter makes the grid edit this value as plain text.
            Return _LoadIndicatorText
        End Get
        Set(ByVal value As String)
            _LoadIndicatorText = value
        End Set
    End Property
End Class
