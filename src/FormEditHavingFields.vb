''' <summary>
''' The HAVING conditions of a list page: the filter dialog, offering the page's selected fields
''' and aliases instead of the table's fields.
''' </summary>
Public Class FormEditHavingFields
    Inherits FormEditFilterFields

    Public Sub New()
        Text = "Sql Having Conditions"
        Label1.Text = "Having Conditions"
    End Sub

    Protected Overrides Function ConditionFields() As IEnumerable(Of String)
        Return FormHome.ActActionPage.ListFields.Select(Function(f) f.FieldName)
    End Function
End Class
