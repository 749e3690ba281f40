''' <summary>
''' Shown at the end of a full publish (BackgroundWorkerPublish_RunWorkerCompleted). Says where the
''' project was published and can open that folder.
''' </summary>
Public Class FormPublishCompleted

    Private Sub FormPublishCompleted_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelProjectDir.Text = "The project was published to:" & vbCrLf & FormHome.ProjectDir
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Opens the folder in Explorer, as the file browser menu of FormHome does.
        Try
            Process.Start("explorer.exe", """" & FormHome.ProjectDir & """")
        Catch ex As Exception
            MsgBox("Error Browsing Folder: " & ex.Message)
        End Try
    End Sub
End Class
