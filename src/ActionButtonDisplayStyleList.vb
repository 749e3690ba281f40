''' <summary>
''' Display styles for the edit, view and delete buttons of a list record, from
''' FormHome.ActionButtonDisplayStyleList.
''' </summary>
Public Class ActionButtonDisplayStyleList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(FormHome.ActionButtonDisplayStyleList)
    End Function

    ''' <summary>
    ''' True keeps the value to the listed styles; the generator tests for Dropdown.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
