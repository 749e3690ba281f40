' Represents one output column of the built query as a field name, with values for output, alias,
' aggregate, grouping and ordering. Only the Aggregate setter does more than store its value: it
' also derives an alias from the aggregate and FormQueryCreator.CompareField. Output starts True,
' GroupBy False and the strings empty, except OrderPosition, which starts as Nothing.
Imports Newtonsoft.Json

<Serializable>
Public Class QueryFieldExpression


    Private m_output As Boolean = True
    Private m_fieldname As String = ""
    Private m_fieldalias As String = ""
    Private m_aggre As String = ""
    Private m_groupby As Boolean = False
    Private m_orderby As String = ""
    Private m_orderpos As String

    ''' <summary>
    ''' FormQueryTable removes an expression when this name, trimmed, starts with its table's alias
    ''' and a dot. Only names given in that form are dropped when their table window closes.
    ''' </summary>
    Sub New(n As String)
        Me.FieldName = n
    End Sub

    Public Property Output As Boolean
        Get
            Return m_output
        End Get
        Set(value As Boolean)
            m_output = value
        End Set
    End Property

    Public Property FieldName As String
        Get
            Return m_fieldname
        End Get
        Set(value As String)
            m_fieldname = value
        End Set
    End Property

    Public Property FieldAlias As String
        Get
            Return m_fieldalias
        End Get
        Set(value As String)
            m_fieldalias = value
        End Set
    End Property

    Public Property Aggregate As String
        Get
            Return m_aggre
        End Get
        Set(value As String)
            ' Setting a non-blank Aggregate overwrites any FieldAlias already given. For example, " Count " on
            ' a field gives "count_of_" followed by CompareField(FieldName). Set FieldName first;
            ' a Nothing value throws on Trim.
            m_aggre = value
            If value.Trim <> "" Then Me.FieldAlias = value.Trim.ToLower & "_of_" & FormQueryCreator.CompareField(Me.FieldName)
        End Set
    End Property

    Public Property GroupBy As Boolean
        Get
            Return m_groupby
        End Get
        Set(value As Boolean)
            m_groupby = value
        End Set
    End Property

    Public Property OrderBy As String
        Get
            Return m_orderby
        End Get
        Set(value As String)
            Me.m_orderby = value
        End Set
    End Property

    Public Property OrderPosition As String
        Get
            Return m_orderpos
        End Get
        Set(value As String)
            Me.m_orderpos = value
        End Set
    End Property
End Class
