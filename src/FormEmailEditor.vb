''' <summary>
''' Edits EmailSettings (SystemConfigurationSettings.EmailSettings) for EmailSettingsEditor. The grid
''' works on a copy, so only OK hands back changed settings.
''' </summary>
Public Class FormEmailEditor

    Public Property EmailSettings As EmailConfigurationSettings

    Private EditSettings As EmailConfigurationSettings

    Private Sub FormEmailEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A new copy is built on every Load, so edits left by an earlier Cancel never reach the
        ' grid; when EmailSettings is Nothing, the grid shows an unfilled new object.
        EditSettings = New EmailConfigurationSettings
        If EmailSettings IsNot Nothing Then
            EditSettings.FromName = EmailSettings.FromName
            EditSettings.Email = EmailSettings.Email
            EditSettings.SMTPHost = EmailSettings.SMTPHost
            EditSettings.SMTPPort = EmailSettings.SMTPPort
            EditSettings.SMTPUsername = EmailSettings.SMTPUsername
            EditSettings.SMTPPassword = EmailSettings.SMTPPassword
        End If
        PropertyGrid1.SelectedObject = EditSettings
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The edited object itself is handed over rather than copied, so EmailSettings then refers
        ' to the same instance as EditSettings.
        EmailSettings = EditSettings
        DialogResult = DialogResult.OK
    End Sub
End Class
