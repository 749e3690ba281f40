''' <summary>
''' SQL editor with a box for the query's parameters, placed on FormQueryEditor and
''' FormFieldDatasource (a UserControl despite its name). The two texts are read back as
''' New SqlQuery(sqleditor_fctb.Text, SqlParamEditor.Text): the SQL with ? placeholders, and the
''' comma separated PHP values that fill them, e.g. "$id, $status".
''' </summary>
Public Class FormSqlEditor

End Class
