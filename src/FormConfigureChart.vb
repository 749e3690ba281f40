''' <summary>
''' Edits chart datasets in a property grid. ChartDataSetEditor sets Datasets and reads it back
''' after OK; the list on the left adds and removes datasets. FormChartConfig sets ActiveDataset
''' instead, and then only that dataset is shown and edited in place.
''' </summary>
Public Class FormConfigureChart
    Public Property Datasets As List(Of ChartDataset)
    Public Property ActiveDataset As ChartDataset

    ''' <summary>
    ''' Add and Remove work on this copy, so Cancel leaves the chart's list as it was. Property
    ''' changes are made on the datasets themselves.
    ''' </summary>
    Dim EditList As New List(Of ChartDataset)

    Private Sub FormConfigureChart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ActiveDataset IsNot Nothing Then
            PanelList.Visible = False
            DatasetPropertyGrid.SelectedObject = ActiveDataset
        Else
            PanelList.Visible = True
            EditList = New List(Of ChartDataset)
            If Datasets IsNot Nothing Then
                EditList.AddRange(Datasets)
            End If
            FillDatasetList(0)
        End If
    End Sub

    Private Sub FillDatasetList(ByVal selindex As Integer)
        ListBoxDatasets.Items.Clear()
        For Each ds As ChartDataset In EditList
            ListBoxDatasets.Items.Add(ds)
        Next
        If selindex >= ListBoxDatasets.Items.Count Then
            selindex = ListBoxDatasets.Items.Count - 1
        End If
        ListBoxDatasets.SelectedIndex = selindex
        If selindex < 0 Then
            DatasetPropertyGrid.SelectedObject = Nothing
        End If
    End Sub

    Private Sub ListBoxDatasets_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxDatasets.SelectedIndexChanged
        If ListBoxDatasets.SelectedIndex >= 0 Then
            DatasetPropertyGrid.SelectedObject = ListBoxDatasets.SelectedItem
        End If
    End Sub

    Private Sub DatasetPropertyGrid_PropertyValueChanged(s As Object, e As PropertyValueChangedEventArgs) Handles DatasetPropertyGrid.PropertyValueChanged
        ' The list shows the titles, so a new title is shown at once.
        If PanelList.Visible And e.ChangedItem.PropertyDescriptor.Name = "Title" Then
            FillDatasetList(ListBoxDatasets.SelectedIndex)
        End If
    End Sub

    Private Sub ButtonAdd_Click(sender As Object, e As EventArgs) Handles ButtonAdd.Click
        EditList.Add(New ChartDataset("Dataset " & (EditList.Count + 1)))
        FillDatasetList(EditList.Count - 1)
    End Sub

    Private Sub ButtonRemove_Click(sender As Object, e As EventArgs) Handles ButtonRemove.Click
        Dim index As Integer = ListBoxDatasets.SelectedIndex
        If index >= 0 Then
            EditList.RemoveAt(index)
            FillDatasetList(index)
        End If
    End Sub

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        If ActiveDataset Is Nothing Then
            Datasets = EditList
        End If
    End Sub
End Class
