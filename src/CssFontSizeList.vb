''' <summary>
''' Suggests thirteen pixel font sizes, from 10px to 70px, for a string property edited in a
''' property grid.
''' </summary>
Public Class CssFontSizeList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' Every value carries its px unit, so a picked entry is a complete size string rather than
        ' a bare number.
        Dim arWidgetSizeList() As String = {"10px", "15px", "18px", "20px", "25px", "28px", "30px", "36px", "40px", "48px", "50px", "60px", "70px"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arWidgetSizeList)
    End Function

    ''' <summary>
    ''' False leaves the field editable, so a size outside the list, such as 22px, can still be
    ''' typed in.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
