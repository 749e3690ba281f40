' Lets the user reorder selected fields by dropping one SelectedField onto another row of a grid
' bound to a List(Of SelectedField). The drop swaps the two FieldName values rather than moving
' list items. OnMouseDown is overridden with an empty body and does not call the base, so this
' grid never starts a drag itself and the SelectedField data must come from elsewhere.
Imports System.Windows.Forms

Public Class DataGridViewSortable
    Inherits DataGridView

    Public Sub New()
        Me.AllowDrop = True
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
       
    End Sub

    Protected Overrides Sub OnDragOver(e As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragOver(e)
        Dim dragfield As Boolean
        dragfield = New Boolean
        dragfield = Not (e.Data.GetData(GetType(SelectedField)) Is Nothing)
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

            Dim fromField As SelectedField = CType(e.Data.GetData(GetType(SelectedField)), SelectedField)
            Dim toField As SelectedField = CType(DataSource, List(Of SelectedField))(rowIndex)


            ' The name is copied into a new string before the swap. Dropping a row on itself gives
            ' fromField and toField as one item, and the three assignments then leave its name
            ' unchanged.
            Dim temp As String = New String(CType(fromField.FieldName, Char()))
            fromField.FieldName = toField.FieldName
            toField.FieldName = temp
            ' Repaints so the swapped names show, then selects the row that received the drop.
            Refresh()
            Me.Rows(rowIndex).Selected = True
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
