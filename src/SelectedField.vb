''' <summary>
''' Wraps one field name given to the constructor, kept in a serializable, writable property.
''' </summary>
<Serializable>
Public Class SelectedField

    Sub New(n As String)
        Me.FieldName = n
    End Sub

    Property FieldName As String
   
End Class
