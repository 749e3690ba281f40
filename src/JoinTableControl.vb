''' <summary>
''' A user control that edits one JoinTableModel through text bindings on four combo boxes.
''' SetControlBindings must run before use. It binds the model, fills the join-table list with a
''' blank entry plus each active table other than FormHome.ActTable, and selects the first join
''' type. When isFirstTable is already true, it also lists the active table's fields as
''' "Table.Field" left-field choices. Choosing a join table refills the right-field list with that
''' table's fields in the same "Table.Field" form.
''' </summary>
Public Class JoinTableControl
    ''' <summary>
    ''' Read only inside SetControlBindings, so it must be set before that call to take effect.
    ''' </summary>
    Public isFirstTable As Boolean = False
    Public JoinObject As JoinTableModel
    Public Sub SetControlBindings(ByVal bindobj As JoinTableModel)
        JoinObject = bindobj
        txtjoin.DataBindings.Add("Text", JoinObject, "Table")
        txtjointype.DataBindings.Add("Text", JoinObject, "JoinType")
        txtleftfield.DataBindings.Add("Text", JoinObject, "LeftField")
        txtrightfield.DataBindings.Add("Text", JoinObject, "RightField")

        ' A blank choice means no join table, and the selection handler then leaves the
        ' right-field list untouched.
        txtjoin.Items.Add("")

        For Each t As DBTable In FormHome.ActiveTables
            If t.Name <> FormHome.ActTable.Name Then
                txtjoin.Items.Add(t.Name)
            End If
        Next

        txtjointype.SelectedIndex = 0

        If isFirstTable = True Then
            For Each f As TableField In FormHome.ActTable.Fields
                txtleftfield.Items.Add(FormHome.ActTable.Name & "." & f.FieldName)
            Next
        End If
    End Sub
    Public Sub New()

        InitializeComponent()

    End Sub
    Private Sub JoinTableControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtjoin_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtjoin.SelectedIndexChanged
        If txtjoin.Text <> "" Then
            Dim fkt As DBTable = FormHome.ActiveTables.FirstOrDefault(Function(t)
                                                                          Return t.Name = txtjoin.Text
                                                                      End Function)
            If fkt IsNot Nothing Then
                txtrightfield.Items.Clear()
                For Each f As TableField In fkt.Fields
                    txtrightfield.Items.Add(txtjoin.Text & "." & f.FieldName)
                Next

            End If
        End If

    End Sub
End Class
