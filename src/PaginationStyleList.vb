''' <summary>
''' Presents a closed dropdown of four pagination style names for a string property in a property
''' grid.
''' </summary>
Public Class PaginationStyleList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' Spelling and casing, such as Prevnext, are returned unchanged, so the stored value
        ' matches these strings character for character.
        Dim arPaginationStyle() As String = {"NumericPrevNext", "Prevnext", "LoadMore", "InifinteScroll"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arPaginationStyle)
    End Function

    ''' <summary>
    ''' True limits entry to these four.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
