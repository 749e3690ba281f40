''' <summary>
''' Lists ten point marker style names for a chart property as dropdown suggestions in a property
''' grid.
''' </summary>
Public Class ChartPointStyle
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' Mixed-case names such as crossRot and rectRounded are returned exactly as written.
        Dim arChartPointStyle() As String = {"circle", "cross", "crossRot", "dash", "line", _
        "rect", "rectRounded", "rectRot", "star", "triangle"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arChartPointStyle)
    End Function

    ''' <summary>
    ''' False lets the user type a style that is not in the list, so the property may hold any
    ''' string.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
