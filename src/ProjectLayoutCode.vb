''' <summary>
''' One layout template file of the framework: its file name and its text, which publishing rewrites.
''' </summary>
<Serializable()>
Public Class ProjectLayoutCode
    Public Sub New(ByVal name As String, ByVal code As String)
        Me.Name = name
        Me.Code = code
    End Sub
    Public Property Name As String
    Public Property Code As String
End Class
