''' <summary>
''' Lets the user pick tables to join to the active table (FormHome.ActTable), set each join's type
''' and its left and right fields, and see a live SELECT preview. JoinList is supplied by the caller
''' and edited in place: the joined list box mirrors it, and picking an entry binds the three
''' editors to that JoinTableModel. On confirm, incomplete joins are dropped and the joined tables'
''' fields are merged into the active action page's list fields and the "view" page's view fields.
''' Fields of tables no longer joined are removed, and the join list is stored on the view page.
''' </summary>
Public Class FormPageSelector

    ''' <summary>
    ''' The caller must set this before the form loads, because Load and every handler read it
    ''' directly.
    ''' </summary>
    Public JoinList As List(Of JoinTableModel)
    ''' <summary>
    ''' The join entry that the join type, left field and right field editors are currently bound
    ''' to.
    ''' </summary>
    Private ActiveObj As JoinTableModel

    Private Sub FormPageSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateJoinListbox()
        For Each table As DBTable In FormHome.ActiveTables
            ' Offers every active table except the main table and any table already in JoinList,
            ' so a table can't be joined twice.
            If table.Name <> FormHome.ActTable.Name And JoinList.Find(Function(k) k.Table = table.Name) Is Nothing Then
                AllTableList.Items.Add(table.Name)
            End If
        Next
    End Sub

    Private Sub UpdateJoinListbox()
        Try
            AllTableJoined.Items.Clear()
            Dim dx As JoinTableModel
            For Each dx In JoinList
                AllTableJoined.Items.Add(dx.Table)
            Next
            ' Selecting an item raises AllTableJoined.SelectedIndexChanged, which binds the
            ' editors to that join entry.
            If AllTableJoined.Items.Count > 0 Then 'select first
                AllTableJoined.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Joined Tables")
        End Try
    End Sub

    Private Sub ButtonAdd_Click() Handles ButtonAdd.Click
        If AllTableList.SelectedItem <> "" Then
            JoinList.Add(New JoinTableModel(AllTableList.SelectedItem, "", ""))
            UpdateJoinListbox()
            AllTableList.Items.Remove(AllTableList.SelectedItem)
            AllTableJoined.SelectedIndex = AllTableJoined.Items.Count - 1
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles AllTableJoined.SelectedIndexChanged
        If Not JoinList.Count <= 0 Then
            Dim ind As Integer

            ind = AllTableJoined.SelectedIndex
            ' Clearing the list box fires this event with index -1, and there is no entry to bind
            ' then.
            If ind < 0 Then
                Exit Sub
            End If
            ' Old bindings are removed first, because a control can't hold two bindings for the
            ' same Text property.
            ClearBindings(TxtRightField)
            ClearBindings(TxtJoinType)
            ClearBindings(TxtLeftField)


            TxtLeftField.Items.Clear()
            TxtRightField.Items.Clear()

            ActiveObj = JoinList(ind)
            ' OnPropertyChanged writes each edit straight into the JoinTableModel, so the preview
            ' and the final save both read current values.
            TxtJoinType.DataBindings.Add("Text", ActiveObj, "JoinType", True, DataSourceUpdateMode.OnPropertyChanged)
            TxtLeftField.DataBindings.Add("Text", ActiveObj, "LeftField", True, DataSourceUpdateMode.OnPropertyChanged)
            TxtRightField.DataBindings.Add("Text", ActiveObj, "RightField", True, DataSourceUpdateMode.OnPropertyChanged)


            'add reference tables fields to left field
            If ind = 0 Then
                For Each fld As TableField In FormHome.ActTable.Fields
                    TxtLeftField.Items.Add(FormHome.ActTable.Name + "." + fld.FieldName)
                Next
            Else
                For Each fld As TableField In FormHome.ActTable.Fields
                    TxtLeftField.Items.Add(FormHome.ActTable.Name + "." + fld.FieldName)
                Next
                ' Each later join can also reference fields of every other joined table, whether
                ' it comes before or after it in JoinList.
                For Each jd As JoinTableModel In JoinList
                    If jd.Table <> ActiveObj.Table Then
                        Dim dx As DBTable = FormHome.ActiveTables.FirstOrDefault(Function(d) d.Name = jd.Table)
                        For Each fld As TableField In dx.Fields
                            TxtLeftField.Items.Add(dx.Name + "." + fld.FieldName)
                        Next
                    End If
                Next

            End If

            'add active join table fields to right field
            Dim actjointable As DBTable = FormHome.ActiveTables.FirstOrDefault(Function(d) d.Name = ActiveObj.Table)
            If Not IsNothing(actjointable) Then
                For Each fld As TableField In actjointable.Fields
                    TxtRightField.Items.Add(actjointable.Name + "." + fld.FieldName)
                Next
            End If

            SetJoinStatementText()

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the SQL preview from all joins whenever a join editor's selection changes. For
    ''' example, main table Orders and a join to Customers with an empty type, left field
    ''' Orders.CustId and right field Customers.Id give "SELECT * FROM Orders" and then "INNER JOIN
    ''' Customers ON Orders.CustId=Customers.Id".
    ''' </summary>
    Private Sub SetJoinStatementText() Handles TxtJoinType.SelectedIndexChanged, TxtLeftField.SelectedIndexChanged, TxtRightField.SelectedIndexChanged

        Dim sqltxt As String = "SELECT * FROM " + FormHome.ActTable.Name + " " + vbCrLf
        Dim jointbltxt As String = ""
        Dim jointype As String
        For Each jt As JoinTableModel In JoinList
            jointype = jt.JoinType
            If jointype = "" Then
                jointype = "INNER JOIN"
            End If
            ' A join missing either field is left out of the preview.
            If jt.LeftField <> "" And jt.RightField <> "" Then
                jointbltxt += jointype + " " + jt.Table + " ON " + jt.LeftField + "=" + jt.RightField + " " + vbCrLf
            End If
        Next
        sqltxt = sqltxt + jointbltxt
        sqleditor_fctb.Text = sqltxt
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim actionvue As ActionPage
        'check for null values and remove
        Dim removelist As New List(Of JoinTableModel)
        ' Incomplete joins are collected first and removed afterwards, because removing from a
        ' List during its own For Each throws.
        For Each jt As JoinTableModel In JoinList
            If jt.LeftField = "" Or jt.RightField = "" Then
                removelist.Add(jt)
            End If
        Next
        If removelist.Count > 0 Then
            If MsgBox("Tables With No Left Field And Right Field Will Not Be Joined. Do You Want to Continue ? ", MsgBoxStyle.YesNo, "Incomplete Data") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        For Each rm As JoinTableModel In removelist
            JoinList.Remove(rm)
        Next

        'add fields of join tables to list fields if ther not part of
        For Each jt As JoinTableModel In JoinList
            Dim jointable As DBTable = FormHome.ActiveTables.FirstOrDefault(Function(d) d.Name = jt.Table)
            actionvue = FormHome.ActTable.ActionPages.FirstOrDefault(Function(d) d.Type.ToLower = "view")
            If Not IsNothing(jointable) Then
                For Each Fld As TableField In jointable.Fields
                    Dim sameslistfield As ActionListField = FormHome.ActActionPage.ListFields.FirstOrDefault(Function(d) d.FieldName = Fld.FieldName)
                    Dim backup As ActionListField = FormHome.ActActionPage.ListFields.FirstOrDefault(Function(d) d.FieldName = jointable.Name + "_" + Fld.FieldName)
                    Dim fieldname As String
                    fieldname = Fld.FieldName
                    ' A name clash is resolved by prefixing the table name. For example, if the
                    ' list already has "Id" from another parent, Customers.Id is added as
                    ' "Customers_Id" with expression "Customers.Id". If the same parent already
                    ' owns "Id", or "Customers_Id" already exists, nothing is added.
                    If Not IsNothing(sameslistfield) Then 'has same field check if previous fields has reference t first join table
                        If IsNothing(backup) And sameslistfield.ParentJoinTableName <> jointable.Name Then
                            fieldname = jointable.Name + "_" + fieldname
                            Dim newlistfield As New ActionListField(fieldname, jointable, FormHome.ActActionPage, False, jointable.Name)
                            newlistfield.FieldExpression = jointable.Name + "." + Fld.FieldName
                            FormHome.ActActionPage.ListFields.Add(newlistfield)
                            Dim newviewfield As New ActionViewField(fieldname, jointable, actionvue, False)
                            newviewfield.FieldExpression = jointable.Name + "." + Fld.FieldName
                            actionvue.ViewFields.Add(newviewfield)
                        End If
                    Else
                        Dim newlistfield As New ActionListField(fieldname, jointable, FormHome.ActActionPage, False, jointable.Name)
                        newlistfield.FieldExpression = jointable.Name + "." + Fld.FieldName
                        FormHome.ActActionPage.ListFields.Add(newlistfield)
                        Dim newviewfield As New ActionViewField(fieldname, jointable, actionvue, False)
                        newviewfield.FieldExpression = jointable.Name + "." + Fld.FieldName
                        actionvue.ViewFields.Add(newviewfield)
                    End If
                Next
            End If
        Next

        'remove list fields without join parenet table connection
        Dim removefieldslist As New List(Of ActionListField)
        ' Only fields tagged with a join parent are considered, so the main table's own fields are
        ' never removed here.
        For Each hs As ActionListField In FormHome.ActActionPage.ListFields
            If hs.ParentJoinTableName <> "" Then
                Dim jpt As JoinTableModel = JoinList.FirstOrDefault(Function(f) f.Table = hs.ParentJoinTableName)
                If IsNothing(jpt) Then
                    removefieldslist.Add(hs)
                End If
            End If
        Next

        actionvue = FormHome.ActTable.ActionPages.FirstOrDefault(Function(d) d.Type.ToLower = "view")
        'remove the collected list fields
        For Each li As ActionListField In removefieldslist
            FormHome.ActActionPage.ListFields.Remove(li)
            'remove from view fields
            actionvue.ViewFields.RemoveAll(Function(d) d.FieldName = li.FieldName)
        Next

        ' Points the active field index at the last list field, which is -1 when the list is
        ' empty.
        FormHome.ActActionFieldIndex = FormHome.ActActionPage.ListFields.Count - 1

        FormHome.SetActActionFieldsDataSource()

        ' Stores the same list object, so later edits to JoinList also show up on the view page
        ' property.
        actionvue.ViewPageProperty.Join = JoinList
        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub ButtonRemove_Click(sender As Object, e As EventArgs) Handles ButtonRemove.Click
        If AllTableJoined.SelectedItem <> "" Then
            ' SelectedItem is put back into the available tables before UpdateJoinListbox clears
            ' the joined list box and changes the selection.
            JoinList.RemoveAll(Function(f) f.Table = AllTableJoined.SelectedItem)
            AllTableList.Items.Add(AllTableJoined.SelectedItem)
            UpdateJoinListbox()
        End If
    End Sub

    Private Sub AllTableList_DoubleClick(sender As Object, e As EventArgs) Handles AllTableList.DoubleClick
        ' A double-click adds the table exactly as the Add button does.
        ButtonAdd_Click()
    End Sub

    Private Sub AllTableList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles AllTableList.SelectedIndexChanged

    End Sub
End Class
