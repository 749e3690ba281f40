''' <summary>
''' Suggests six password hashing choices, including a no-hashing option, for a property edited in a
''' property grid.
''' </summary>
Public Class PasswordHaslist
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' The entries are labels only; this converter computes no hash itself.
        Dim arHashAlgo() As String = {"PHP_Default", "MD5", "SHA1", "SHA256", "SHA512", "No Hashing"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arHashAlgo)
    End Function

    ''' <summary>
    ''' False lets the user type a name outside the list.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
