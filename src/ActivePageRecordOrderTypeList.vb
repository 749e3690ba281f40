''' <summary>
''' Sort directions for page records, from FormHome.SqlOrderTypeList, with an empty entry for none.
''' </summary>
Public Class ActivePageRecordOrderTypeList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(FormHome.SqlOrderTypeList.ToArray())
    End Function

    ''' <summary>
    ''' False lets a bind value starting with a colon be typed; the generator passes it on as a
    ''' bound sort type.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
