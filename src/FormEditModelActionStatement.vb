''' <summary>
''' Dialog for editing a PHP statement that runs before or after an add, edit, view or delete
''' action. The caller may preset Statement, and reads it back after an OK result.
''' </summary>
Public Class FormEditModelActionStatement
    Property Statement As String = ""
    Private Sub FormEditModelActionStatement_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Info As String = ""
        ' Types are matched case-insensitively. Any other type leaves Info empty, so the label is
        ' blanked.
        If FormHome.ActActionPage.Type.ToLower = "add" Then
            ' Any property name containing "after" means after; anything else, including empty,
            ' means before. Example: type "Edit" with "AfterSave" gives the After Updating text.
            If FormHome.ActEditProp.ToLower.Contains("after") Then
                Info = "Php Statment to Execute After Adding the Record"
            Else
                Info = "Php Statment to Execute Before Adding the Record"
            End If
        ElseIf FormHome.ActActionPage.Type.ToLower = "edit" Then
            If FormHome.ActEditProp.ToLower.Contains("after") Then
                Info = "Php Statment to Execute After Updating the Record"
            Else
                Info = "Php Statment to Execute Before Updating the Record"
            End If
        ElseIf FormHome.ActActionPage.Type.ToLower = "view" Then
            If FormHome.ActEditProp.ToLower.Contains("after") Then
                Info = "Php Statment to Execute After Viewing the Record"
            Else
                Info = "Php Statment to Execute Before Viewing the Record"
            End If
        ElseIf FormHome.ActActionPage.Type.ToLower = "delete" Then
            If FormHome.ActEditProp.ToLower.Contains("after") Then
                Info = "Php Statment to Execute After Deleting the Record"
            Else
                Info = "Php Statment to Execute Before Deleting the Record"
            End If
        End If

        Me.WebBrowser1.DocumentText = FormHome.CodeViews("phpsqlstatementmodelaction")
        Me.Label1.Text = Info
        ' An empty Statement leaves the editor's existing text in place.
        If Me.Statement <> "" Then
            Me.sqleditor_fctb.Text = Me.Statement
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Statement changes only here, so Cancel keeps the caller's original value.
        Me.Statement = Me.sqleditor_fctb.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
