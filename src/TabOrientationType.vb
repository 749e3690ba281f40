''' <summary>
''' Suggests four tab orientations, horizontal or vertical each with an End variant, for a property
''' in a property grid.
''' </summary>
Public Class TabOrientationType
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' Values contain spaces, so a picked entry such as Vertical End is one string.
        Dim arTabTypeList() As String = {"Horizontal", "Horizontal End", "Vertical", "Vertical End"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arTabTypeList)
    End Function

    ''' <summary>
    ''' False leaves the field open to typed values.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
