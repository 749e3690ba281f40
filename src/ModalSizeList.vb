''' <summary>
''' Modal sizes sm, md, lg and xl. The generator writes the same value into the modal panel's size
''' and width slots.
''' </summary>
Public Class ModalSizeList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim arModalSize() As String = {"sm", "md", "lg", "xl"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arModalSize)
    End Function

    ''' <summary>
    ''' False lets a width be typed instead of a size.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
