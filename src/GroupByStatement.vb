''' <summary>
''' Holds one grouping field name, set by the constructor and replaceable through Field; marked
''' serializable.
''' </summary>
<Serializable>
Public Class GroupByStatement

    Private _field As String

    Sub New(field As String)
        Me._field = field
    End Sub

    Property Field As String
        Get
            Return Me._field
        End Get
        Set(value As String)
            Me._field = value
        End Set
    End Property

End Class
