' Records one join drawn between two table windows. It keeps the two windows, the row index of the
' joined field in each, and the line shape drawn between them, plus plain properties for the
' fields and tables involved. The constructor marks the join by giving both rows and the line one
' random colour from AppFunc.RandomColor and by clearing those rows' selection.
Imports Microsoft.VisualBasic.PowerPacks

<Serializable()>
Public Class TableJoinGraph
    Private mFromTable As FormQueryTable
    Private mJoinTable As FormQueryTable
    Private mFromIndex As Int32
    Private mJoinIndex As Int32

    Dim mgraphimg As LineShape

    Public Sub New(ByVal oFromtable As FormQueryTable, ByVal ojointable As FormQueryTable, ByVal oFromindex As Int32, ByVal ojoinindex As Int32, ByVal ographimg As LineShape)
        ' All fields are assigned before any grid is touched, so they keep their values even when
        ' colouring fails, as for an index outside a grid's rows. The exception is then swallowed
        ' and the remaining styling is skipped.
        Try
            Me.mFromIndex = oFromindex
            Me.mFromTable = oFromtable
            Me.mJoinIndex = ojoinindex
            Me.mJoinTable = ojointable
            Me.mgraphimg = ographimg

            Dim color = AppFunc.RandomColor(50)

            oFromtable.DataGridViewDragDrop2.Rows(oFromindex).DefaultCellStyle.BackColor = color
            oFromtable.DataGridViewDragDrop2.Rows(oFromindex).Selected = False

            ojointable.DataGridViewDragDrop2.Rows(ojoinindex).Selected = False
            ojointable.DataGridViewDragDrop2.Rows(ojoinindex).DefaultCellStyle.BackColor = color
            ' LineShape derives from Shape, so the cast reaches BorderColor. The shared colour
            ' pairs the line with the two rows it joins.
            CType(Me.mgraphimg, Shape).BorderColor = color
        Catch ex As Exception

        End Try
    End Sub

    Public Property GraphImg As LineShape
        Get
            Return mgraphimg
        End Get
        Set(value As LineShape)
            mgraphimg = value
        End Set
    End Property

    Public Property FromTable As FormQueryTable
        Get
            Return Me.mFromTable
        End Get
        Set(value As FormQueryTable)
            Me.mFromTable = value
        End Set
    End Property


    Public Property JoinTable As FormQueryTable
        Get
            Return Me.mJoinTable
        End Get
        Set(value As FormQueryTable)
            Me.mJoinTable = value
        End Set
    End Property

    Public Property FromIndex As Integer
        Get
            Return Me.mFromIndex
        End Get
        Set(value As Integer)
            Me.mFromIndex = value
        End Set
    End Property

    Public Property JoinIndex As Integer
        Get
            Return Me.mJoinIndex
        End Get
        Set(value As Integer)
            Me.mJoinIndex = value
        End Set
    End Property


    ''' <summary>
    ''' These properties are auto-implemented and not set by the constructor. They stay Nothing
    ''' until a caller assigns them.
    ''' </summary>
    Property FromField As QueryField
    Property JoinField As QueryField
    Property MainTable As QueryTable
    Property LeftTable As QueryTable
End Class
