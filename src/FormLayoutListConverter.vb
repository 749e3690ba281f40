''' <summary>
''' Form layouts, from FormHome.FormLayoutList. The generator looks for the words Horizontal,
''' Vertical, Inline and Label in the value.
''' </summary>
Public Class FormLayoutListConverter
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(FormHome.FormLayoutList)
    End Function

    ''' <summary>
    ''' True keeps the value to the listed layouts.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
