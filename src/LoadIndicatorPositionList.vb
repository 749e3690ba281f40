''' <summary>
''' Gives a closed property-grid dropdown of five placement styles for a loading indicator.
''' </summary>
Public Class LoadIndicatorPositionList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' An entry may hold two space-separated words, such as parallax white, and is still
        ' returned as one string.
        Dim arLoadTypeList() As String = {"static", "parallax white", "parallax dark", "fullpage-parallax white", "fullpage-parallax dark"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arLoadTypeList)
    End Function

    ''' <summary>
    ''' True keeps the choice to these five entries.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
