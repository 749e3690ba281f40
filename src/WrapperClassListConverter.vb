''' <summary>
''' Suggests thirteen wrapper CSS classes for a property in a property grid: an empty entry, card,
''' nine background colors and two text colors.
''' </summary>
Public Class WrapperClassListConverter
    Inherits System.ComponentModel.StringConverter

    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' The empty first entry lets the wrapper carry no class.
        Dim arDataTypeList() As String = {"", "card", "bg-light", "bg-primary", "bg-secondary", _
                                      "bg-info", "bg-warning", "bg-danger", "bg-success", "bg-white", _
                                      "bg-dark", "text-dark", "text-white"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arDataTypeList)
    End Function

    ''' <summary>
    ''' False keeps free typing open, so a combination such as card bg-light can be entered by hand.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
