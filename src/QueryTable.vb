' Represents a table added to the query by its real name, an alias and the list of its QueryField
' columns. Every assignment to TableAlias calls FormQueryCreator.SetStatement, including edits
' from the bound text box in the table window. The constructor stores the alias directly, without
' that call.
Imports System.ComponentModel

<Serializable>
Public Class QueryTable
    Private _tablename, _tablealias As String
    Private _fields As List(Of QueryField)
    Private _righttable, _jointype, _jointableAlias As String

    ''' <summary>
    ''' The list is stored as passed, not copied. The table window's grid is bound to this same
    ''' list, so changes through either are seen by both.
    ''' </summary>
    Sub New(tn As String, ta As String, fields As List(Of QueryField))
        Me._tablename = tn
        Me._tablealias = ta
        Me._fields = fields
    End Sub

    <DisplayName("Alias")>
    Property Fields As List(Of QueryField)
        Get
            Return _fields
        End Get
        Set(value As List(Of QueryField))
            Me._fields = value
        End Set
    End Property

    <[ReadOnly](True), DisplayName("Alias")>
    Property TableName As String
        Get
            Return _tablename
        End Get
        Set(value As String)
            Me._tablename = value
        End Set
    End Property

    <DisplayName("Alias")>
    Property TableAlias As String
        Get
            Return _tablealias
        End Get
        Set(value As String)
            Me._tablealias = value
            FormQueryCreator.SetStatement()
        End Set
    End Property
End Class
