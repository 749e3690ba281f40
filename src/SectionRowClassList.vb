''' <summary>
''' Suggests fifteen CSS class names for a section row, covering gutter sizes, horizontal
''' justification, auto margins and vertical alignment, with an empty first entry.
''' </summary>
Public Class SectionRowClassList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' The empty first entry lets the row class be left blank.
        Dim arTypeClasses() As String = {"", "no-gutters", "sm-gutters", "md-gutters", "lg-gutters", _
        "justify-content-start", "justify-content-center", "justify-content-end", "justify-content-around", "justify-content-between", _
        "mx-auto", "my-auto", "align-items-start", "align-items-center", "align-items-end"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arTypeClasses)
    End Function

    ''' <summary>
    ''' False allows any typed string, such as two class names separated by a space, since each
    ''' listed entry is a single class.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
