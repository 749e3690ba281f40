''' <summary>
''' Dialog that edits the master-detail relation held in RecordDetail, which the caller must assign
''' before the form loads. On load it lists detail tables from FormHome.ActiveTables and the master
''' table's fields. It then binds each control's Text to a RecordDetail property, so edits flow
''' straight back into that object. Choosing a detail table refills its field and page lists, and
''' field changes refresh a preview label. Button1 copies the relation into the active view field
''' and, on list pages, turns the active form field into a single-select with a SQL data source
''' before returning OK.
''' </summary>
Public Class FormMasterDetail
    ''' <summary>
    ''' Edited in place through the bindings. Load reads it at once, so if it is Nothing the handler
    ''' below shows the error and no bindings are made.
    ''' </summary>
    Public RecordDetail As RecordDetailRelation
    Private Sub FormMasterDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            TxtDetailTable.Items.Clear()
            TxtDetailTableField.Items.Clear()
            TxtMasterField.Items.Clear()


            ' A blank first entry lets the relation be left unset.
            TxtDetailTable.Items.Add("")

            TxtMasterField.Items.Add("")

            For Each tbl In FormHome.ActiveTables
                ' A table whose type contains "custom" anywhere, in any case, is never offered as
                ' a detail table.
                If tbl.Type.ToLower.Contains("custom") Then
                    Continue For
                End If
                TxtDetailTable.Items.Add(tbl.Name)

            Next
            Dim masterTable = RecordDetail.MasterTable
            ' Master fields are listed only when the relation already names a master table.
            ' Otherwise the list stays empty.
            If masterTable <> "" Then
                ' Names are compared without regard to case. If none matches, mt is Nothing, the exception goes
                ' to the handler below, and the bindings that follow are not added.
                Dim mt As DBTable = FormHome.ActiveTables.FirstOrDefault(Function(t) t.Name.ToLower = masterTable.ToLower)
                TxtMasterField.Items.Clear()
                TxtMasterField.Items.Add("")

                For Each tblField In mt.Fields
                    TxtMasterField.Items.Add(tblField.FieldName)
                Next
            Else
                TxtMasterField.Items.Clear()
                TxtMasterField.Text = ""
            End If

            ' Earlier bindings are removed first, since binding Text twice on one control raises
            ' an error.
            ClearBindings(TxtDetailTable)
            ClearBindings(TxtDetailTableField)
            ClearBindings(TxtListPageDisplayStyle)
            ClearBindings(TxtDetailPage)
            ClearBindings(TxtRecordDisplayTxt)
            ClearBindings(TxtMasterTable)
            ClearBindings(TxtMasterField)
            ' The two detail-table bindings use OnPropertyChanged, so RecordDetail changes as soon
            ' as the text does. The rest use the default mode and update on validation.
            TxtDetailTable.DataBindings.Add("Text", RecordDetail, "DetailTable", True, DataSourceUpdateMode.OnPropertyChanged)
            TxtDetailTableField.DataBindings.Add("Text", RecordDetail, "DetailFieldName", True, DataSourceUpdateMode.OnPropertyChanged)
            TxtListPageDisplayStyle.DataBindings.Add("Text", RecordDetail, "DetailDisplayStyle")
            TxtRecordDisplayTxt.DataBindings.Add("Text", RecordDetail, "RecordDisplayText")
            TxtDetailPage.DataBindings.Add("Text", RecordDetail, "DetailPage")
            TxtMasterTable.DataBindings.Add("Text", RecordDetail, "MasterTable")
            TxtMasterField.DataBindings.Add("Text", RecordDetail, "MasterField")
            ' The preview is set once here. Afterwards only changes to the detail field text
            ' refresh it.
            SetSampleRelation()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub TxtDetailTable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtDetailTable.SelectedIndexChanged
        'Select table fields
        Dim action = TxtDetailTable.Text
        If action <> "" Then
            ' The lookup ignores case, matching how Load found the master table.
            Dim dbTable As DBTable = FormHome.ActiveTables.FirstOrDefault(Function(t) t.Name.ToLower = TxtDetailTable.Text.ToLower)
            TxtDetailTableField.Items.Clear()
            TxtDetailTableField.Items.Add("")
            For Each tfield In dbTable.Fields
                TxtDetailTableField.Items.Add(tfield.FieldName)
            Next

            'list detail pages
            TxtDetailPage.Items.Clear()
            For Each ap In dbTable.ActionPages
                ' Only pages of type "list" or "view", in any case, can be chosen as detail pages.
                ' This list gets no blank entry.
                If ap.Type.ToLower = "list" Or ap.Type.ToLower = "view" Then
                    TxtDetailPage.Items.Add(ap.Name)
                End If

            Next
        Else
            ' Blanking the table clears only the field list; the detail page list keeps its
            ' earlier items.
            TxtDetailTableField.Items.Clear()
            TxtDetailTableField.Text = ""

        End If

    End Sub


    Private Sub SetSampleRelation()

        ' All four parts are required. For example, master Orders.CustomerId and detail
        ' Customers.Id show "Orders . CustomerId = Customers . Id".
        If TxtMasterTable.Text <> "" And TxtMasterField.Text <> "" And TxtDetailTable.Text <> "" And TxtDetailTableField.Text <> "" Then

            LblSampleRelation.Text = TxtMasterTable.Text & " . " & TxtMasterField.Text & " = " & TxtDetailTable.Text & " . " & TxtDetailTableField.Text
        Else
            LblSampleRelation.Text = "No Master Detail Relation"
        End If
    End Sub

    Private Sub TxtDetailTableField_TextChanged(sender As Object, e As EventArgs) Handles TxtDetailTableField.TextChanged
        SetSampleRelation()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' The comparison is case-sensitive. Other page types skip the copy but still close
            ' with OK.
            If FormHome.ActActionPage.Type = "list" Then
                'relation details
                With FormHome.ActActionViewField.ViewTagProperty.PlainTextProperties.RecordDetailRelation
                    .DetailDisplayStyle = RecordDetail.DetailDisplayStyle
                    .DetailFieldName = RecordDetail.DetailFieldName
                    .DetailTable = RecordDetail.DetailTable
                    .RecordDisplayText = RecordDetail.RecordDisplayText
                    .DetailPage = RecordDetail.DetailPage
                    .MasterField = RecordDetail.MasterField
                    .MasterTable = RecordDetail.MasterTable
                    'force the type
                    'set datasource
                    FormHome.ActActionFormField.FormTag = "Select"
                    FormHome.ActActionFormField.SelectProperties.MultiSelect = False
                    FormHome.ActActionFormField.SelectProperties.MaxSelect = 1
                    Dim ds As String = RecordDetail.DetailFieldName
                    For Each it As String In TxtDetailTableField.Items
                        Dim lit = it.ToLower
                        If lit.Contains("name") Or lit.Contains("title") Then
                            ds = it
                            Exit For
                        End If
                    Next

                    ' The label column defaults to the key field. It becomes the first
                    ' detail-table field whose name contains "name" or "title". This lookup is
                    ' case-sensitive, and any failure is swallowed, keeping the default.
                    Dim label As String = RecordDetail.DetailFieldName
                    Try
                        For Each fld In FormHome.ActiveTables.FirstOrDefault(Function(tbl) tbl.Name = RecordDetail.DetailTable).Fields
                            If fld.FieldName.ToLower.Contains("name") Or fld.FieldName.ToLower.Contains("title") Then
                                label = fld.FieldName
                                Exit For
                            End If
                        Next
                    Catch ex As Exception

                    End Try

                    ' For example, Customers with key Id and label CustomerName yields "SELECT
                    ' DISTINCT Id AS value , CustomerName AS label FROM Customers ORDER BY label
                    ' ASC".
                    If .DetailTable <> "" And .DetailFieldName <> "" Then
                        FormHome.ActActionFormField.DataSource = "SELECT DISTINCT " & RecordDetail.DetailFieldName & " AS value , " & label & " AS label FROM " & RecordDetail.DetailTable & " ORDER BY label ASC"
                    End If
                End With

            End If
        Catch ex As Exception
            ' Any error in saving shows its message and the dialog does not return OK.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Reached only when saving raised no exception.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
