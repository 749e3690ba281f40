''' <summary>
''' Gives a closed dropdown of three wizard step styles for a property in a property grid.
''' </summary>
Public Class WizardStyleList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' The capitalized words are returned as written, in this order.
        Dim arWizardStyleList() As String = {"Square", "Circle", "Tab"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arWizardStyleList)
    End Function

    ''' <summary>
    ''' True restricts the property grid to these three choices.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
