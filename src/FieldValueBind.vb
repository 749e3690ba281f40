' Pairs a form field name with the value bound to it; the name is hidden in the grid and returned
' by ToString, so a list of these shows each entry by its field name.
Imports System.ComponentModel


<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1903:UseOnlyApiFromTargetedFramework", MessageId:="System.Runtime.Serialization.DataContractAttribute.#ctor(System.String)"), Serializable()> _
Public Class FieldValueBind
    Sub New(ByVal fname As String, ByVal value As String)
        Me.FieldName = fname
        Me.Value = value
    End Sub
    <Browsable(False)>
    Public Property FieldName As String = ""
    <TypeConverterAttribute(GetType(ActiveDesignPageFieldValueList)), DisplayName("Bind Value")>
    Public Property Value As String = ""
    Public Overrides Function ToString() As String
        Return FieldName
    End Function


End Class
