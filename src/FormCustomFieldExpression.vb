Public Class FormCustomFieldExpression
    ''' <summary>
    ''' An ActionListField or an ActionViewField; the two share no base type, so it is read and
    ''' written late-bound. Set it before the dialog is shown; Okay writes the edits into it.
    ''' </summary>
    Public Property Field As Object

    Private Sub FormCustomFieldExpression_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtFieldName.Text = Field.FieldName
        TxtFieldExpression.Text = Field.FieldExpression
        TxtFieldAlias.Text = Field.FieldAlias
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Field.FieldName = TxtFieldName.Text
        Field.FieldExpression = TxtFieldExpression.Text
        Field.FieldAlias = TxtFieldAlias.Text
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
