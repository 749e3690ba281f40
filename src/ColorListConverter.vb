''' <summary>
''' Colour choices for a chart dataset, from FormHome.SelectedColorList. Choosing ChooseColor...
''' opens a colour dialog in the property setter.
''' </summary>
Public Class ColorListConverter
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(FormHome.SelectedColorList)
    End Function

    ''' <summary>
    ''' False keeps the rgba value that a colour pick stores, and lets another colour be typed.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
