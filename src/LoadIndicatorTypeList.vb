''' <summary>
''' Supplies sixteen loader animation names as a closed dropdown in a property grid, returned in the
''' order declared.
''' </summary>
Public Class LoadIndicatorTypeList
    Inherits System.ComponentModel.StringConverter
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        ' Every name keeps its -loader suffix, so a picked value is the full identifier, such as
        ' pulse-loader, not just pulse.
        Dim arLoadTypeList() As String = {"pulse-loader", "grid-loader", "clip-loader", "rise-loader", _
        "beat-loader", "sync-loader", "rotate-loader", "fade-loader", "pacman-loader", _
        "square-loader", "scale-loader", "skew-loader", "moon-loader", "ring-loader", "bounce-loader", _
        "dot-loader"}
        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(arLoadTypeList)
    End Function

    ''' <summary>
    ''' True stops free typing, so a value set through the grid is one of these sixteen names.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
