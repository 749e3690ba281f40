Public Class ChartDatasetView

    Private Sub TableFieldControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TableFieldControl_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter
        Me.BackColor = Color.Aqua
    End Sub

    Private Sub TableFieldControl_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave
        Me.BackColor = Color.Transparent
    End Sub
End Class
