' Describes one chart for the designer: its type, title, description, CSS wrapper class, datasets,
' and the data source field names used for labels and values. Every editable property is a plain
' get/set over a backing field or auto-property. ChartName is not stored but rebuilt from Type and
' the title on each read.
Imports System.ComponentModel

<Serializable()>
Public Class ChartComponent
    Private _desc As String = ""
    Private _type As String = "Bar Chart"
    Private _title As String = ""
    Private _label As String = ""
    Private _value As String = ""

    ''' <summary>
    ''' Type falls back to "Bar Chart" when no type is passed; description, label and value fields
    ''' start empty.
    ''' </summary>
    Sub New(ByVal mtitle As String, Optional ByVal mtype As String = "Bar Chart")
        _title = mtitle
        _type = mtype
    End Sub
    <TypeConverterAttribute(GetType(ChartTypeList))>
    Public Property Type As String
        Get
            Return _type
        End Get
        Set(value As String)
            _type = value
        End Set
    End Property

    <Description("The Title Of The Chart")>
    Public Property Title As String
        Get
            Return _title
        End Get
        Set(value As String)
            _title = value
        End Set
    End Property
    <Description("Chart Description Information")>
    Public Property Description As String
        Get
            Return _desc
        End Get
        Set(value As String)
            _desc = value
        End Set
    End Property
    ''' <summary>
    ''' Hidden from the grid and computed on every read: Type, an underscore and the title are
    ''' joined and passed to AppFunc.SanitizeStringVariable with "_", so renaming the chart or
    ''' changing its type changes this name.
    ''' </summary>
    <Browsable(False)>
    Public ReadOnly Property ChartName As String
        Get
            Return AppFunc.SanitizeStringVariable(Me.Type + "_" + Me._title, "_")
        End Get
    End Property

    ''' <summary>
    ''' Taken from FormHome.WrapperClass once, when the chart is created; later changes to that
    ''' value do not reach existing charts.
    ''' </summary>
    <TypeConverter(GetType(WrapperClassListConverter)), Description("The Css Class use to wrap the page." + vbCrLf & "You can Combine Multiple classes Example card bg-primary text-white"), Category("02. Page Design")>
    Public Property WrapperClass As String = FormHome.WrapperClass

    ''' <summary>
    ''' Starts as an empty list, so DataSet is Nothing only if a caller assigns Nothing.
    ''' </summary>
    Private _dataset As New List(Of ChartDataset)
    <Editor(GetType(ChartDataSetEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property DataSet As List(Of ChartDataset)
        Get
            Return _dataset
        End Get
        Set(value As List(Of ChartDataset))
            _dataset = value
        End Set
    End Property

    <Description("Chart Datasource Label Key Field Name"), Editor(GetType(ListboxEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property LabelField As String
        Get
            Return _label
        End Get
        Set(value As String)
            _label = value
        End Set
    End Property
    <Description("Chart Datasource Value Key Field Name"), Editor(GetType(ListboxEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property ValueField As String
        Get
            Return _value
        End Get
        Set(value As String)
            _value = value
        End Set
    End Property


End Class
