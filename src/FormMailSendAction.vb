''' <summary>
''' Copies a SendActionMailSettings object's send flag, recipient, title and body into the controls
''' on Load. Button1 copies the control values back into that same object and sets the dialog result
''' to OK. No other handler writes to the object, so closing another way leaves it as it was.
''' </summary>
Public Class FormMailSendAction
    ''' <summary>
    ''' Set before the dialog is shown; Okay writes the edits into this same object.
    ''' </summary>
    Public Property MailSettings As SendActionMailSettings

    Private Sub FormMailSendAction_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckSendMail.Checked = MailSettings.SendMail
        TxtReceipientEmail.Text = MailSettings.ReceipientEmail
        TxtMailTitle.Text = MailSettings.MailTitle
        TxtMailBody.Text = MailSettings.MailBody
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MailSettings.SendMail = CheckSendMail.Checked
        MailSettings.ReceipientEmail = TxtReceipientEmail.Text
        MailSettings.MailTitle = TxtMailTitle.Text
        MailSettings.MailBody = TxtMailBody.Text
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
