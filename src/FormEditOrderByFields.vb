''' <summary>
''' Lets the user edit an ORDER BY clause in a grid. On load, the comma-separated SelecteFields
''' string is parsed into field/sort rows, seven blank rows are added, and the rows are bound to two
''' combo box columns: field names from FormHome.ActActionPage.ListFields, and ASC/DESC. The cell
''' event handlers let the user type values that are not in a combo's list. Button1 rebuilds
''' SelecteFields from the rows that have a field and returns OK, so the caller sets the property
''' before showing the form and reads it afterwards.
''' </summary>
Public Class FormEditOrderByFields

    Public Property SelecteFields As String = ""

    ''' <summary>
    ''' Bound as the grid's data source, so cell edits land in these items, which Button1 then
    ''' reads.
    ''' </summary>
    Dim orderby As List(Of OrderByStatement)

    Private Sub FormEditOrderByQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            orderby = New List(Of OrderByStatement)

            If SelecteFields.Trim <> "" Then
                Dim list As List(Of String) = SelecteFields.Trim.Split(","c).ToList
                For Each item As String In list
                    Dim sublist As List(Of String) = item.Trim.Split(" "c).ToList
                    Dim fieldName As String = sublist.First
                    ' With a single token, Last is the field name itself, so the next check resets
                    ' the sort; "Age" gives ("Age", "ASC") while "Name DESC" gives ("Name",
                    ' "DESC").
                    Dim sortby As String = sublist.Last
                    If sublist.Count < 2 OrElse sortby = "" Then
                        sortby = "ASC"
                    End If
                    orderby.Add(New OrderByStatement(fieldName, sortby))
                Next
            End If

            ' Seven empty rows give the user room to add new sort fields.
            For i = 0 To 6
                orderby.Add(New OrderByStatement("", "ASC"))
            Next

            Dim fields As New List(Of String)
            ' The empty entry lets a row be cleared; Button1 skips rows whose field is empty.
            fields.Add("")
            For Each item In FormHome.ActActionPage.ListFields
                fields.Add(item.FieldName)
            Next


            OrderByGridView.AutoGenerateColumns = False
            OrderByGridView.AutoSize = True
            OrderByGridView.DataSource = orderby
            OrderByGridView.Columns.Clear()

            Dim SortList As New List(Of String)
            SortList.Add("ASC")
            SortList.Add("DESC")

            With OrderByGridView
                Dim comboCol As DataGridViewComboBoxColumn = FormQueryCreator.CreateDatagridComboBox("Field", fields, 1, "")
                comboCol.FlatStyle = FlatStyle.Flat
                Dim SortCol As DataGridViewComboBoxColumn = FormQueryCreator.CreateDatagridComboBox("Sort", SortList, 1, "")
                SortCol.FlatStyle = FlatStyle.Flat

                .Columns.Add(comboCol)
                .Columns.Add(SortCol)
                .Columns("Sort").Width = 80
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GroupByGridview_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles OrderByGridView.CellClick
        ' Starts editing on the first click, so the combo is usable without an extra click.
        OrderByGridView.BeginEdit(False)
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles OrderByGridView.DataError
        ' Suppresses the default error dialog, for example when a parsed field name is not among
        ' the combo's items.
        e.Cancel = True
    End Sub

    Private Sub WhereGridView_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles OrderByGridView.EditingControlShowing
        Dim dgv As DataGridView = CType(sender, DataGridView)

        Dim editingControl As ComboBox = CType(e.Control, ComboBox)
        If editingControl IsNot Nothing Then
            ' DropDown style allows free typing instead of list-only selection.
            editingControl.DropDownStyle = ComboBoxStyle.DropDown
        End If

    End Sub

    Private Sub WhereGridView_Validating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles OrderByGridView.CellValidating
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim editingControl As DataGridViewComboBoxEditingControl = CType(CType(sender, DataGridView).EditingControl, DataGridViewComboBoxEditingControl)

        If editingControl IsNot Nothing Then
            Dim control As DataGridView = editingControl.EditingControlDataGridView
            Dim newValue As Object = editingControl.Text

            ' Typed text that is not in the list is added to both the editor and the column's
            ' items, so the cell value validates.
            If editingControl.Items.IndexOf(newValue) = -1 Then
                editingControl.Items.Add(newValue)
                Dim col As DataGridViewComboBoxColumn = CType(control.Columns(control.CurrentCell.ColumnIndex), DataGridViewComboBoxColumn)
                If col IsNot Nothing Then
                    col.Items.Add(newValue)
                End If
                control.CurrentCell.Value = newValue
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim str As String = ""
        For Each item In orderby
            If item.Field <> "" Then
                str += item.Field + " " + item.Sort + ", "
            End If
        Next
        ' For example, "Name DESC, Age ASC, " is trimmed to "Name DESC, Age ASC,", and the
        ' trailing comma is then removed.
        SelecteFields = str.Trim.Trim(","c)
        ' Setting DialogResult closes the form when it is shown modally.
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
