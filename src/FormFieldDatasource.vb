''' <summary>
''' Dialog for choosing where a form field's option list comes from: static label/value pairs, a
''' generated lookup-table query, hand-written SQL, or raw JSON text. On load, the incoming src
''' string is classified to preselect a mode and prefill its editor, and the table, custom-list and
''' dependent-field combos are filled from FormHome state. The four radio buttons each show one
''' group box. Button1 validates the dynamic-list options, rebuilds src from the selected mode and
''' returns DialogResult.OK. Because src is public, the caller presets it before the dialog opens
''' and reads it afterwards; lookup mode may also switch the active field's FormTag to "Select" and
''' turn on its custom select.
''' </summary>
Public Class FormFieldDatasource
    Public src As String = ""
    Private Sub FormFieldDatasource_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The select-only panel appears only for select or textbox fields, compared
        ' case-insensitively, and only while the first page tab is selected.
        If (FormHome.ActActionFormField.FormTag.ToLower() = "select" Or FormHome.ActActionFormField.FormTag.ToLower() = "textbox") And FormHome.TabControlWholePage.SelectedIndex = 0 Then
            PanelSelectConfigOnly.Visible = True
        Else
            PanelSelectConfigOnly.Visible = False
        End If
        ' An empty src leaves every mode unselected. Otherwise detection runs in order: anything
        ' FormHome recognises as a SQL query goes to the SQL editor, text starting with "[" is
        ' read as a JSON array of pairs, and everything else goes to the raw text box.
        If src <> "" Then
            If FormHome.IsSqlQuery(src) Then
                RadioButton3.Checked = True
                Dim ParsedQ = FormHome.ParseSqlQuery(src)
                FormSqlEditor1.sqleditor_fctb.Text = ParsedQ.Text
                FormSqlEditor1.SqlParamEditor.Text = ParsedQ.Params
            Else
                If src.Trim().StartsWith("[") Then
                    RadioButton1.Checked = True
                    Try
                        Dim Jsonobject = Newtonsoft.Json.JsonConvert.DeserializeObject(src)
                        Dim labelText = ""
                        Dim item = ""
                        Dim value = ""

                        ' Each array element is expected to look like "label:value", which is the
                        ' form Button1 writes. For example, "Red:red" becomes a grid row with
                        ' label Red and value red. If one side is empty, it copies the other side,
                        ' so ":red" gives red/red.
                        For Each entry As Object In Jsonobject
                            labelText = entry.ToString()
                            value = labelText
                            If labelText.Contains(":") Then
                                Dim ar2 As String() = labelText.Split(":")
                                value = ar2(1)
                                labelText = ar2(0)
                                If labelText <> "" And value = "" Then
                                    value = labelText
                                ElseIf labelText = "" And value <> "" Then
                                    labelText = value
                                End If

                                Me.DataGridView1.Rows.Add(New String() {labelText, value})
                            End If
                        Next
                    Catch ex As Exception
                        ' A malformed array shows the parser's message, and any rows already added
                        ' stay in the grid.
                        MsgBox(ex.Message)
                    End Try

                Else
                    RadioButton4.Checked = True
                    RichTextBox1.Text = src
                End If
            End If
        End If

        Me.TableListComboBox.Items.Clear()
        ' The blank first entry lets the user clear the table choice. The change handler then
        ' empties the field lists and stops.
        Me.TableListComboBox.Items.Add("")
        For Each itm As DBTable In FormHome.ActiveTables
            Me.TableListComboBox.Items.Add(itm.Name)
        Next

        Me.ComboBoxJsonCustomList.Items.Clear()

        For Each line As String In FormHome.QuickControleOptionDatasourc
            Me.ComboBoxJsonCustomList.Items.Add(line)
        Next


        Me.ComboBoxDependentField.Items.Add("")
        ' Only fields shown on the active page's type are offered. Add pages list fields with
        ' AddPage set, and edit pages list fields with EditPage set. Other page types get only the
        ' blank entry.
        For Each act_field As ActionFormField In FormHome.ActActionPage.FormFields

            If act_field.AddPage And FormHome.ActActionPage.Type.ToLower() = "add" Then
                Me.ComboBoxDependentField.Items.Add(act_field.FieldName)
            ElseIf act_field.EditPage And FormHome.ActActionPage.Type.ToLower() = "edit" Then
                Me.ComboBoxDependentField.Items.Add(act_field.FieldName)
            End If
        Next
    End Sub

    Private Sub TableListComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TableListComboBox.SelectedIndexChanged

        Dim TbName As String = CType(TableListComboBox.SelectedItem, String)
        ' The table is matched case-insensitively by name. When nothing matches, the four field
        ' combos are left cleared, apart from the blank entries that were re-added.
        Dim table As DBTable = (From ct In FormHome.ActiveTables.Where(Function(d) d.Name.ToLower() = TbName.ToLower())).FirstOrDefault()
        Me.TableFieldListCombox.Items.Clear()
        TableFieldListOrderByCombox.Items.Clear()
        Me.TableFieldListOrderByCombox.Items.Add("")
        Me.TableFieldLabelListCombox.Items.Clear()
        Me.ComboBoxLinkedField.Items.Clear()
        Me.ComboBoxLinkedField.Items.Add("")
        If table Is Nothing Then Exit Sub
        For Each fld As TableField In table.Fields
            Me.TableFieldListCombox.Items.Add(fld.FieldName)
            Me.TableFieldLabelListCombox.Items.Add(fld.FieldName)
            Me.TableFieldListOrderByCombox.Items.Add(fld.FieldName)
            Me.ComboBoxLinkedField.Items.Add(fld.FieldName)
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' These checks run whatever source mode is selected. A dynamic list needs both a dependent
        ' field on this page and a linked column in the lookup table.
        If CheckBoxDynamicList.Checked And ComboBoxDependentField.Text = "" Then
            MsgBox("Please select dependent look up field if you want to use dynamic list selection")
            Exit Sub
        End If


        If CheckBoxDynamicList.Checked And ComboBoxLinkedField.Text = "" Then
            MsgBox("Please select linked field if you want to use dynamic list selection")
            Exit Sub
        End If

        Dim t As New List(Of String)
        ' Only rows with a non-empty label are kept, and each is joined as "label:value" before
        ' serialising. For example, rows Red/red and Blue/blue become ["Red:red","Blue:blue"],
        ' which Load parses back into the same rows.
        If RadioButton1.Checked = True Then ''only static values 
            For Each row As DataGridViewRow In DataGridView1.Rows
                If (row.Cells(0).Value <> "") Then
                    Dim label = CStr(row.Cells(0).Value)
                    Dim val = CStr(row.Cells(1).Value)
                    t.Add(label & ":" & val)

                End If
            Next

            src = Newtonsoft.Json.JsonConvert.SerializeObject(t)

        ElseIf RadioButton2.Checked = True Then ''configuration for lookup table
            SetSrcQuery()
        ElseIf RadioButton3.Checked = True Then ''sql statement values
            Dim sql As String = FormSqlEditor1.sqleditor_fctb.Text
            Dim q As New SqlQuery(sql, FormSqlEditor1.SqlParamEditor.Text)
            src = q.ToString()

            ' A query that uses the $search_text placeholder needs a searchable select, so the
            ' field is forced to "Select" with custom select enabled.
            If sql.Contains("$search_text") Then
                FormHome.ActActionFormField.FormTag = "Select"
                FormHome.ActActionFormField.SelectProperties.UseCustomSelect = True
            End If
        ElseIf RadioButton4.Checked = True Then
            ' Empty text leaves src as it was before the dialog opened.
            If RichTextBox1.Text <> "" Then
                src = RichTextBox1.Text
            End If
        End If
        ' This is set even when SetSrcQuery only showed its warning, so src may come back
        ' unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Sub SetSrcQuery()
        ' The query is built only when both a table and a value field are chosen. If exactly one
        ' is chosen, a warning is shown. If neither is chosen, src is left unchanged without any
        ' message.
        If Me.TableFieldListCombox.Text <> "" And Me.TableListComboBox.Text <> "" Then
            Dim q As New SqlQuery("", "")
            Dim Dstct As String = ""
            Dim OrderBy As String = ""
            Dim label As String = ""
            Dim search_field As String = ""
            If CheckBox1.Checked = True Then
                Dstct = " DISTINCT "
            End If
            If TableFieldListOrderByCombox.Text <> "" Then
                OrderBy = " ORDER BY " & TableFieldListOrderByCombox.Text
                If TableFieldListOrderTypeCombox.Text <> "" Then
                    OrderBy &= " " & TableFieldListOrderTypeCombox.Text
                End If
            End If
            label = TableFieldLabelListCombox.Text()

            If label <> "" Then
                label = "," & label & " AS label"
            End If

            ' Ajax lookup searches the label column, or the value column when no label is chosen,
            ' and returns at most 10 rows. For example, table users, value id, label name and no
            ' options give "SELECT id AS value,name AS label FROM users WHERE name LIKE ? LIMIT
            ' 0,10" with the parameter "%$search_text%", quotes included.
            If CheckBoxAjaxLookUp.Checked Then 'search request or infinite scrolling
                search_field = TableFieldLabelListCombox.Text

                If search_field = "" Then
                    search_field = TableFieldListCombox.Text
                End If


                Me.src = "SELECT " & Dstct & Me.TableFieldListCombox.Text & " AS value" & label & " FROM " & TableListComboBox.Text & " WHERE " & search_field & " LIKE ?" & OrderBy & " LIMIT 0,10"
                FormHome.ActActionFormField.FormTag = "Select"

                FormHome.ActActionFormField.SelectProperties.UseCustomSelect = True
                q.Params = """%$search_text%"""
                q.Text = src
            ElseIf CheckBoxDynamicList.Checked Then
                Dim lookup_field = Me.ComboBoxLinkedField.Text
                Dim dependent_field = ComboBoxDependentField.Text
                Me.src = "SELECT " & Dstct & Me.TableFieldListCombox.Text & " AS value" & label & " FROM " & TableListComboBox.Text
                If lookup_field <> "" And dependent_field <> "" Then
                    Me.src = src & " WHERE " & lookup_field & "= ?"
                End If

                Me.src = src & OrderBy
                q.Params = "$lookup_" & dependent_field
                q.Text = src
            Else
                Me.src = "SELECT " & Dstct & Me.TableFieldListCombox.Text & " AS value" & label & " FROM " & TableListComboBox.Text & OrderBy
                q.Text = src
            End If
            ' src ends as the SqlQuery's string form, which carries both text and parameters,
            ' rather than the bare SELECT assigned above.
            src = q.ToString()
        ElseIf Me.TableFieldListCombox.Text <> "" Or Me.TableListComboBox.Text <> "" Then
            MsgBox("Please Select a Table And a Table Field List")
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            Me.ActiveFieldStaticDatasourceGroupBox1.Visible = True
            Me.ActiveFieldLookuptableDatasourceGroupBox1.Visible = False
            Me.ActiveFieldSQLDatasourceGroupBox1.Visible = False
            Me.GroupBox1.Visible = False
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            Me.ActiveFieldStaticDatasourceGroupBox1.Visible = False
            Me.ActiveFieldLookuptableDatasourceGroupBox1.Visible = True
            Me.ActiveFieldSQLDatasourceGroupBox1.Visible = False
            Me.GroupBox1.Visible = False
            ' This test is case-sensitive, unlike the one in Load, so ajax lookup is offered only
            ' when FormTag is exactly "Select".
            If FormHome.ActActionFormField.FormTag = "Select" Then
                Me.CheckBoxAjaxLookUp.Visible = True
            Else
                Me.CheckBoxAjaxLookUp.Visible = False
            End If

        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            Me.ActiveFieldStaticDatasourceGroupBox1.Visible = False
            Me.ActiveFieldLookuptableDatasourceGroupBox1.Visible = False
            Me.ActiveFieldSQLDatasourceGroupBox1.Visible = True
            Me.GroupBox1.Visible = False
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            Me.ActiveFieldStaticDatasourceGroupBox1.Visible = False
            Me.ActiveFieldLookuptableDatasourceGroupBox1.Visible = False
            Me.ActiveFieldSQLDatasourceGroupBox1.Visible = False
            Me.GroupBox1.Visible = True
        End If
    End Sub

    Private Sub ComboBoxJsonCustomList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxJsonCustomList.SelectedIndexChanged
        If ComboBoxJsonCustomList.Text <> "" Then

            ' The directory value is joined directly to "optionlist\", so it must end with a
            ' separator. Choosing "Countries" reads optionlist\countries.json, and a missing file
            ' empties the text box.
            Dim file As String = FormHome.SystemSampleCodesDirectory & "optionlist\" & ComboBoxJsonCustomList.Text.ToLower() & ".json"
            If My.Computer.FileSystem.FileExists(file) Then
                Me.RichTextBox1.Text = My.Computer.FileSystem.ReadAllText(file)
            Else
                Me.RichTextBox1.Text = ""
            End If

        End If
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        DataGridView1.BeginEdit(True)
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If Not DataGridView1.CurrentRow Is Nothing Then
            ' Filling one empty cell from the other raises this event again for that cell. That
            ' second pass stops because the first cell is already non-empty. Typing "red" as a
            ' label fills the value with "Red" through ProperCase, while typing a value copies it
            ' unchanged into an empty label.
            If e.ColumnIndex = 0 And DataGridView1.CurrentRow.Cells(1).Value = "" Then
                DataGridView1.CurrentRow.Cells(1).Value = StrConv(CStr(DataGridView1.CurrentRow.Cells(0).Value), VbStrConv.ProperCase)
            ElseIf e.ColumnIndex = 1 And DataGridView1.CurrentRow.Cells(0).Value = "" Then
                DataGridView1.CurrentRow.Cells(0).Value = DataGridView1.CurrentRow.Cells(1).Value
            End If
        End If
    End Sub

    Private Sub CheckBoxDynamicList_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxDynamicList.CheckedChanged
        If CheckBoxDynamicList.Checked Then
            GroupBoxDynamicList.Visible = True
            ' Dynamic list and ajax lookup exclude each other. Clearing the other box here fires
            ' its own handler.
            CheckBoxAjaxLookUp.Checked = False
        Else
            GroupBoxDynamicList.Visible = False
        End If
    End Sub

    Private Sub CheckBoxAjaxLookUp_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAjaxLookUp.CheckedChanged
        If CheckBoxAjaxLookUp.Checked Then
            GroupBoxDynamicList.Visible = False
            CheckBoxDynamicList.Checked = False
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Generates the lookup query and hands it to the SQL editor for hand editing. Switching to
        ' SQL mode then makes Button1 save the editor's text instead of regenerating it.
        SetSrcQuery()
        FormSqlEditor1.sqleditor_fctb.Text = src
        RadioButton3.Checked = True
    End Sub
End Class
