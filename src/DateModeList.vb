' Gives a string property a fixed, exclusive dropdown of Single, Multiple and Range, so the grid
' accepts only these three spellings and offers no blank entry to clear it.
Imports System.ComponentModel
Public Class DateModeList
    Inherits StringConverter
    Public Overrides Function GetStandardValuesSupported(context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
    Public Overrides Function GetStandardValues(context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim CodeType() As String = {"Single", "Multiple", "Range"}
        Return New TypeConverter.StandardValuesCollection(CodeType)
    End Function
    Public Overrides Function GetStandardValuesExclusive(context As ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
