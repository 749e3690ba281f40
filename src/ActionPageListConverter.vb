''' <summary>
''' Pages to go to after a record is added, edited or deleted, from FormHome.ActionPageList.
''' FormHome rebuilds that list for the table being edited, as quoted path expressions such as
''' '/orders' or '/orders/view/' + this.id.
''' </summary>
Public Class ActionPageListConverter
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(FormHome.ActionPageList.ToArray())
    End Function

    ''' <summary>
    ''' False lets another path expression be typed.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
