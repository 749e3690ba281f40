''' <summary>
''' Chart types for one dataset: an empty entry, then the chart types of FormHome.ChartTypeList.
''' The generator does not read a dataset's ChartType yet.
''' </summary>
Public Class DatasetChartType
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' The empty entry, the default, leaves the dataset to the chart's own type.
        Dim vCollection As New Collection
        vCollection.Add("")
        For Each vOption As String In FormHome.ChartTypeList
            vCollection.Add(vOption)
        Next
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(vCollection)
    End Function

    ''' <summary>
    ''' True keeps the value to the listed chart types.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
