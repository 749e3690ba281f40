''' <summary>
''' Bootstrap nav classes for tabs and nav menus. The generator renders nav-pills as pills and
''' anything else as tabs.
''' </summary>
Public Class TabPageNavType
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim arNavType() As String = {"nav-tabs", "nav-pills"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arNavType)
    End Function

    ''' <summary>
    ''' True keeps the value to the two nav classes.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
