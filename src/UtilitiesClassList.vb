''' <summary>
''' Suggests ten utility CSS classes as a property-grid dropdown: my- and py- spacing classes at
''' sizes 1, 3, 4 and 5, plus two border classes.
''' </summary>
Public Class UtilitiesClassList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' Size 2 appears in neither the my- nor the py- series, though it can still be typed.
        Dim arClasses() As String = {"my-1", "my-3", "my-4", "my-5", "py-1", "py-3", "py-4", "py-5", "border-top", "border-bottom"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arClasses)
    End Function

    ''' <summary>
    ''' False lets the property take classes beyond this list.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
