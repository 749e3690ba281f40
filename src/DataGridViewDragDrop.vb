' Lets the user join two table windows by dragging a field from one grid onto a field row of
' another. The grid's rows are the QueryField items of its bound list. Pressing the left button
' over column 1 of a data row starts a drag that carries that row's QueryField. OnDragOver accepts
' only QueryField data held over a row. OnDragDrop then passes both fields to
' FormQueryCreator.JoinTable unless they share a table. DataSource must be a List(Of QueryField)
' for the casts to hold.
Imports System.Windows.Forms

Public Class DataGridViewDragDrop
    Inherits DataGridView

    Public Sub New()
        Me.AllowDrop = True
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)

        ' Get the index of the item the mouse is below.
        Dim hti As HitTestInfo = HitTest(e.X, e.Y)

        ' Only column 1 starts a drag. HitTest gives RowIndex -1 over the column header, so clicks
        ' there never start one.
        If e.Button = MouseButtons.Left AndAlso hti.ColumnIndex = 1 AndAlso hti.RowIndex > -1 Then

            ' The row index is used straight as a list index, which holds only while the grid
            ' shows the list unsorted and unfiltered.
            Dim draggedField As QueryField = CType(Me.DataSource, List(Of QueryField))(hti.RowIndex)

            ' Start the drag-and-drop operation with the field.
            Me.DoDragDrop(draggedField, DragDropEffects.All)

        End If
    End Sub

    Protected Overrides Sub OnDragOver(e As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragOver(e)
        Dim dragfield As Boolean
        dragfield = New Boolean
        dragfield = Not (e.Data.GetData(GetType(QueryField)) Is Nothing)
        ' GetRowIndex converts the drag's screen point to client coordinates first. The effect set
        ' here is what OnDragDrop checks, so a drop away from a row does nothing.
        If dragfield And Me.CanDragDropRow(GetRowIndex(e)) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Protected Overrides Sub OnDragDrop(e As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragDrop(e)
        If e.Effect = DragDropEffects.All Then
            Dim rowIndex As Integer = GetRowIndex(e)

            Dim fromField As QueryField = CType(e.Data.GetData(GetType(QueryField)), QueryField)
            Dim toField As QueryField = CType(DataSource, List(Of QueryField))(rowIndex)

            ' if both fields belong to the same table then do nothing
            If fromField.FieldTable = toField.FieldTable Then
                Exit Sub
            End If
            ' join the table of fromField with the table of toField
            FormQueryCreator.JoinTable(fromField, toField)

        End If
        
    End Sub


    Private Function CanDragDropRow(rowIndex As Integer) As Boolean
        If rowIndex >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    Private Function GetRowIndex(e As DragEventArgs) As Integer
        Dim targetPoint As Point = Me.PointToClient(New Point(e.X, e.Y))
        Return Me.HitTest(targetPoint.X, targetPoint.Y).RowIndex
    End Function

End Class
