''' <summary>
''' Offers four menu layout names as a closed dropdown for a string property in a property grid,
''' rebuilding the array on every GetStandardValues call.
''' </summary>
Public Class AppMenuStyleList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim arMenuStyle() As String = {"Fixed Top", "Fixed Top Left", "Static Left", "Static Top"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arMenuStyle)
    End Function
    ''' <summary>
    ''' Returning True asks the editor for a pick-only list rather than an editable combo box.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
