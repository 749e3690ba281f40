' A visual SQL query designer. The user adds database tables as boxes on ContainerPanel, draws
' joins between their fields, and fills two grids: one for output fields with alias, aggregate,
' group and sort settings, and one for where conditions. Builder holds the tables, field
' expressions and conditions. JoinGraphList holds the drawn joins, each with a dashed LineShape on
' ShapeCan. SetCodeStatements turns all of this into SELECT text in sqleditor_fctb when the
' designer tab is left. The results tab runs that text against the selected database with a row
' limit. Load must run before anything else, because it creates Builder and JoinGraphList.
Partial Public Class FormQueryCreator
    ''' <summary>
    ''' Holds Tables, Fields and WhereStatements. It is replaced on Load, and again by
    ''' UpdateSelectedFields when no tables remain, which also drops every field and condition.
    ''' </summary>
    Public Builder As QueryBuilder
    '-- Empty Container for the Table Added
    Public TableList As New List(Of String)
    ''' <summary>
    ''' Created in Load. Its order matters to SetCodeStatements: the MainTable of the first entry
    ''' becomes the only table in FROM, and every other table arrives as a JOIN.
    ''' </summary>
    Private JoinGraphList As List(Of TableJoinGraph)

    '--Stop Designer events when drawing
    Dim StopDesigner As Boolean = False

    ''' <summary>
    ''' Becomes a child control of ContainerPanel in Load. Because of that, ButtonAddTable_Click
    ''' subtracts 2 from the panel's control count, one for this container and one for the new table
    ''' box.
    ''' </summary>
    Dim ShapeCan As New PowerPacks.ShapeContainer

    '-- Tab Control Previous Active Tab
    Dim PreviousActivePage As Integer = 0

    '-- Selected Fields
    Dim Selectedfields As New List(Of String)

    '-- Sort Order Counter
    Dim SortOrdercounter As New List(Of String) From {
        "1"
        }
    ''' <summary>
    ''' Choices for the Sort column. The empty entry means the field is not sorted;
    ''' SetCodeStatements only emits ORDER BY items for a non-empty value.
    ''' </summary>
    Dim compr As New List(Of String) From {
        "", "ASC", "DESC"
    }
    ''' <summary>
    ''' Choices for the Aggregate column. Empty means a plain field. Any other value wraps the field
    ''' in that function, and it also sends where conditions on that field to HAVING.
    ''' </summary>
    Dim aggr As New List(Of String) From {
        "", "COUNT", "SUM", "AVG", "MAX", "MIN"
       }

    '-- Validation Array Fields
    Dim editablfields() As Integer = {1}
    ''' <summary>
    ''' Column indexes follow the order UpdateSelectedFields adds columns in: 1 is FieldName, 3 is
    ''' Aggregate, 5 is OrderBy (Sort) and 6 is OrderPosition (SortOrder). Changing that order means
    ''' changing these arrays and the index tests in CellValueChanged.
    ''' </summary>
    Dim dropablesfields() As Integer = {3, 5, 6}

    '-- Validation Array Wheres
    Dim editablwheres() As Integer = {0}
    ''' <summary>
    ''' Where grid indexes follow SetStatement's column order: 0 is Field, typed freely, while 1
    ''' (Comparator) and 3 (Operand) are pick lists.
    ''' </summary>
    Dim dropableswheres() As Integer = {1, 3}

    '-- Table Container Location
    Dim locationPoint() As Point = {
       New Point(20, 20),
       New Point(220, 20),
       New Point(20, 300),
       New Point(220, 300)
    }

    ''' <summary>
    ''' Set by Button2 to the editor text, generated or hand edited.
    ''' </summary>
    Public Property SqlText As String

    ''' <summary>
    ''' SQL is rebuilt from the designer only when the previous tab was the designer (index 0).
    ''' Moving from the code tab to the results tab therefore runs whatever was typed in the editor.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged1(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        '-- Validation Before leaving a PAGE
        If (TabControl1.SelectedIndex = 2) Then
            If (PreviousActivePage = 0) Then
                SetCodeStatements()
            End If

            Dim sql = sqleditor_fctb.Text
            ' The test is a case-insensitive substring match, so "limit" anywhere in the text
            ' stops the clause from being appended.
            If Not sql.ToLower.Contains("limit") Then
                ' Double quotes are trimmed from both ends, so "SELECT * FROM t" with quotes
                ' becomes SELECT * FROM t LIMIT 0 ,100.
                sql = sql.Trim().Trim(Chr(34).ToString()) '-- Remove leading Quote if Exit (ex "select ..." )
                sql += " LIMIT 0 ,100"
            End If

            ' When IsSqlQuery rejects the text, nothing runs and the result grid keeps its
            ' previous contents.
            If FormHome.IsSqlQuery(sql) Then
                Dim db As iDB = Nothing
                Try
                    db = FormHome.GetSelectedDatabase()
                    db.Connect()
                    Dim dr = db.ExecuteReader(sql)
                    Dim dt As DataTable = New DataTable
                    ' DataTable.Load reads every row from the reader before the grid is bound.
                    dt.Load(dr)
                    ResultDataGridView.DataSource = dt
                Catch ex As Exception
                    ResultDataGridView.DataSource = Nothing
                    MsgBox(ex.Message)
                Finally
                    ' Close runs whether or not the query throws.
                    If db IsNot Nothing Then db.Close()
                End Try
            End If
        ElseIf (TabControl1.SelectedIndex = 1) Then
            If (PreviousActivePage = 0) Then
                SetCodeStatements()
            End If
        ElseIf (TabControl1.SelectedIndex = 0) Then

        End If
        ' Recorded last, so the next switch knows which tab was left.
        PreviousActivePage = TabControl1.SelectedIndex
    End Sub

    '-- Handles clicking on Selected Fields Grid Event 
    Private Sub SelectedFieldsGridView_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles SelectedFieldsGridView.CellClick
        ' One click starts the edit. For list columns it also opens the list, so a value can be
        ' picked with a single click. Any exception, for example an editing control that is not a
        ' combo box, is swallowed.
        Try
            If editablfields.Contains(e.ColumnIndex) Then
                SelectedFieldsGridView.BeginEdit(False)
            ElseIf dropablesfields.Contains(e.ColumnIndex) Then
                SelectedFieldsGridView.BeginEdit(False)
                Dim cb As DataGridViewComboBoxEditingControl = SelectedFieldsGridView.EditingControl
                ' Opening the list here saves a second click on the drop-down arrow.
                cb.DroppedDown = True
            Else
                SelectedFieldsGridView.BeginEdit(False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub GridCheckBox_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles SelectedFieldsGridView.CellContentClick
        ' A clicked check box (Output, Group, a table box's Selected) is written to its field at
        ' once and its edit ended. Under Mono nothing commits it, and the clicked cell need not be
        ' the current one.
        Dim grid As DataGridView = sender
        ' TryCast gives Nothing for cells that are not check boxes, so clicks on other columns
        ' pass through untouched.
        Dim cell = TryCast(grid(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell)
        If cell IsNot Nothing Then
            ' EditingCellFormattedValue holds the toggled state the box now shows. Writing it to
            ' Value pushes it to the bound property, and CancelEdit then discards the pending
            ' edit.
            cell.Value = cell.EditingCellFormattedValue
            grid.CancelEdit()
        End If
    End Sub

    '-- Adding Custom Editing For the Selected Fields Gridview
    Private Sub SelectedFieldsGridView_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles SelectedFieldsGridView.EditingControlShowing
        ' Only the FieldName column gets DropDown style, which lets the user type an expression
        ' that is not in the list. Validating then adds that text to the list.
        If editablfields.Contains(SelectedFieldsGridView.CurrentCellAddress.X) Then
            Dim combo As ComboBox = CType(e.Control, ComboBox)
            If combo IsNot Nothing Then
                combo.DropDownStyle = ComboBoxStyle.DropDown
            End If
        End If
        ' The handler is removed before it is added because the grid reuses its editing control.
        ' Without the removal, each new edit would attach another handler, and EndFieldListEdit
        ' would run several times per close.
        Dim list = TryCast(e.Control, ComboBox)
        If list IsNot Nothing Then
            RemoveHandler list.DropDownClosed, AddressOf EndFieldListEdit
            AddHandler list.DropDownClosed, AddressOf EndFieldListEdit
        End If
    End Sub

    Private Sub EndFieldListEdit(sender As Object, e As EventArgs) Handles SelectedFieldsGridView.MouseDown
        ' The edit of an Aggregate, Sort or SortOrder list is ended when the list closes, before the
        ' grid ends it on a click, or when the grid is left, and only a changed value is written to
        ' its field. Under Mono the grid writes back an unchanged value too, and a value written
        ' while the edit is open rebuilds the columns under it.
        Dim cell = SelectedFieldsGridView.CurrentCell
        ' Acts only while a cell is being edited in column 3, 5 or 6. For every other column it
        ' returns at once, so it is harmless as the grid's MouseDown handler.
        If Not SelectedFieldsGridView.IsCurrentCellInEditMode OrElse Not dropablesfields.Contains(cell.ColumnIndex) Then Return
        ' The text is read before CancelEdit, which throws away the editing control's value.
        Dim picked As String = SelectedFieldsGridView.EditingControl.Text
        SelectedFieldsGridView.CancelEdit()
        ' Concatenating with "" turns a Nothing cell value into "", so picking the empty entry on
        ' an empty cell counts as no change. A real change raises CellValueChanged, which may
        ' rebuild the grids.
        If picked <> cell.Value & "" Then cell.Value = picked
    End Sub

    ''' <summary>
    ''' A combo cell only accepts values that are in its Items. Text typed into FieldName is
    ''' therefore added to the editing control's list and to the column's list before it is stored,
    ''' otherwise the grid would raise DataError.
    ''' </summary>
    Private Sub SelectedFieldsGridView_Validating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles SelectedFieldsGridView.CellValidating
        If editablfields.Contains(e.ColumnIndex) Then
            Dim editingComboBox As DataGridViewComboBoxEditingControl = CType(DirectCast(sender, DataGridView).EditingControl, DataGridViewComboBoxEditingControl)
            If editingComboBox IsNot Nothing Then
                Dim dgv As DataGridView = editingComboBox.EditingControlDataGridView
                Dim newValue As Object = editingComboBox.Text
                ' IndexOf returning -1 means the text is new. Known values are left to the grid's
                ' normal commit.
                If editingComboBox.Items.IndexOf(newValue) = -1 Then
                    editingComboBox.Items.Add(newValue)

                    Dim col As DataGridViewComboBoxColumn = CType(dgv.Columns(dgv.CurrentCell.ColumnIndex), DataGridViewComboBoxColumn)
                    If col IsNot Nothing Then
                        col.Items.Add(newValue)
                    End If
                    dgv.CurrentCell.Value = newValue
                End If
            End If
        ElseIf dropablesfields.Contains(e.ColumnIndex) AndAlso SelectedFieldsGridView.IsCurrentCellInEditMode Then
            ' A list left other than by a click in the grid is ended the same way; the grid writes
            ' nothing.
            EndFieldListEdit(sender, e)
            e.Cancel = True
        End If
    End Sub

    '-- Handles clicking on Where Grid Event
    Private Sub WhereGridView_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles WhereGridView.CellClick
        ' Mirrors the field grid's click handling, using the where grid's column sets.
        Try
            If editablwheres.Contains(e.ColumnIndex) Then
                WhereGridView.BeginEdit(False)
            ElseIf dropableswheres.Contains(e.ColumnIndex) Then
                WhereGridView.BeginEdit(False)
                Dim cb As DataGridViewComboBoxEditingControl = WhereGridView.EditingControl
                cb.DroppedDown = True
            Else
                WhereGridView.BeginEdit(False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    '-- Adding Custom Editing For the Where Gridview
    Private Sub WhereGridView_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles WhereGridView.EditingControlShowing
        ' The Field column accepts typed text, for example a field alias or an expression.
        If editablwheres.Contains(WhereGridView.CurrentCellAddress.X) Then
            Dim combo As ComboBox = CType(e.Control, ComboBox)
            If combo IsNot Nothing Then
                combo.DropDownStyle = ComboBoxStyle.DropDown
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds typed Field text to the lists the same way as the field grid does. The where grid has
    ''' no list-close handling.
    ''' </summary>
    Private Sub WhereGridView_Validating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles WhereGridView.CellValidating
        If editablwheres.Contains(e.ColumnIndex) Then
            Dim editingComboBox As DataGridViewComboBoxEditingControl = CType(DirectCast(sender, DataGridView).EditingControl, DataGridViewComboBoxEditingControl)
            If editingComboBox IsNot Nothing Then
                Dim dgv As DataGridView = editingComboBox.EditingControlDataGridView
                Dim newValue As Object = editingComboBox.Text
                If editingComboBox.Items.IndexOf(newValue) = -1 Then
                    editingComboBox.Items.Add(newValue)

                    Dim col As DataGridViewComboBoxColumn = CType(dgv.Columns(dgv.CurrentCell.ColumnIndex), DataGridViewComboBoxColumn)
                    If col IsNot Nothing Then
                        col.Items.Add(newValue)
                    End If
                    dgv.CurrentCell.Value = newValue
                End If
            End If
        End If
    End Sub

    '-- Added table alias before the field name
    Function SetFieldAlias(field As String, Optional talias As String = "") As String
        ' With alias "o", field "id" gives "o.id". An alias that is blank or only spaces returns
        ' the field unchanged.
        If talias.Trim <> "" Then
            Return talias & "." & field
        End If
        Return field
    End Function

    ''' <summary>
    ''' With alias "o", table "orders" gives "orders AS o".
    ''' </summary>
    Function SetTableAlias(table As String, Optional talias As String = "") As String
        If talias.Trim <> "" Then
            Return table & " AS " & talias
        End If
        Return table
    End Function

    ''' <summary>
    ''' Builds the statement in stages. It walks Builder.Fields for the SELECT list, GROUP BY and
    ''' sort keys, then WhereStatements for WHERE or HAVING, then tables and joins for FROM. The
    ''' clauses are joined in SQL order. With no tables the editor is set to empty text, and any
    ''' exception is shown in a message box.
    ''' </summary>
    Sub SetCodeStatements()
        Try
            Dim sqlcode As String = "SELECT " + vbCrLf
            Dim selects As String = ""
            Dim wheres As String = ""
            Dim havings As String = ""
            Dim groupby As String = ""
            Dim ordery As String = ""
            Dim tbls As String = ""
            Dim tableorder As New List(Of String)
            For Each f As QueryFieldExpression In Builder.Fields
                ' Only fields with a name and Output set contribute anything. A field marked Group
                ' or Sort but not Output is left out of GROUP BY and ORDER BY too.
                If f.FieldName <> "" And f.Output Then
                    Dim fname As String = f.FieldName
                    Dim fn22 As String = ""
                    If f.FieldAlias.Trim <> "" Then
                        fn22 = " AS " & f.FieldAlias
                    End If
                    If f.Aggregate <> "" Then
                        ' FieldName "o.total" with Aggregate "SUM" and alias "t" gives
                        ' "SUM(o.total) AS t". Without an alias it gives "SUM(o.total)".
                        fname = f.Aggregate & "(" & fname & ")" & fn22
                    Else
                        fname += fn22
                    End If
                    selects &= vbTab & fname & ", " & vbCrLf

                    '-- Get Group By
                    If f.GroupBy Then
                        ' GROUP BY uses the raw field name, never the aggregate or the alias.
                        groupby &= f.FieldName & ", "
                    End If

                    '-- Get Order By
                    If f.OrderBy <> "" Then '-- OH GOD Please forgive me for using the text to sort the field
                        ' Sort keys are plain text "position-direction-field" and are ordered by
                        ' the numeric position. For example "2-DESC-b" sorts before "10-ASC-a".
                        tableorder.Add(f.OrderPosition & "-" & f.OrderBy & "-" & f.FieldName)
                    End If
                End If
            Next
            ' Keys are sorted by Val of the text before the first "-", and ties are broken by the
            ' whole key. "1-ASC-x" and "1-DESC-a" keep that order, because "A" sorts before "D". A
            ' blank position gives Val 0 and sorts first.
            For Each s In tableorder.OrderBy(Function(g) Val(g.Split("-")(0))).ThenBy(Function(g) g)
                Dim items = s.Split("-")
                ' Splitting "2-DESC-b" gives the item "b DESC, ".
                ordery &= items(2) & " " & items(1) & ", "
            Next


            ' Trim removes the leading tab and the trailing comma, so the tab is added back. "\tx,
            ' \r\n\ty, \r\n" becomes "\tx, \r\n\ty".
            selects = vbTab & selects.Trim.Trim(Chr(44).ToString)

            For Each f As WhereCondition In Builder.WhereStatements
                If f.Field <> "" Then
                    ' An empty Value becomes the literal '', so "= " on an empty value gives "=
                    ' ''".
                    Dim fvalue As String = "''"
                    '-- Check if Value Exit For the condition
                    If f.Value <> "" Then
                        fvalue = f.Value
                    End If

                    '-- Decide weather to Join the Comparator with Value
                    Dim fselect As String = ""
                    ' LIKE comparators are templates. With value abc, "LIKE %...%" becomes "LIKE
                    ' %abc%". A quote is then inserted five characters after the last "LIKE" and
                    ' another appended, giving "LIKE '%abc%'". The NOT LIKE forms work the same
                    ' way. Here the raw Value is used, so an empty value gives "LIKE '%%'".
                    If f.Comparator.Contains("...") Then
                        fselect = f.Comparator.Replace("...", f.Value)
                        fselect = fselect.Insert(fselect.LastIndexOf("LIKE") + 5, Chr(39).ToString)
                        fselect &= Chr(39).ToString
                    ElseIf f.Comparator.Contains("IN") Then
                        ' A value that already starts with "(" is used as is, as in "IN (1,2)".
                        ' Otherwise it is wrapped, so "1,2" becomes "IN ( 1,2 )".
                        If f.Value.Trim.StartsWith("(") Then
                            fselect = " " & f.Comparator & " " & fvalue
                        Else
                            fselect = f.Comparator & " ( " & fvalue & " )"
                        End If
                    Else
                        ' The comparator and value are joined with no separator. "= " and "5" give
                        ' "= 5", while ">" and "5" give ">5".
                        fselect = f.Comparator & fvalue
                    End If

                    fselect = " " & fselect.Trim & " "
                    Dim deffield = f.Field
                    ' The condition is matched to a field expression by exact name. If that
                    ' expression has an aggregate, the condition goes to HAVING. It still names
                    ' the bare field, not the aggregate call.
                    Dim field = Builder.Fields.FirstOrDefault(Function(ff) ff.FieldName = deffield)
                    Dim ag As String = ""
                    If Not field Is Nothing Then
                        ag = field.Aggregate
                    End If

                    If ag <> "" Then

                        ' Each condition is wrapped in parentheses and followed by its operand,
                        ' for example " (o.total  >5 ) AND".
                        havings &= " (" & f.Field & " " & fselect & ") " & f.Operand
                    Else
                        wheres &= " (" & f.Field & " " & fselect & ") " & f.Operand
                    End If
                End If
            Next
            If wheres <> "" Then
                ' Cutting after the last ")" drops the trailing operand: " (a = 1 ) AND (b = 2 )
                ' OR" becomes " (a = 1 ) AND (b = 2 )".
                wheres = wheres.Substring(0, wheres.LastIndexOf(")") + 1) '-- Work Around to chop off the last operand
                wheres = "WHERE " & wheres
            End If

            If havings <> "" Then
                havings = havings.Substring(0, havings.LastIndexOf(")") + 1) '-- Work Around to chop off the last operand
                havings = "Having " & havings
            End If

            '-- Remove the comma at the end of the Order by if it exit
            ordery = ordery.TrimEnd.Trim(Chr(44).ToString)
            If ordery <> "" Then
                ordery = "ORDER BY " & ordery
            End If
            ' Strips the trailing ", " left after the last grouped field.
            groupby = groupby.TrimEnd.Trim(Chr(44).ToString)
            If groupby <> "" Then
                groupby = "GROUP BY " & groupby
            End If

            Dim joins As String = ""
            ' With no tables the query is empty, whatever fields or conditions exist.
            If Builder.Tables.Count >= 1 Then
                tbls = ""
                If JoinGraphList.Count > 0 Then
                    Dim rt As TableJoinGraph = JoinGraphList.First()
                    tbls &= vbTab & SetTableAlias(rt.MainTable.TableName, rt.MainTable.TableAlias) & ","
                    ' Holds the names of tables already in the query. Trace with joins A-B, B-C,
                    ' C-A: the first emits JOIN B, the second JOIN C, and the third emits nothing
                    ' because both tables are present. A later D-A join emits JOIN D through the
                    ' third branch.
                    Dim addedtable As New List(Of String)
                    For Each tbs As TableJoinGraph In JoinGraphList
                        Dim rtt1 As QueryTable = tbs.MainTable
                        Dim rtt2 As QueryTable = tbs.LeftTable
                        ' When both tables are already present, this join adds no clause, and its
                        ' ON condition does not appear anywhere.
                        If (addedtable.Contains(rtt1.TableName) And addedtable.Contains(rtt2.TableName)) Then
                        ElseIf Not addedtable.Contains(rtt2.TableName) Then
                            Dim tabel As String = SetTableAlias(rtt2.TableName, rtt2.TableAlias)
                            ' The ON condition always runs from the FromField on the main table's
                            ' alias to the JoinField on the left table's alias, whichever table is
                            ' the one being joined.
                            joins &= "JOIN " & tabel & " ON " & SetFieldAlias(tbs.FromField.FieldName, rtt1.TableAlias) & "=" & SetFieldAlias(tbs.JoinField.FieldName, rtt2.TableAlias) & vbCrLf
                        ElseIf Not addedtable.Contains(rtt1.TableName) Then
                            Dim tabel As String = SetTableAlias(rtt1.TableName, rtt1.TableAlias)
                            joins &= "JOIN " & tabel & " ON " & SetFieldAlias(tbs.FromField.FieldName, rtt1.TableAlias) & "=" & SetFieldAlias(tbs.JoinField.FieldName, rtt2.TableAlias) & vbCrLf
                        End If
                        ' Both names are added on every pass. Duplicates do no harm because the
                        ' list is only searched with Contains.
                        addedtable.Add(rtt1.TableName)
                        addedtable.Add(rtt2.TableName)
                    Next

                    ' Tables that belong to no join are appended as a bare "JOIN name" with no ON
                    ' condition.
                    For Each t In Builder.Tables
                        If Not addedtable.Contains(t.TableName) Then
                            joins &= "JOIN " & SetTableAlias(t.TableName, t.TableAlias) & vbCrLf
                        End If
                    Next
                Else
                    tbls = ""
                    For Each t In Builder.Tables
                        ' Without joins, every table is listed in FROM, separated by commas:
                        ' "\torders AS o,\tcustomers AS c,".
                        tbls &= vbTab & SetTableAlias(t.TableName, t.TableAlias) & ","

                    Next

                End If


                ' Removes the outer whitespace and the final comma, so the text reads "FROM orders
                ' AS o,\tcustomers AS c".
                tbls = tbls.Trim.Trim(Chr(44).ToString)
                ' Each JOIN ends with CRLF; TrimEnd removes the last one before the text is
                ' appended.
                joins = joins.TrimEnd.Trim(Chr(44).ToString())
                ' Clauses follow SQL order: SELECT, FROM, JOIN, WHERE, GROUP BY, HAVING, ORDER BY,
                ' each on a new line.
                sqlcode += selects & vbCrLf & "FROM " & tbls
                If joins <> "" Then
                    sqlcode += vbCrLf & joins
                End If
                If wheres <> "" Then
                    sqlcode += vbCrLf & wheres
                End If

                If groupby <> "" Then
                    sqlcode += vbCrLf & groupby
                End If

                If havings <> "" Then
                    sqlcode += vbCrLf & havings
                End If

                If ordery <> "" Then
                    sqlcode += vbCrLf & ordery
                End If

            Else
                sqlcode = ""
            End If

            ' The tab handler and Button2 read the SQL from the editor.
            sqleditor_fctb.Text = sqlcode
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    '-- Joins Table in the Designer
    Public Sub JoinTable(MainField As QueryField, JoinField As QueryField)
        ' Tables are found by the FieldTable of each field. Their boxes are found by sanitized
        ' name, which matches the Name set in ButtonAddTable_Click. Field positions give the row
        ' indexes the line is drawn from. Any failure, such as a table that is not found, is
        ' swallowed, and no join is added.
        Try
            Dim mainTbl = Builder.Tables.FirstOrDefault(Function(o) o.TableName = MainField.FieldTable)
            Dim leftTbl = Builder.Tables.FirstOrDefault(Function(o) o.TableName = JoinField.FieldTable)

            Dim MainTable = FormHome.SanitizeString(mainTbl.TableName)
            Dim jtable = FormHome.SanitizeString(leftTbl.TableName)

            Dim tl = CType(ContainerPanel.Controls(MainTable), FormQueryTable)
            Dim tl2 = CType(ContainerPanel.Controls(jtable), FormQueryTable)

            ' FindIndex returns -1 when no field matches.
            Dim mindex = mainTbl.Fields.FindIndex(Function(o) o.FieldName = MainField.FieldName)
            Dim jindex = leftTbl.Fields.FindIndex(Function(o) o.FieldName = JoinField.FieldName)

            '-- Check for exit Join
            Dim ext = JoinGraphList.FirstOrDefault(Function(m) ((m.FromTable.Name = MainTable) And (m.JoinTable.Name = jtable)) Or ((m.FromTable.Name = jtable) And (m.JoinTable.Name = MainTable)))
            If Not IsNothing(ext) Then
                ShapeCan.Shapes.Remove(ext.GraphImg)
                ' The rows of the join being replaced are set back to a white background.
                ext.FromTable.DataGridViewDragDrop2.Rows(ext.FromIndex).DefaultCellStyle.BackColor = Color.White
                ext.JoinTable.DataGridViewDragDrop2.Rows(ext.JoinIndex).DefaultCellStyle.BackColor = Color.White
                JoinGraphList.Remove(ext)
            End If

            '-- Create the Graph Image
            Dim lnshp As New PowerPacks.LineShape
            lnshp.BorderColor = Color.Black
            lnshp.BorderWidth = 3
            lnshp.BorderStyle = Drawing2D.DashStyle.Dash
            lnshp.BringToFront()
            ' Setting Parent places the line in ShapeCan's shapes, so it is drawn over the panel.
            lnshp.Parent = ShapeCan
            ' With the line selected, the Delete key removes this join through RemoveRelationship.
            AddHandler lnshp.KeyUp, AddressOf RemoveRelationship

            '--Create the Graph Join Object
            Dim jobj As New TableJoinGraph(tl, tl2, mindex, jindex, lnshp)
            ' RemoveRelationship reads the join back from this Tag.
            lnshp.Tag = jobj '-- Make sure the Grap Line has data about the joins
            jobj.MainTable = mainTbl
            jobj.LeftTable = leftTbl

            jobj.FromField = MainField
            jobj.JoinField = JoinField
            JoinGraphList.Add(jobj)
            ' UpdateLineDraw then sets the line's coordinates, together with those of every other
            ' join.
            UpdateLineDraw()

        Catch ex As Exception

        End Try
    End Sub

    '-- Deletes a Table Join Relation
    Public Sub DeleteJoinGraph(tablename As Object)
        Try
            ' Together with the loop below, this removes every join that involves the
            ' table.
            Dim ext = JoinGraphList.FirstOrDefault(Function(m) ((m.FromTable.Name = FormHome.SanitizeString(tablename)) Or (m.JoinTable.Name = FormHome.SanitizeString(tablename))))
            If Not IsNothing(ext) Then
                ShapeCan.Shapes.Remove(ext.GraphImg)
                JoinGraphList.Remove(ext)
                ext.FromTable.DataGridViewDragDrop2.Rows(ext.FromIndex).DefaultCellStyle.BackColor = Color.White
                ext.JoinTable.DataGridViewDragDrop2.Rows(ext.JoinIndex).DefaultCellStyle.BackColor = Color.White
            End If

            Dim ext2 = JoinGraphList.FirstOrDefault(Function(m) ((m.JoinTable.Name = FormHome.SanitizeString(tablename)) Or (m.FromTable.Name) = FormHome.SanitizeString(tablename)))
            ' The list is searched again after every removal, because removing items while a For
            ' Each runs over the list would break the loop.
            Do While Not IsNothing(ext2)
                ShapeCan.Shapes.Remove(ext2.GraphImg)
                ext2.JoinTable.DataGridViewDragDrop2.Rows(ext2.JoinIndex).DefaultCellStyle.BackColor = Color.White
                ext2.FromTable.DataGridViewDragDrop2.Rows(ext2.FromIndex).DefaultCellStyle.BackColor = Color.White
                JoinGraphList.Remove(ext2)
                ext2 = JoinGraphList.FirstOrDefault(Function(m) ((m.JoinTable.Name = FormHome.SanitizeString(tablename)) Or (m.FromTable.Name) = FormHome.SanitizeString(tablename)))
            Loop

            ' Redraws the remaining lines and rebuilds the field list and both grids.
            UpdateLineDraw()
            SetStatement()
        Catch ex As Exception

        End Try
    End Sub

    '-- Deletes the join Image from the Designer
    Private Sub RemoveRelationship(sender As Object, e As KeyEventArgs)
        Try
            If e.KeyValue = Keys.Delete Then
                ' The sender is the LineShape, whose Tag was set to its join in JoinTable.
                Dim ext As TableJoinGraph = sender.Tag
                ShapeCan.Shapes.Remove(ext.GraphImg)
                JoinGraphList.Remove(ext)

                ext.JoinTable.DataGridViewDragDrop2.Rows(ext.JoinIndex).DefaultCellStyle.BackColor = Color.White
                ext.FromTable.DataGridViewDragDrop2.Rows(ext.FromIndex).DefaultCellStyle.BackColor = Color.White
                UpdateLineDraw()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the designer to an empty state. Everything is cleared before ShapeCan is parented
    ''' again, because clearing ContainerPanel's controls also detaches it.
    ''' </summary>
    Private Sub FormQueryCreator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-- Load active table in list for designing.
        Try
            TabControl1.SelectedIndex = 0
            sqleditor_fctb.Text = ""
            WhereGridView.DataSource = Nothing
            SelectedFieldsGridView.DataSource = Nothing
            JoinGraphList = New List(Of TableJoinGraph)
            ShapeCan.Shapes.Clear()
            ContainerPanel.Controls.Clear()
            TableList.Clear()
            For Each t In FormHome.ActiveTables
                ' Tables of type "customview" cannot be added to the designer.
                If t.Type <> "customview" Then
                    TableList.Add(t.Name)
                End If
            Next
            ShapeCan.Parent = ContainerPanel
            Builder = New QueryBuilder
            UpdateTableList()
        Catch ex As Exception

        End Try
    End Sub

    '-- A list of Field for the Selected Table
    Function GetTableFieldDataSource(tname As String) As List(Of String)
        ' An empty name gives an empty list. Otherwise the list starts with "" and then holds the
        ' table's field names. For an unknown table, the null lookup throws, the exception is
        ' caught, and the result is just "".
        Dim ln As New List(Of String)
        Try
            If tname <> "" Then
                ln.Add("")
                FormHome.ActiveTables.FirstOrDefault(Function(l) l.Name = tname).Fields.ForEach(Sub(k) ln.Add(k.FieldName))
            End If
        Catch ex As Exception

        End Try
        Return ln
    End Function

    '-- Removes Field from the Selected Field List
    Private Sub RemoveSelectedField(fieldname As String)
        ' Only the first exact match is removed. Exit For is needed because the loop cannot go on
        ' over a list that has just changed.
        Try
            '-- Remove It from Query Field Expression List
            For Each qf In Builder.Fields
                If qf.FieldName = fieldname Then
                    Builder.Fields.Remove(qf)
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    '-- Check weather a Field exit in the Field List
    Function CheckFieldExit(fieldname As String) As Boolean
        ' Compares full names exactly, alias prefix included.
        Dim exits As Boolean = False
        Try
            For Each qf In Builder.Fields
                If qf.FieldName = fieldname Then
                    exits = True
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return exits
    End Function
    '-- Check weather a Field exit in the Field List with out checking the aggreations and orders etc
    Function CheckFieldExitFieldOnly(fieldname As String) As Boolean
        ' Compares names with the alias prefix stripped, so "o.id" and "c.id" count as the same
        ' field.
        Dim exits As Boolean = False
        Try
            For Each qf In Builder.Fields
                If CompareField(qf.FieldName) = CompareField(fieldname) Then
                    exits = True
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return exits
    End Function

    '-- Updates Selected Fields Ex adds deletes fields
    Public Sub UpdateSelectedFields()
        ' Rebuilds Builder.Fields from the tables and then rebinds the grid. Fields of removed
        ' tables are dropped, selected table fields are added if missing, unselected ones are
        ' removed, and two blank rows are appended at the end.
        Try
            If Not IsNothing(Builder.Fields) Then
                If Builder.Tables.Count < 1 Then
                    Builder = New QueryBuilder
                Else
                    '-- Desperate Move
                    For q As Integer = Builder.Fields.Count - 1 To 0 Step -1
                        Dim fd = Builder.Fields(q)
                        If fd.FieldName = "" Then
                            Builder.Fields.Remove(fd)
                        End If
                        ' A qualified name whose prefix matches no current alias is dropped.
                        ' "o.id" goes once the table with alias "o" is gone. Names containing
                        ' "select" are kept.
                        If fd.FieldName.Contains(".") And Not fd.FieldName.ToLower.Contains("select") Then
                            Dim tname = fd.FieldName.Substring(0, fd.FieldName.IndexOf("."))
                            Dim seex As Integer = Builder.Tables.FindAll(Function(o) o.TableAlias = tname).Count
                            If seex = 0 Then
                                Builder.Fields.Remove(fd)
                            End If
                        End If
                    Next
                    For Each tbl As QueryTable In Builder.Tables
                        For Each fld As QueryField In tbl.Fields
                            ' The key is the alias-qualified name, so fields of two tables with
                            ' the same field name remain separate rows.
                            Dim newfield = SetFieldAlias(fld.FieldName, tbl.TableAlias)
                            If (fld.Selected) Then
                                If Not CheckFieldExit(newfield) Then
                                    Builder.Fields.Add(New QueryFieldExpression(newfield))
                                End If
                            Else
                                RemoveSelectedField(newfield)
                            End If
                        Next
                    Next
                    ' The two empty expressions appear as blank rows where the user can type extra
                    ' fields.
                    For q As Integer = 0 To 1
                        Builder.Fields.Add(New QueryFieldExpression(""))
                    Next
                End If
                SelectedFieldsGridView.AutoGenerateColumns = False
                ' An open edit is ended first, so a typed value reaches its field; under Mono an
                ' open edit breaks the columns' clearing.
                SelectedFieldsGridView.EndEdit()
                ' Columns are cleared and the data source reset so that the columns below bind to
                ' the rebuilt list.
                SelectedFieldsGridView.Columns.Clear()
                SelectedFieldsGridView.DataSource = Nothing
                SelectedFieldsGridView.DataSource = Builder.Fields
                With SelectedFieldsGridView
                    ' Column order fixes the indexes that editablfields, dropablesfields and
                    ' CellValueChanged rely on.
                    .Columns.Add(CreateDatagridCheckBox("Output"))
                    .Columns.Add(CreateDatagridComboBox("FieldName", Selectedfields, 1))
                    .Columns.Add(CreateDatagridTextBox("FieldAlias"))
                    .Columns.Add(CreateDatagridComboBox("Aggregate", aggr, 1))
                    .Columns.Add(CreateDatagridCheckBox("GroupBy", "Group"))
                    .Columns.Add(CreateDatagridComboBox("OrderBy", compr, 1, "Sort"))
                    .Columns.Add(CreateDatagridComboBox("OrderPosition", SortOrdercounter, 1, "SortOrder"))
                End With

                SelectedFieldsGridView.Columns("Output").Width = 30
                SelectedFieldsGridView.Columns("GroupBy").Width = 30
                SelectedFieldsGridView.Columns("OrderBy").Width = 40
                SelectedFieldsGridView.Columns("Aggregate").Width = 40
                SelectedFieldsGridView.Columns("OrderPosition").Width = 60
                SelectedFieldsGridView.Columns("FieldAlias").Width = 140

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    '-- Updates the table field list from the core builder tables
    Public Sub UpdateSelectedtableFieldsList()
        ' Selectedfields feeds both the FieldName column and the where grid's Field column. It
        ' must be rebuilt before those columns are created, because CreateDatagridComboBox copies
        ' its entries.
        Selectedfields.Clear()
        Selectedfields.Add("")
        Dim ftable As String
        For Each tb As QueryTable In Builder.Tables
            For Each fld As QueryField In tb.Fields
                ftable = SetFieldAlias(fld.FieldName, tb.TableAlias)
                Selectedfields.Add(ftable)
            Next
        Next
        For Each kt As QueryFieldExpression In Builder.Fields
            If kt.FieldAlias <> "" Then
                ' Field aliases are offered too, so a condition can refer to an aliased
                ' expression.
                Selectedfields.Add(kt.FieldAlias)
            End If
        Next
    End Sub

    Function CompareField(d As String) As String
        Try
            If d.Contains(".") Then
                ' Drops everything up to and including the first dot, so "o.id" gives "id". Names
                ' without a dot are returned unchanged.
                Return d.Trim.Remove(0, d.IndexOf(".") + 1)
            End If
        Catch ex As Exception

        End Try
        Return d
    End Function

    '-- Refreshes the updates and Creates the where field table and datasources
    Sub SetStatement()
        ' The order matters. The field list is refreshed first, then the field grid, then the
        ' where grid, which is bound to WhereStatements and gets new columns that use the fresh
        ' list.
        Try
            UpdateSelectedtableFieldsList()
            UpdateSelectedFields()
            WhereGridView.AutoGenerateColumns = False
            WhereGridView.DataSource = Builder.WhereStatements
            WhereGridView.Columns.Clear()
            Dim operands As List(Of String) = New List(Of String) From {
              "AND", "OR"
            }
            '-- Create Comparator Data Source
            Dim comparator As List(Of String) = New List(Of String) From {
              "= ", "!= ", ">", ">=", "<", "<=", "BETWEEN", "LIKE %...%", "LIKE %...", "LIKE ...%", "NOT LIKE %...%", "NOT LIKE %...", "NOT LIKE ...%", "IN", "NOT IN"
            }
            With WhereGridView
                .Columns.Add(CreateDatagridComboBox("Field", Selectedfields, 1))
                .Columns.Add(CreateDatagridComboBox("Comparator", comparator, 1))
                .Columns.Add(CreateDatagridTextBox("Value"))
                .Columns.Add(CreateDatagridComboBox("Operand", operands, 1))
            End With
            WhereGridView.Columns("Operand").Width = 80
            WhereGridView.Columns("Comparator").Width = 130
            WhereGridView.Columns("Field").Width = 250
        Catch ex As Exception

        End Try
    End Sub

    '-- Datagrids Form Util Functions

    Function CreateDatagridComboBox(pname As String, dsource As List(Of String), Optional displaytype As Integer = 0, Optional headertext As String = "") As DataGridViewComboBoxColumn
        ' The entries are copied into the column, so later changes to dsource do not reach it
        ' until the columns are rebuilt. displaytype 0, 1 and 2 choose Nothing, ComboBox and
        ' DropDownButton; any other value keeps the default style. DataPropertyName binds the
        ' column to the property with the same name.
        Dim dg As New DataGridViewComboBoxColumn
        Try
            For Each ln As String In dsource
                dg.Items.Add(ln)
            Next
            dg.DataPropertyName = pname
            dg.FlatStyle = FlatStyle.Flat
            dg.Name = pname
            If headertext = "" Then
                dg.HeaderText = pname
            Else
                dg.HeaderText = headertext
            End If

            dg.ReadOnly = False
            dg.DropDownWidth = 200
            If displaytype = 0 Then
                dg.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
            ElseIf displaytype = 1 Then
                dg.DisplayStyle = DataGridViewComboBoxDisplayStyle.ComboBox
            ElseIf displaytype = 2 Then
                dg.DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton
            End If
        Catch ex As Exception

        End Try
        Return dg
    End Function

    ''' <summary>
    ''' Binds the column to the property named pname; the header defaults to that name.
    ''' </summary>
    Function CreateDatagridTextBox(pname As String, Optional headertext As String = "") As DataGridViewTextBoxColumn
        Dim dg As New DataGridViewTextBoxColumn
        Try
            dg.DataPropertyName = pname
            dg.Name = pname
            If headertext = "" Then
                dg.HeaderText = pname
            Else
                dg.HeaderText = headertext
            End If
        Catch ex As Exception

        End Try
        Return dg
    End Function

    ''' <summary>
    ''' Binds the column to the Boolean property named pname; the header defaults to that name.
    ''' </summary>
    Function CreateDatagridCheckBox(pname As String, Optional headertext As String = "") As DataGridViewCheckBoxColumn
        Dim dg As New DataGridViewCheckBoxColumn
        Try
            dg.DataPropertyName = pname
            dg.Name = pname
            If headertext = "" Then
                dg.HeaderText = pname
            Else
                dg.HeaderText = headertext
            End If
        Catch ex As Exception

        End Try
        Return dg
    End Function

    ''' <summary>
    ''' UseColumnTextForButtonValue shows btntext on every button, whatever the bound value is.
    ''' </summary>
    Function CreateDatagridButton(pname As String, Optional headertext As String = "", Optional btntext As String = "") As DataGridViewButtonColumn
        Dim dg As New DataGridViewButtonColumn
        Try
            dg.DataPropertyName = pname
            dg.Name = pname
            If headertext = "" Then
                dg.HeaderText = pname
            Else
                dg.HeaderText = headertext
            End If
            dg.Text = btntext
            dg.UseColumnTextForButtonValue = True
        Catch ex As Exception

        End Try
        Return dg
    End Function


    '-- Update Table List Combo
    Sub UpdateTableList()
        ' Refills ComboBox1 from TableList after tables are loaded or added.
        Try
            ComboBox1.Items.Clear()
            For Each t As String In TableList
                ComboBox1.Items.Add(t)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cancelling stops the grids from showing their default error dialog, for example for a bound
    ''' value that is missing from a combo column's Items.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles ResultDataGridView.DataError, WhereGridView.DataError, SelectedFieldsGridView.DataError
        e.Cancel = True
    End Sub

    '-- Where cells are for the DataGridview
    Private Function GetDataGridRowPoint(dgv As DataGridViewDragDrop, rowindex As Integer) As Point
        Try
            ' Gives the screen position of the first cell's content in the row. On an error it
            ' returns the default Point, (0,0).
            Dim celllocationpoint As Point = dgv.Rows(rowindex).Cells(0).ContentBounds.Location
            Dim screenPoint As Point = dgv.PointToScreen(celllocationpoint)
            GetDataGridRowPoint = screenPoint
        Catch ex As Exception

        End Try
    End Function

    '-- Update Line Draw
    Public Sub UpdateLineDraw()
        ' For each join, each end's Y is the table's Top + 33 + row index × 20 + 20, held to the
        ' table's bottom edge. With Top 20 and FromIndex 2 this gives 113, and if Height is 80, Y
        ' becomes 100. For X, if the join table starts to the right of the from table's right
        ' edge, the line runs from that edge minus 10 to the join table's left. Otherwise it runs
        ' from the from table's left to the join table's right.
        Try
            If JoinGraphList.Count > 0 Then
                For Each l As TableJoinGraph In JoinGraphList
                    Dim fto As Integer = l.FromTable.Width
                    Dim jwj As Integer = l.JoinTable.Width
                    Dim fth As Integer = l.FromTable.Height
                    Dim jth As Integer = l.JoinTable.Height
                    Dim lpt As Integer = l.FromTable.Left
                    Dim jlpt As Integer = l.JoinTable.Left
                    Dim tpt As Integer = l.FromTable.Top + 33 + ((l.FromIndex * 20) + 20)
                    Dim jtpt As Integer = l.JoinTable.Top + 33 + ((l.JoinIndex * 20) + 20)

                    '-- Set Y 
                    If l.FromTable.Height + l.FromTable.Top < tpt Then
                        l.GraphImg.Y1 = l.FromTable.Height + l.FromTable.Top
                    Else
                        l.GraphImg.Y1 = tpt
                    End If

                    If l.JoinTable.Height + l.JoinTable.Top < jtpt Then
                        l.GraphImg.Y2 = l.JoinTable.Height + l.JoinTable.Top
                    Else
                        l.GraphImg.Y2 = jtpt
                    End If

                    '-- Set X
                    If jlpt > (lpt + fto) Then
                        l.GraphImg.X1 = lpt + fto - 10
                        l.GraphImg.X2 = jlpt
                    Else
                        l.GraphImg.X1 = lpt
                        l.GraphImg.X2 = jlpt + jwj
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    '-- Gets Table Alias
    Function GetTableAlias(tname As String) As String

        ' The alias is the first letter of each part split on "_": "order_items" gives "oi" and
        ' "orders" gives "o".
        Dim talias As String = ""
        Try
            If tname <> "" Then
                Dim vals = tname.Split(CChar("_"))

                '-- Chop names as Alias
                For Each s In vals
                    If s <> "" Then
                        talias &= s.Substring(0, 1)
                    End If
                Next

            End If


            '-- Rare Case
            Dim found = Builder.Tables.FindAll(Function(l) l.TableAlias = talias).Count
            ' When the alias is taken, the lowest free number from 2 up is appended. One existing
            ' "oi" gives "oi2".
            If found > 0 Then
                ' The search starts at the count of exact matches plus one. With two tables
                ' already aliased "o", it tries "o3" first.
                found += 1 '-- Increase the Count
                While Builder.Tables.Exists(Function(l) l.TableAlias = talias & found)
                    found += 1
                End While
                talias &= found
            End If
        Catch ex As Exception

        End Try
        Return talias
    End Function

    '-- Formats database literals to avoid database errors
    '-- Case adding literals to field name with space to avoid eorror with 
    Function FormatQueryLiterals(fn As String) As String
        ' Names that contain a space are wrapped in backticks: "order date" becomes "`order
        ' date`". All other names are returned unchanged.
        Try
            If fn.Contains(" ") Then
                fn = Chr(96) & fn & Chr(96)
            End If
        Catch ex As Exception

        End Try
        Return fn
    End Function

    '-- Add a Table to the Designer
    Private Sub ButtonAddTable_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The table and its field names are quoted with FormatQueryLiterals. The alias is computed
        ' before the table joins Builder.Tables, so the new table does not count against itself.
        ' The box is named with the sanitized name, which is what JoinTable and DeleteJoinGraph
        ' look it up by.
        Try
            If ComboBox1.Text <> "" Then
                Dim dbb As DBTable = FormHome.ActiveTables.FirstOrDefault(Function(o) o.Name = ComboBox1.Text)
                If Not IsNothing(dbb) Then

                    Dim mtable = FormatQueryLiterals(dbb.Name)
                    Dim flist As New List(Of QueryField)
                    For Each fv As TableField In dbb.Fields
                        flist.Add(New QueryField(FormatQueryLiterals(fv.FieldName), "", mtable, True))
                    Next

                    Dim q As New QueryTable(mtable, GetTableAlias(mtable), flist)
                    Builder.Tables.Add(q) '-- Add to Data List
                    Dim dbr As QueryTable = q
                    Dim fm As New FormQueryTable(dbr)
                    fm.TopLevel = False
                    fm.AutoSize = False
                    Dim tableContainer As FormQueryTable = fm
                    ContainerPanel.Controls.Add(tableContainer)
                    tableContainer.Name = FormHome.SanitizeString(mtable)
                    ' The panel holds ShapeCan plus the new box, so the first table gets index 0.
                    ' The first four tables take the fixed positions in locationPoint; later ones
                    ' keep their default location.
                    Dim coo As Integer = ContainerPanel.Controls.Count - 2
                    If coo < locationPoint.Count Then
                        tableContainer.Location = locationPoint(coo)
                    End If
                    tableContainer.BringToFront()
                    tableContainer.Show()

                    '-- Make sure the table is dectivated and future use
                    TableList.Remove(dbb.Name)
                    UpdateTableList()

                    ' Rebuilds the field list and both grids so the new table's fields appear.
                    SetStatement()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' On the other tabs the editor text, possibly hand edited, is taken as it stands.
            If TabControl1.SelectedIndex = 0 Then
                SetCodeStatements()
            End If

            SqlText = sqleditor_fctb.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SelectedFieldsGridView_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles SelectedFieldsGridView.CellValueChanged
        Try
            ' A Sort change numbers the field. Its position is set to the count of fields with a
            ' non-empty OrderBy, or cleared when the sort is removed. SortOrdercounter is refilled
            ' with 1 to that count, and is empty when the count is 0. The grid is then rebuilt so
            ' the SortOrder column offers the new list.
            If e.ColumnIndex = 5 Then '-- Order By
                Dim nd As String = SelectedFieldsGridView.CurrentCell.Value
                Dim order2 As DataGridViewCell = SelectedFieldsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex + 1)

                Dim dax = Builder.Fields(e.RowIndex)
                Dim sa As Integer = 0
                For Each ds As QueryFieldExpression In Builder.Fields
                    If ds.OrderBy <> "" Then
                        sa += 1
                    End If
                Next

                If nd = "" Then
                    dax.OrderPosition = ""
                Else
                    dax.OrderPosition = sa
                End If
                SortOrdercounter.Clear()
                For l As Integer = 1 To sa
                    SortOrdercounter.Add(l)
                Next

                UpdateSelectedFields()
            ElseIf e.ColumnIndex = 3 Then '-- Aggregate
                ' An Aggregate change rebuilds the field list and both grids.
                SetStatement()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
