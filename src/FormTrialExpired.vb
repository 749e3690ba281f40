''' <summary>
''' Trial notice shown by FormHome.CheckTrialPeriod at every start of an unactivated copy. It only
''' reports FormHome.TrialDaysRem of FormHome.TrialMaxPeriod: while days remain the user goes on;
''' with none left it sets FormHome.CloseApp, so FormHome_Load exits whichever way this dialog is
''' closed.
''' </summary>
Public Class FormTrialExpired

    Private Sub FormTrialExpired_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If FormHome.TrialDaysRem > 0 Then
            Label1.Text = "PHPRad Studio Trial"
            LabelMessage.Text = FormHome.TrialDaysRem & " of " & FormHome.TrialMaxPeriod & " trial days remaining."
            Button1.Text = "Continue"
        Else
            Label1.Text = "Trial Period Expired"
            LabelMessage.Text = "Your " & FormHome.TrialMaxPeriod & " day trial period has expired (0 of " & FormHome.TrialMaxPeriod & " days remaining)." & vbNewLine & vbNewLine & "PHPRad Studio will now close."
            Button1.Text = "Close"
            FormHome.CloseApp = True
        End If
    End Sub

End Class
