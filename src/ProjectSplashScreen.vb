''' <summary>
''' Splash screen form whose Load handler tests the application title but changes nothing.
''' </summary>
Public NotInheritable Class ProjectSplashScreen

    Private Sub ProjectSplashScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Application title
        If My.Application.Info.Title <> "" Then
        End If


    End Sub

End Class
