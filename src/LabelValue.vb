''' <summary>
''' Holds one label string paired with one value string, both set at construction.
''' </summary>
<Serializable()>
Public Class LabelValue
    Public Sub New(ByVal mlabel As String, ByVal mvalue As String)
        Me.Label = mlabel
        Me.Value = mvalue
    End Sub
    Public Property Label As String
    Public Property Value As String
End Class
