''' <summary>
''' Restricts a database-type property to three fixed engine names through a property-grid dropdown.
''' </summary>
Public Class DatabaseTypeList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' These uppercase spellings are what the property receives when one is picked.
        Dim arDatabaseTypeList() As String = {"MYSQL", "SQLITE", "POSTGRE"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arDatabaseTypeList)
    End Function

    ''' <summary>
    ''' True makes this a closed list, so the editor offers only these three values.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
