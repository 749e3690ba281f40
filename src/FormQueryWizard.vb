''' <summary>
''' Lets the user build a query's field list in a grid bound to SelectedFields, one row per
''' QueryFieldExpression, with columns for field, alias, aggregate, grouping, sort direction and
''' sort position. UpdateSelectedFields rebuilds all six columns from scratch, taking field names
''' from FormHome.ActTable and column helpers from FormQueryCreator. It runs on load and again after
''' each sort change. Changing a row's sort direction keeps the OrderPosition values numbered from 1
''' without gaps and refills SortOrdercounter, the choices offered in the SortOrder column. Click
''' and editing handlers open cells for edit at once, and the Field column also accepts typed names
''' that are not in its list.
''' </summary>
Public Class FormQueryWizard


    Public SelectedFields As List(Of QueryFieldExpression)
    ''' <summary>
    ''' Choices for the SortOrder combo column, refilled with 1 up to the number of sorted rows
    ''' whenever a sort direction changes.
    ''' </summary>
    Dim SortOrdercounter As New List(Of String) From {"1"}
    Dim compr As New List(Of String) From {"", "ASC", "DESC"}
    Dim aggr As New List(Of String) From {"", "COUNT", "SUM", "AVG", "MAX", "MIN"}
    ''' <summary>
    ''' Column indexes follow the order in which UpdateSelectedFields adds columns, so 0 is Field,
    ''' the one combo that accepts free text.
    ''' </summary>
    Dim editablfields() As Integer = {0}
    ''' <summary>
    ''' These are the combo columns whose list drops down on click: 2 is Aggregate, 4 is Sort and 5
    ''' is SortOrder.
    ''' </summary>
    Dim dropablesfields() As Integer = {2, 4, 5}

    Private Sub FormQueryWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateSelectedFields()
    End Sub

    Public Sub UpdateSelectedFields()

        Try

            SelectedFieldsGridView.AutoGenerateColumns = False
            SelectedFieldsGridView.AutoSize = True
            ' Clearing the columns and resetting the source before rebinding makes the grid pick
            ' up the current SelectedFields and choice lists, which change between calls.
            SelectedFieldsGridView.Columns.Clear()

            SelectedFieldsGridView.DataSource = Nothing
            SelectedFieldsGridView.DataSource = SelectedFields
            ' The leading empty entry lets a row have no field chosen.
            Dim cols As New List(Of String) From {""}
            For Each col As TableField In FormHome.ActTable.Fields
                cols.Add(col.FieldName)
            Next
            With SelectedFieldsGridView
                .Columns.Add(FormQueryCreator.CreateDatagridComboBox("FieldName", cols, 1, "Field"))
                .Columns.Add(FormQueryCreator.CreateDatagridTextBox("FieldAlias", "Alias"))
                .Columns.Add(FormQueryCreator.CreateDatagridComboBox("Aggregate", aggr, 1, "Aggregate"))
                .Columns.Add(FormQueryCreator.CreateDatagridCheckBox("GroupBy", "Group"))
                .Columns.Add(FormQueryCreator.CreateDatagridComboBox("OrderBy", compr, 1, "Sort"))
                .Columns.Add(FormQueryCreator.CreateDatagridComboBox("OrderPosition", SortOrdercounter, 1, "SortOrder"))
            End With

            SelectedFieldsGridView.Columns("GroupBy").Width = 30
            SelectedFieldsGridView.Columns("OrderBy").Width = 40
            SelectedFieldsGridView.Columns("Aggregate").Width = 40
            SelectedFieldsGridView.Columns("OrderPosition").Width = 60
            SelectedFieldsGridView.Columns("FieldAlias").Width = 140


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub SelectedFieldsGridView_CellValueChanged(sender As Object, e As  _
    System.Windows.Forms.DataGridViewCellEventArgs) Handles SelectedFieldsGridView.CellValueChanged
        Try


            ' Column 4 is the Sort (OrderBy) column.
            If e.ColumnIndex = 4 Then
                Dim sortControl As String = SelectedFieldsGridView.CurrentCell.Value
                Dim sortPosition = SelectedFieldsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex + 1)
                Dim expr As QueryFieldExpression = SelectedFields(e.RowIndex)
                Dim SortedNumb As Integer = 0

                ' SortedNumb counts the rows in the bound list whose OrderBy is not empty.
                For Each cp As QueryFieldExpression In SelectedFields
                    If Not cp.OrderBy = "" Then
                        SortedNumb += 1
                    End If
                Next

                If sortControl = "" Then
                    Dim oldPosition As String = expr.OrderPosition
                    expr.OrderPosition = ""
                    ' This closes the gap left by the cleared row. With positions 1, 2 and 3,
                    ' unsorting the row at 2 moves the row at 3 to 2.
                    If Not oldPosition = "" Then
                        For Each cp As QueryFieldExpression In SelectedFields
                            If Not cp.OrderPosition = "" AndAlso CInt(cp.OrderPosition) > CInt(oldPosition) Then
                                cp.OrderPosition = CInt(cp.OrderPosition) - 1
                            End If
                        Next
                    End If
                ElseIf expr.OrderPosition = "" Then
                    ' A newly sorted row takes the current count of sorted rows, which puts it last in
                    ' the order.
                    expr.OrderPosition = SortedNumb
                End If

                SortOrdercounter.Clear()

                ' With three sorted rows the SortOrder choices become 1, 2 and 3, and each integer
                ' is converted to a string as it is added.
                For i = 1 To SortedNumb
                    SortOrdercounter.Add(i)
                Next
                ' The rebuild is deferred with BeginInvoke until this handler has returned,
                ' because UpdateSelectedFields clears the columns of the grid that is raising the
                ' event.
                Me.BeginInvoke(New MethodInvoker(AddressOf UpdateSelectedFields))
            ElseIf e.ColumnIndex = 5 Then
            End If

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub SelectedFieldsGridView_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SelectedFieldsGridView.CellClick

        Try

            ' Every branch enters edit mode on a single click, and combo columns also open their
            ' list. Any exception here is swallowed.
            If editablfields.Contains(e.ColumnIndex) Then

                SelectedFieldsGridView.BeginEdit(False)

            ElseIf dropablesfields.Contains(e.ColumnIndex) Then

                SelectedFieldsGridView.BeginEdit(False)
                Dim dro As DataGridViewComboBoxEditingControl
                dro = SelectedFieldsGridView.EditingControl
                dro.DroppedDown = True

            Else
                SelectedFieldsGridView.BeginEdit(False)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub SelectedFieldsGridView_EditingControlShowing(sender As Object, e As  _
       System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles _
       SelectedFieldsGridView.EditingControlShowing
        ' DropDown style lets the Field column take typed text instead of only list items.
        If editablfields.Contains(SelectedFieldsGridView.CurrentCellAddress.X) Then
            Dim cb As ComboBox = CType(e.Control, ComboBox)
            If cb IsNot Nothing Then
                cb.DropDownStyle = ComboBoxStyle.DropDown
            End If
        End If
    End Sub

    Private Sub SelectedFieldsGridView_Validating(sender As Object, e As  _
    System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles SelectedFieldsGridView.CellValidating
        ' A typed field name that is not yet in the list is added to both the editing control and
        ' the column's Items, then stored in the cell, so the combo cell accepts it as a valid
        ' value.
        If editablfields.Contains(e.ColumnIndex) Then
            Dim cb As DataGridViewComboBoxEditingControl = CType(CType(sender,  _
            DataGridView).EditingControl, DataGridViewComboBoxEditingControl)
            If cb IsNot Nothing Then
                Dim dgv As DataGridView = cb.EditingControlDataGridView
                Dim val As Object = cb.Text
                If cb.Items.IndexOf(val) = -1 Then
                    cb.Items.Add(val)
                    Dim col As DataGridViewComboBoxColumn = CType(dgv.Columns(dgv. _
                    CurrentCell.ColumnIndex), DataGridViewComboBoxColumn)
                    If col IsNot Nothing Then
                        col.Items.Add(val)
                    End If

                    dgv.CurrentCell.Value = val
                End If
            End If
        End If
    End Sub


    Private Sub SelectedFieldsGridView_DataError(sender As Object, e As _
    System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles SelectedFieldsGridView.DataError

        ' Handling this event keeps the grid from showing its default error dialog for values it
        ' cannot format or parse.
        e.Cancel = True
    End Sub

End Class
