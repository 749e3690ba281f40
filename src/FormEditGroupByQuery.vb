''' <summary>
''' Lets the user choose group-by fields in a grid of combo boxes and returns them as one
''' comma-separated string. On load, the non-blank entries of SelecteFields become filled rows and
''' nine blank rows follow. The choices are a blank entry, those fields and the active table's field
''' names. Text typed outside the list is added to the choices during validation. The button joins
''' the non-blank rows back into SelecteFields and closes with OK, so callers set the property
''' before showing the form and read it afterwards.
''' </summary>
Public Class FormEditGroupByQuery

    Public Property SelecteFields As String = ""
    Dim groupby As List(Of GroupByStatement)
    Private Sub FormEditGroupByQuery_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        groupby = New List(Of GroupByStatement)
        Dim FieldList As New List(Of String)
        ' The leading blank entry lets a row be set to no field.
        FieldList.Add("")

        If SelecteFields.Trim() <> "" Then
            Dim myfields As List(Of String) = SelecteFields.Trim().Split(",").ToList
            For Each myfield As String In myfields
                If myfield.Trim() <> "" Then
                    ' Each non-blank entry becomes a filled row and a choice, so " a, ,b" gives
                    ' rows a and b.
                    groupby.Add(New GroupByStatement(myfield.Trim()))
                    FieldList.Add(myfield.Trim())
                End If
            Next

        End If

        ' 0 To 8 gives nine empty rows after any loaded fields.
        For i = 0 To 8
            groupby.Add(New GroupByStatement(""))
        Next

        For Each field As TableField In FormHome.ActTable.Fields
            ' Names already taken from the selection are skipped, so no choice appears twice.
            If FieldList.Contains(field.FieldName) = False Then
                FieldList.Add(field.FieldName)
            End If
        Next


        GroupByGridview.AutoGenerateColumns = False
        GroupByGridview.AutoSize = True
        GroupByGridview.DataSource = groupby
        GroupByGridview.Columns.Clear()
      
        With (GroupByGridview)
            Dim combo As System.Windows.Forms.DataGridViewComboBoxColumn = FormQueryCreator.CreateDatagridComboBox("Field", FieldList, 1, "")
            combo.FlatStyle = FlatStyle.Flat
            .Columns.Add(combo)
        End With
    End Sub

    Private Sub GroupByGridview_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GroupByGridview.CellClick
        ' Starting the edit on click opens the combo with one click instead of two.
        GroupByGridview.BeginEdit(False)
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles GroupByGridview.DataError
        ' Cancelling stops the grid's default error dialog, for example when a cell value is not
        ' among the column's items.
        e.Cancel = True
    End Sub

    Private Sub WhereGridView_EditingControlShowing(ByVal sender As Object, _
  ByVal e As DataGridViewEditingControlShowingEventArgs) _
  Handles GroupByGridview.EditingControlShowing
        Dim dataGrid = CType(sender, DataGridView)

        Dim comboBoxControl As ComboBox = e.Control

        If comboBoxControl IsNot Nothing Then
            ' DropDown style allows typing a value that is not in the list.
            comboBoxControl.DropDownStyle = ComboBoxStyle.DropDown
        End If
    End Sub

    Private Sub WhereGridView_Validating(ByVal sender As Object, _
  ByVal e As DataGridViewCellValidatingEventArgs) _
  Handles GroupByGridview.CellValidating
        Dim d As DataGridView = CType(sender, DataGridView)

        Dim comboBoxControl = CType(DirectCast(sender, DataGridView).EditingControl, DataGridViewComboBoxEditingControl)

        If comboBoxControl IsNot Nothing Then
            Dim grid = comboBoxControl.EditingControlDataGridView
            Dim newText = comboBoxControl.Text

            ' The new text goes into both the editor's items and the column's items before it
            ' becomes the cell value, so the grid accepts it.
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

        Dim fields As String = ""
        For Each groupbystmt As GroupByStatement In groupby
            If groupbystmt.Field <> "" Then
                fields = fields & groupbystmt.Field & ", "
            End If
        Next

        ' Every field is followed by ", ", so trimming spaces and then commas turns "a, b, " into
        ' "a, b". With no fields chosen the result is empty.
        SelecteFields = fields.Trim().Trim(",")
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
