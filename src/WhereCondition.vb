''' <summary>
''' Stores one filter condition as four strings, set together by the constructor and each exposed
''' through a read-write property. No part is checked or converted, so any text, including Nothing,
''' is kept as given.
''' </summary>
<Serializable>
Public Class WhereCondition

    Private _operand, _field, _comparator, _value As String

    ''' <summary>
    ''' Parameters are positional: op, field, comp and val fill operand, field, comparator and value
    ''' in that order.
    ''' </summary>
    Sub New(op As String, field As String, comp As String, val As String)
        Me._operand = op
        Me._field = field
        Me._comparator = comp
        Me._value = val
    End Sub

    Property Operand As String
        Get
            Return _operand
        End Get
        Set(value As String)
            Me._operand = value
        End Set
    End Property

    Property Field As String
        Get
            Return Me._field
        End Get
        Set(value As String)
            Me._field = value
        End Set
    End Property

    Property Comparator As String
        Get
            Return Me._comparator
        End Get
        Set(value As String)
            Me._comparator = value
        End Set
    End Property

    Property Value As String
        Get
            Return Me._value
        End Get
        Set(value As String)
            Me._value = value
        End Set
    End Property

End Class
