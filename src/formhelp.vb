Public Class Formhelp

    '(Click) close the dialog result
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Close also dismisses a modeless form, where DialogResult alone would not.
        Me.Close()
    End Sub



    '(Click) close the dialog result
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    '(load) Form load event
    Private Sub Formhelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Combine with three parts needs .NET 4.0; the page must sit under the sample code folder.
        Dim homepageURL = IO.Path.Combine(FormHome.SystemSampleCodesDirectory, "samplehtml", "functiondescription.html")
        WebBrowser1.Navigate(homepageURL)
    End Sub
End Class
