''' <summary>
''' Asks for the name of a new database. After OK the caller (FormNewProject) reads DbName and
''' creates it through iDB.CreateDatabase.
''' </summary>
Public Class FormNewDatabase

    Public Property DbName As String = ""

    Private Sub FormNewDatabase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default instance is reused, so each opening starts empty.
        TxtDbName.Text = ""
        DbName = ""
        TxtDbName.Select()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DbName = TxtDbName.Text.Trim
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
