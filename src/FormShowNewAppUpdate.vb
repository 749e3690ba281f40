''' <summary>
''' Shows the page of a new program version. FormHome.DownloadAppUpdateCompletedHander navigates
''' WebBrowser1 to the address the update check returned; the form shows itself once the page has
''' loaded.
''' </summary>
Public Class FormShowNewAppUpdate

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        If Not Visible Then
            Show()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
