''' <summary>
''' Holds one ORDER BY entry as a field string and a sort string, with sort defaulting to "ASC" when
''' not given. Both are plain read-write properties on a serializable class.
''' </summary>
<Serializable()>
Public Class OrderByStatement

    Private _sort, _field As String

    Sub New(field As String, Optional sort As String = "ASC")
        _sort = sort
        _field = field
    End Sub

    Property Field As String
        Get
            Return Me._field
        End Get
        Set(value As String)
            Me._field = value
        End Set
    End Property

    Property Sort As String
        Get
            Return _sort
        End Get
        Set(value As String)
            Me._sort = value
        End Set
    End Property

End Class
