''' <summary>
''' Offers three layout choices for a page container property in a property grid, the first being an
''' empty string.
''' </summary>
Public Class PageContainerLayoutListConverter
    Inherits System.ComponentModel.StringConverter

    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' The leading empty entry lets the user pick no container value at all.
        Dim arDataTypeList() As String = {"", "container", "container-fluid"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arDataTypeList)
    End Function

    ''' <summary>
    ''' False keeps the field editable for values not in the list.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
