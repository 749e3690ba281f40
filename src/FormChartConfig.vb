''' <summary>
''' Edits a chart component: the title and description boxes are bound to ActiveChart, its DataSet
''' is listed in a grid, and datasets are added, edited or removed through the FormConfigureChart
''' dialog. A grid click stores the row index in DIndex, which the edit and remove buttons read.
''' After a change, UpdateBindings rebuilds the bindings. ActiveChart must be set before
''' UpdateBindings runs.
''' </summary>
Public Class FormChartConfig
    Public ActiveChart As ChartComponent
    ''' <summary>
    ''' -1 means no row is chosen; edit and remove act only when this is zero or more.
    ''' </summary>
    Private DIndex As Integer = -1
    Public Sub UpdateBindings()
        ' Clearing first stops a repeat call from adding a second Text binding, which would throw.
        ChTextTitle.DataBindings.Clear()
        ChTextBoxDesc.DataBindings.Clear()
        ChTextTitle.DataBindings.Add("Text", ActiveChart, "Title", True, DataSourceUpdateMode.OnPropertyChanged)
        ChTextBoxDesc.DataBindings.Add("Text", ActiveChart, "Description", True, DataSourceUpdateMode.OnPropertyChanged)
        Try
            ' Setting Nothing first makes the grid rebind even when DataSet is the same list
            ' object.
            ChartDatasetView.DataSource = Nothing
            ChartDatasetView.DataSource = ActiveChart.DataSet
            ChartDatasetView.Columns(0).Width = 120
            ChartDatasetView.ClearSelection()
            PanelRemBtn.Enabled = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The new dataset is added only on OK, so cancelling discards it.
        Dim ds As New ChartDataset("")
        FormConfigureChart.ActiveDataset = ds
        If FormConfigureChart.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ActiveChart.DataSet.Add(ds)
            UpdateBindings()
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If DIndex >= 0 Then
            ActiveChart.DataSet.RemoveAt(DIndex)
            UpdateBindings()
        End If
    End Sub

    Private Sub ChartDatasetView_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles ChartDatasetView.CellClick
        If ChartDatasetView.Rows.Count > 0 Then
            ' A header click gives RowIndex -1, which edit and remove then ignore.
            DIndex = e.RowIndex
            PanelRemBtn.Enabled = True
        Else
            DIndex = -1
            PanelRemBtn.Enabled = False
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If DIndex >= 0 Then
            FormConfigureChart.ActiveDataset = ActiveChart.DataSet(DIndex)
            If FormConfigureChart.ShowDialog() = Windows.Forms.DialogResult.OK Then
                UpdateBindings()
            End If
        End If
    End Sub

    Private Sub ChartDatasetView_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles ChartDatasetView.CellContentClick

    End Sub

    Private Sub ChartDatasetView_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles ChartDatasetView.DataError
        ' Handling this event suppresses the grid's default error dialog for bad cell values.
        e.Cancel = True
    End Sub
End Class
