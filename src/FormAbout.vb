''' <summary>
''' About box: the program name and FormHome.AppVersion.
''' </summary>
Public Class FormAbout

    Private Sub FormAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelVersion.Text = "Version " & FormHome.AppVersion
    End Sub
End Class
