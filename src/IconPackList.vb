''' <summary>
''' Provides a closed dropdown of three icon set names for a property edited in a property grid.
''' </summary>
Public Class IconPackList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' The names appear in the dropdown in this order.
        Dim arDataTypeList() As String = {"Material Icons", "FontAwesome Icons", "SimpleLine Icons"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arDataTypeList)
    End Function

    ''' <summary>
    ''' True removes free text entry, so only one of the listed packs can be chosen.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
