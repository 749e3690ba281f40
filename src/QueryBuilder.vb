' Holds the state of a visual query as serializable collections: the tables added, the output
' field expressions and the where conditions. Callers change these lists in place or replace them
' through the setters.
Imports System.ComponentModel

<Serializable()> _
Public Class QueryBuilder

    Private _tables As New List(Of QueryTable)
    Private _wherecondition As New List(Of WhereCondition)
    Sub New()
        ' The range 0 To 8 is inclusive, so this seeds nine blank conditions. Each has connector
        ' "AND", operator "=" and empty operands, so the where list starts with fixed rows.
        For i = 0 To 8
            Me._wherecondition.Add(New WhereCondition("AND", "", "=", ""))
        Next

    End Sub

    Property Tables As List(Of QueryTable)
        Get
            Return _tables
        End Get
        Set(value As List(Of QueryTable))
            Me._tables = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other two lists, a BindingList raises change notifications to controls bound to
    ''' it.
    ''' </summary>
    Private _fields As New BindingList(Of QueryFieldExpression)
    Property Fields As BindingList(Of QueryFieldExpression)
        Get
            Return _fields
        End Get
        Set(value As BindingList(Of QueryFieldExpression))
            Me._fields = value
        End Set
    End Property


    Property WhereStatements As List(Of WhereCondition)
        Get
            Return Me._wherecondition
        End Get
        Set(value As List(Of WhereCondition))
            Me._wherecondition = value
        End Set
    End Property

End Class
