''' <summary>
''' Edits a RecordDeleteSettings object. On Load, the update-field box is filled with the field
''' names of FormHome.ActTable, and the current delete flag, update field name and update value are
''' shown. Button1 writes all three values back into that same object and sets the result to OK. No
''' other handler writes to the object, so closing another way leaves it unchanged.
''' </summary>
Public Class FormRecordDeleteSettings
    ''' <summary>
    ''' Set before the dialog is shown; Okay writes the edits into this same object.
    ''' </summary>
    Public Property DelSettings As RecordDeleteSettings

    Private Sub FormRecordDeleteSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboUpdateFieldname.Items.Clear()
        For Each field As TableField In FormHome.ActTable.Fields
            ComboUpdateFieldname.Items.Add(field.FieldName)
        Next
        CheckDeleteRecord.Checked = DelSettings.DeleteRecord
        ComboUpdateFieldname.Text = DelSettings.UpdateFieldname
        TxtUpdateFieldValue.Text = DelSettings.UpdateFieldValue
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DelSettings.DeleteRecord = CheckDeleteRecord.Checked
        DelSettings.UpdateFieldname = ComboUpdateFieldname.Text
        DelSettings.UpdateFieldValue = TxtUpdateFieldValue.Text
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
