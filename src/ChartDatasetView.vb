Public Class ChartDatasetView

    Private Sub TableFieldControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ' The docked panel and its children cover the whole control, so their events count too.
    Private Sub TableFieldControl_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter, Panel1.MouseEnter, Label1.MouseEnter, PictureBox1.MouseEnter, Button1.MouseEnter, Button2.MouseEnter
        Me.BackColor = Color.Aqua
    End Sub

    Private Sub TableFieldControl_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave, Panel1.MouseLeave, Label1.MouseLeave, PictureBox1.MouseLeave, Button1.MouseLeave, Button2.MouseLeave
        Me.BackColor = Color.Transparent
    End Sub
End Class
