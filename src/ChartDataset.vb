Imports System.ComponentModel

''' <summary>
''' Serializable lets runtime serialization copy the fields, backing fields included, and restoring
''' them bypasses the property setters, so no colour dialog runs on load.
''' </summary>
<Serializable()>
Public Class ChartDataset
    ''' <summary>
    ''' Declaring only this constructor leaves the class with no parameterless one, so every
    ''' instance needs a title; all other properties start from their initializers.
    ''' </summary>
    Sub New(ByVal mtitle As String)
        Title = mtitle
    End Sub



    ''' <summary>
    ''' Title has no initializer, so it holds exactly what the constructor was given, Nothing
    ''' included.
    ''' </summary>
    <Description("The Label of the Dataset"), Browsable(True)>
    Public Property Title As String

    ''' <summary>
    ''' SqlEditor is what the property grid opens to edit this text; the default is an empty string,
    ''' not Nothing.
    ''' </summary>
    <Browsable(True), Editor(GetType(SqlEditor), GetType(System.Drawing.Design.UITypeEditor)), Description("The datasource of the dataset set SQL Statement to fetch data from database"), DisplayName("Data Source")>
    Public Property SqlQuery As String = ""


    ''' <summary>
    ''' Stored as plain text; DatasetChartType only shapes the choices offered in the grid, so any
    ''' string can still be assigned in code.
    ''' </summary>
    <Browsable(True), Description("Chart type"), TypeConverterAttribute(GetType(DatasetChartType))>
    Public Property ChartType As String = ""

    ''' <summary>
    ''' The default is a name from the converter list, not an rgba value.
    ''' </summary>
    Private __backgroundcolor As String = "RandomSingleColor"
    <Browsable(True), Description("The Background Color "), TypeConverterAttribute(GetType(ColorListConverter))>
    Public Property BackgroundColor As String
        Get
            Return __backgroundcolor
        End Get
        Set(value As String)
            ' "ChooseColor..." is never stored. It opens a modal ColorDialog, and cancelling keeps
            ' the previous colour. A pick becomes rgba with alpha 0.5, for example 255, 0, 0 gives
            ' "rgba(255 , 0 , 0, 0.5)".
            If value = "ChooseColor..." Then
                Using cd As New ColorDialog
                If cd.ShowDialog() = DialogResult.OK Then


                    ' Only R, G and B are read, so the picked colour's own alpha is replaced by
                    ' the fixed value below.
                    Dim cor As Color = cd.Color

                    Dim cx As String = "rgba({0} , {1} , {2}, {3})"
                    ' Alpha is passed as a string, so it stays "0.5" in cultures whose decimal
                    ' separator is a comma.
                    Dim [cstr] As String = String.Format(cx, cor.R.ToString, cor.G.ToString, cor.B.ToString, "0.5").ToString
                    __backgroundcolor = [cstr]
                End If
                End Using
            Else
                ' Any other value, Nothing included, is stored verbatim with no check that it is a
                ' known name or valid rgba.
                __backgroundcolor = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Starts as the name "Default" rather than an rgba string.
    ''' </summary>
    Private __bordercolor As String = "Default"
    <Browsable(True), Description("The Border Color "), TypeConverterAttribute(GetType(ColorListConverter))>
    Public Property BorderColor As String
        Get
            Return __bordercolor
        End Get
        Set(value As String)
            ' Same dialog rule as BackgroundColor, but with alpha 0.7.
            If value = "ChooseColor..." Then
                Using cd As New ColorDialog
                If cd.ShowDialog() = DialogResult.OK Then


                    Dim cor As Color = cd.Color

                    Dim cx As String = "rgba({0} , {1} , {2}, {3})"
                    ' Picking 0, 128, 255 gives "rgba(0 , 128 , 255, 0.7)".
                    Dim [cstr] As String = String.Format(cx, cor.R.ToString, cor.G.ToString, cor.B.ToString, "0.7").ToString
                    __bordercolor = [cstr]
                End If
                End Using
            Else
                __bordercolor = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' No range check, so zero or negative widths are accepted as given.
    ''' </summary>
    <Browsable(True)>
    Public Property BorderWidth As Integer = 3

    ''' <summary>
    ''' Starts as the name "Inherit" rather than an rgba string.
    ''' </summary>
    Private __pointbackgroundcolor As String = "Inherit"
    <Browsable(True), Description("The Point Background Color"), TypeConverterAttribute(GetType(ColorListConverter))>
    Public Property PointBackgroundColor As String
        Get
            Return __pointbackgroundcolor
        End Get
        Set(value As String)
            ' Same dialog rule as BackgroundColor, but with alpha 0.6.
            If value = "ChooseColor..." Then
                Using cd As New ColorDialog
                If cd.ShowDialog() = DialogResult.OK Then


                    Dim cor As Color = cd.Color

                    Dim cx As String = "rgba({0} , {1} , {2}, {3})"
                    Dim [cstr] As String = String.Format(cx, cor.R.ToString, cor.G.ToString, cor.B.ToString, "0.6").ToString
                    __pointbackgroundcolor = [cstr]
                End If
                End Using
            Else
                __pointbackgroundcolor = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Like the other numeric settings below, no bounds are enforced on assignment.
    ''' </summary>
    <Browsable(True)>
    Public Property PointRadius As Integer = 5
    <Browsable(True)>
    Public Property PointBorderWidth As Integer = 1
    ''' <summary>
    ''' A plain string with "circle" as the default; ChartPointStyle only supplies the grid's
    ''' choices.
    ''' </summary>
    <Browsable(True), TypeConverterAttribute(GetType(ChartPointStyle))>
    Public Property PointStyle As String = "circle"
    <Browsable(True)>
    Public Property LineTension As Single = 0.1F
    <Browsable(True)>
    Public Property SteppedLine As Boolean = False

   


End Class
