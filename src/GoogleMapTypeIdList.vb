Imports System.ComponentModel
''' <summary>
''' Property-grid dropdown of map type ids.
''' </summary>
Public Class GoogleMapTypeIdList
    Inherits StringConverter
    Public Overrides Function GetStandardValuesSupported(context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
    Public Overrides Function GetStandardValues(context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' The ids are kept lowercase exactly as listed; nothing here changes their case.
        Dim CodeType() As String = {"roadmap", "satellite", "hybrid", "terrain"}
        Return New TypeConverter.StandardValuesCollection(CodeType)
    End Function
    ''' <summary>
    ''' True limits the property to these four ids.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(context As ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
