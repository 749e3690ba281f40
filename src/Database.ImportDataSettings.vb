''' <summary>
''' Shows ImportDataSetting in PropertyGrid1 on load, so callers assign it before showing.
''' </summary>
Public Class FormImportDataSettings
    Public ImportDataSetting As ImportCSVDataSettings
    Private Sub FormImportDataSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        PropertyGrid1.SelectedObject = ImportDataSetting
    End Sub
End Class
