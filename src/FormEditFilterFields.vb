Public Class FormEditFilterFields

    Public Property SelecteFields As String = ""
    ' One row per condition of the WHERE (or HAVING) text; GroupByStatement is used only as the row holder.
    Dim conditions As List(Of GroupByStatement)
    ''' <summary>The fields offered for a condition: the WHERE text works on the active table's fields.</summary>
    Protected Overridable Function ConditionFields() As IEnumerable(Of String)
        Return FormHome.ActTable.Fields.Select(Function(f) f.FieldName)
    End Function

    Private Sub FormEditFilterFields_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        conditions = New List(Of GroupByStatement)
        Dim FieldList As New List(Of String)
        ' The blank item lets the empty rows and cleared cells hold "" as a valid combo value.
        FieldList.Add("")

        ' The text is split on " AND " exactly as written and joined back the same way on OK, so
        ' conditions joined with OR, or a BETWEEN ... AND ..., come back unchanged.
        If SelecteFields IsNot Nothing AndAlso SelecteFields.Trim() <> "" Then
            For Each condition As String In SelecteFields.Trim().Split(New String() {" AND "}, StringSplitOptions.None)
                If condition.Trim() <> "" Then
                    conditions.Add(New GroupByStatement(condition.Trim()))
                    FieldList.Add(condition.Trim())
                End If
            Next
        End If

        ' New rows cannot be added in the grid, so nine blank rows give space for new conditions.
        For i = 0 To 8
            conditions.Add(New GroupByStatement(""))
        Next

        For Each fieldName As String In ConditionFields()
            If FieldList.Contains(fieldName) = False Then
                FieldList.Add(fieldName)
            End If
        Next

        WhereGridView.AutoGenerateColumns = False
        WhereGridView.AutoSize = True
        WhereGridView.DataSource = conditions
        WhereGridView.Columns.Clear()

        With (WhereGridView)
            Dim combo As System.Windows.Forms.DataGridViewComboBoxColumn = FormQueryCreator.CreateDatagridComboBox("Field", FieldList, 1, "")
            combo.FlatStyle = FlatStyle.Flat
            .Columns.Add(combo)
        End With
    End Sub

    Private Sub WhereGridView_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles WhereGridView.CellClick
        WhereGridView.BeginEdit(False)
    End Sub

    Private Sub WhereGridView_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles WhereGridView.DataError
        e.Cancel = True
    End Sub

    Private Sub WhereGridView_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles WhereGridView.EditingControlShowing
        Dim comboBoxControl As ComboBox = TryCast(e.Control, ComboBox)
        If comboBoxControl IsNot Nothing Then
            ' DropDown lets a whole condition be typed after picking a field, e.g. status='active'.
            comboBoxControl.DropDownStyle = ComboBoxStyle.DropDown
        End If
    End Sub

    Private Sub WhereGridView_Validating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles WhereGridView.CellValidating
        Dim comboBoxControl = CType(DirectCast(sender, DataGridView).EditingControl, DataGridViewComboBoxEditingControl)

        If comboBoxControl IsNot Nothing Then
            Dim grid = comboBoxControl.EditingControlDataGridView
            Dim newText = comboBoxControl.Text

            ' Typed text is added to the editing control and the column items so the cell keeps it.
            If comboBoxControl.Items.IndexOf(newText) = -1 Then
                comboBoxControl.Items.Add(newText)
                Dim column = CType(grid.Columns(grid.CurrentCell.ColumnIndex), DataGridViewComboBoxColumn)
                If column IsNot Nothing Then
                    column.Items.Add(newText)
                End If
                grid.CurrentCell.Value = newText
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim items As New List(Of String)
        For Each condition As GroupByStatement In conditions
            If condition.Field <> "" Then
                items.Add(condition.Field)
            End If
        Next
        SelecteFields = String.Join(" AND ", items)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
