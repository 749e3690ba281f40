' Describes one column of a table shown in a table window: its name, alias, owning table name and
' whether it is selected. Every assignment to Selected, including one made by grid binding, calls
' FormQueryCreator.UpdateSelectedFields. The constructor writes the field directly and does not
' make that call.
Imports System.ComponentModel

<Serializable>
Public Class QueryField

    Private _fieldname, _fieldalias As String
    Private _selected As Boolean = True
    Private _iscustom As Boolean = False
    Private _tablename As String = ""

    Sub New(fieldname As String, fieldalias As String, fieldtable As String, selected As Boolean)
        Me._fieldname = fieldname
        Me._fieldalias = fieldalias
        Me._selected = selected
        Me._tablename = fieldtable
    End Sub

    Property Selected As Boolean
        Get
            Return _selected
        End Get
        Set(value As Boolean)
            Me._selected = value
            FormQueryCreator.UpdateSelectedFields()
        End Set
    End Property
    ''' <summary>
    ''' These attributes shape the grid's generated columns. FieldName shows read-only, while
    ''' FieldAlias and FieldTable are hidden, which leaves Selected and FieldName as columns 0 and
    ''' 1.
    ''' </summary>
    <[ReadOnly](True)>
    Property FieldName As String
        Get
            Return Me._fieldname
        End Get
        Set(value As String)
            Me._fieldname = value
        End Set
    End Property
    <Browsable(False)>
    Property FieldAlias As String
        Get
            Return Me._fieldalias
        End Get
        Set(value As String)
            Me._fieldalias = value
        End Set
    End Property
    <Browsable(False)>
    Property FieldTable As String
        Get
            Return Me._tablename
        End Get
        Set(value As String)
            Me._tablename = value
        End Set
    End Property
  
End Class
