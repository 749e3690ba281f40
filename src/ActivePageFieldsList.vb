''' <summary>
''' Field names of the page shown by the selected page component, from
''' FormHome.ActivePageFieldsList, which starts with an empty entry.
''' </summary>
Public Class ActivePageFieldsList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(FormHome.ActivePageFieldsList.ToArray())
    End Function

    ''' <summary>
    ''' False lets another field name, or a bind value starting with a colon, be typed.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
