''' <summary>
''' Project settings dialog. The grid edits FormHome.SystemConfig in place, so every change is
''' kept as it is made; Okay only closes the dialog.
''' </summary>
Public Class FormProjectSettings

    Private Sub FormProjectSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' SystemConfig is replaced when a project is created or opened, so the grid is pointed at
        ' the current object each time the dialog opens.
        PropertyGrid1.SelectedObject = FormHome.SystemConfig
    End Sub

End Class
