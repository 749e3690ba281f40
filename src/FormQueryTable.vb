' Shows one QueryTable in a window, with its fields in a drag-drop grid and a text box bound to
' the table alias. It must be built through New with the table, because Load reads Table. Moving
' the window has FormQueryCreator redraw its join lines. Closing it removes the table, its field
' expressions and its join graphs from the query, and returns the table name to the creator's
' table list.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class FormQueryTable
    Dim startrowindex, startcolindex As Integer
    Dim dragRect As Rectangle
    Public Table As QueryTable


    Private Sub FormQueryTable_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Any exception in this cleanup is swallowed, so if one step throws, the steps after it
        ' are silently skipped.
        Try
            FormQueryCreator.Builder.Tables.Remove(Me.Table)

            ' Walks backwards so RemoveAt does not shift entries not yet visited. Matching is on
            ' the trimmed name starting with the alias and a dot, e.g. alias t1 removes " t1.id"
            ' but not "t10.id".
            For i As Int32 = FormQueryCreator.Builder.Fields.Count - 1 To 0 Step -1
                Dim f As QueryFieldExpression = FormQueryCreator.Builder.Fields(i)
                If f.FieldName.Trim.StartsWith(Me.Table.TableAlias & ".") Then
                    FormQueryCreator.Builder.Fields.RemoveAt(i)
                End If
            Next

            FormQueryCreator.TableList.Add(Me.Table.TableName)
            FormQueryCreator.UpdateTableList()
            FormQueryCreator.DeleteJoinGraph(Table.TableName)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FormQueryTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TextBox1.DataBindings.Clear()
        ' With OnValidation the alias is written back when the text box validates. Through the
        ' TableAlias setter, that also calls FormQueryCreator.SetStatement.
        Me.TextBox1.DataBindings.Add("Text", Me.Table, "TableAlias", True, DataSourceUpdateMode.OnValidation)
        Me.Text = Me.Table.TableName
        Me.DataGridViewDragDrop2.DataSource = Me.Table.Fields
        ' Column 0 is the Selected checkbox generated from QueryField. Column 1 is FieldName, the
        ' column the grid drags from.
        Me.DataGridViewDragDrop2.Columns(0).Width = 25
        ' Under Mono the generated Selected column comes out read-only; a tick is committed at once.
        Me.DataGridViewDragDrop2.Columns(0).ReadOnly = False
        AddHandler Me.DataGridViewDragDrop2.CellContentClick, AddressOf FormQueryCreator.GridCheckBox_CellContentClick
    End Sub

    Sub New(qt As QueryTable)
        ' This call is required by the designer.
        InitializeComponent()
        Me.Table = qt
        ' Add any initialization after the InitializeComponent() call.
    End Sub

  
    Private Sub FormQueryTable_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
       
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
       
    End Sub

    Private Sub FormQueryTable_Move(sender As Object, e As EventArgs) Handles Me.Move
        FormQueryCreator.UpdateLineDraw()
    End Sub
End Class
