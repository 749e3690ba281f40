''' <summary>
''' Supplies a property-grid dropdown of three JavaScript snippets to run when a form wizard
''' finishes. GetStandardValuesSupported turns the dropdown on, GetStandardValues builds the array
''' again on every call, and GetStandardValuesExclusive limits the editor to these entries.
''' </summary>
Public Class ActionAfterWizardList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' Each entry is raw script text that the property stores exactly as written.
        Dim arActionAfterWizard() As String = {"$router.push('/');", "$emit.requestCompleted('Form Wizard Completed');", "alert('Form Wizard Completed')"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arActionAfterWizard)
    End Function

    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
