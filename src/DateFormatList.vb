' Restricts a string property to one of three fixed names, DateOnly, TimeOnly or DateTime, shown
' as a dropdown that accepts no other text because the values are exclusive.
Imports System.ComponentModel
Public Class DateFormatList
    Inherits StringConverter
    Public Overrides Function GetStandardValuesSupported(context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
    Public Overrides Function GetStandardValues(context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim CodeType() As String = {"DateOnly", "TimeOnly", "DateTime"}
        Return New TypeConverter.StandardValuesCollection(CodeType)
    End Function
    Public Overrides Function GetStandardValuesExclusive(context As ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
