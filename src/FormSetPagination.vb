''' <summary>
''' A settings dialog that edits one PaginationSettings object. On load it copies each setting into
''' checkboxes, text boxes, number inputs and radio buttons. Button1 writes the control values back
''' into the same object, can push the core paging options to every list page of
''' FormHome.ActiveTables, and closes with OK. The CheckedChanged handlers keep a preview image and
''' the option tab in step with the chosen style and parts.
''' </summary>
Public Class FormSetPagination
    ''' <summary>
    ''' The caller must set this before showing the form, because Load reads it at once, and reads
    ''' it back after an OK result.
    ''' </summary>
    Public Property SetValue As PaginationSettings

    Private Sub FormSetPagination_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        recordcount.Checked = SetValue.RecordCount
        pagecount.Checked = SetValue.JumpList
        pagelimit.Checked = SetValue.LimitCount
        rangelimit.Value = SetValue.LinkRangeLimit
        TextBoxScrollOffset.Value = SetValue.InfinteScrollOffset

        TextBoxButtontext.Text = SetValue.LoadmoreButtonText
        IndColor.BackColor = SetValue.LoadIndicatorColor
        ' The colour appears twice: as the swatch's BackColor and as lower-case HTML text. Save
        ' parses only the text, so the text is what gets stored.
        IndColor.Text = ColorTranslator.ToHtml(SetValue.LoadIndicatorColor).ToLower
        IndPosition.Text = SetValue.LoadIndicatorPosition
        IndSize.Text = SetValue.LoadIndicatorSize
        IndText.Text = SetValue.LoadIndicatorText
        IndType.Text = SetValue.LoadIndicatorType

        ' Both completion-text boxes start with the same value; on save only the one matching the
        ' chosen style is kept.
        TxtRecordCompleted1.Text = SetValue.LoadmoreCompletedText
        TxtRecordCompleted2.Text = SetValue.LoadmoreCompletedText

        ' The style strings are compared exactly and must match the spellings written in
        ' Button1_Click. An unknown value leaves the radio buttons as they were in the designer.
        If SetValue.PageStyle = "NumericPrevNext" Then
            numprevnext.Checked = True
        ElseIf SetValue.PageStyle = "Prevnext" Then
            prevnextonly.Checked = True
        ElseIf SetValue.PageStyle = "LoadMore" Then
            numloadmorebtn.Checked = True
        ElseIf SetValue.PageStyle = "InifinteScroll" Then
            numinfintescroll.Checked = True
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        SetValue.RecordCount = recordcount.Checked
        SetValue.JumpList = pagecount.Checked
        SetValue.LimitCount = pagelimit.Checked
        SetValue.LinkRangeLimit = rangelimit.Value
        SetValue.LoadmoreButtonText = TextBoxButtontext.Text


        SetValue.InfinteScrollOffset = TextBoxScrollOffset.Value

        SetValue.LoadIndicatorColor = ColorTranslator.FromHtml(IndColor.Text)
        SetValue.LoadIndicatorPosition = IndPosition.Text
        SetValue.LoadIndicatorSize = IndSize.Text
        SetValue.LoadIndicatorText = IndText.Text
        SetValue.LoadIndicatorType = IndType.Text

        ' With infinite scroll selected, the first completion box is used; with any other style,
        ' the second one is used.
        If numinfintescroll.Checked Then
            SetValue.LoadmoreCompletedText = TxtRecordCompleted1.Text
        Else
            SetValue.LoadmoreCompletedText = TxtRecordCompleted2.Text
        End If

        ' If no style radio is checked, the style falls back to "Prevnext". A stored value that
        ' Load did not recognise therefore becomes "Prevnext" when saved.
        If numprevnext.Checked Then
            SetValue.PageStyle = "NumericPrevNext"
        ElseIf numloadmorebtn.Checked Then
            SetValue.PageStyle = "LoadMore"
        ElseIf numinfintescroll.Checked Then
            SetValue.PageStyle = "InifinteScroll"
        Else
            SetValue.PageStyle = "Prevnext"
        End If
        ' Only five settings are copied here: style, jump list, limit, range limit and record
        ' count. Load-more text, scroll offset and indicator settings stay per page. The page type
        ' is matched without regard to case, so "List" and "list" both qualify.
        If CheckBox4.Checked Then
            For Each ActiveTable In FormHome.ActiveTables
                For Each act In ActiveTable.ActionPages
                    If act.Type.ToLower = "list" Then
                        act.ListPageProperty.PaginationSettings.PageStyle = SetValue.PageStyle
                        act.ListPageProperty.PaginationSettings.JumpList = SetValue.JumpList
                        act.ListPageProperty.PaginationSettings.LimitCount = SetValue.LimitCount
                        act.ListPageProperty.PaginationSettings.LinkRangeLimit = SetValue.LinkRangeLimit
                        act.ListPageProperty.PaginationSettings.RecordCount = SetValue.RecordCount
                    End If
                Next
            Next
        End If

        ' Setting DialogResult closes the modal form and returns OK to the ShowDialog caller.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub numprevnext_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles numprevnext.CheckedChanged
        If numprevnext.Checked = True Then
            PictureBox4.Image = My.Resources.numprevnext1
        Else
            PictureBox4.Image = My.Resources.prevnext
        End If
    End Sub

    Private Sub pagecount_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles pagecount.CheckedChanged
        If pagecount.Checked = True Then
            ' PictureBoxes 1 to 3 show the optional parts in the preview. When the last of the
            ' three is cleared, the main preview switches to Zoom.
            PictureBox1.Visible = True

        Else
            PictureBox1.Visible = False
            If recordcount.Checked = False And pagelimit.Checked = False Then
                PictureBox4.SizeMode = PictureBoxSizeMode.Zoom
            End If


        End If
    End Sub

    Private Sub recordcount_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles recordcount.CheckedChanged
        If recordcount.Checked = True Then
            PictureBox2.Visible = True
        Else
            PictureBox2.Visible = False
            If pagecount.Checked = False And pagelimit.Checked = False Then
                PictureBox4.SizeMode = PictureBoxSizeMode.Zoom
            End If
        End If
    End Sub

    Private Sub pagelimit_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles pagelimit.CheckedChanged
        If pagelimit.Checked = True Then
            PictureBox3.Visible = True
        Else
            PictureBox3.Visible = False
            If pagecount.Checked = False And recordcount.Checked = False Then
                PictureBox4.SizeMode = PictureBoxSizeMode.Zoom
            End If
        End If
    End Sub

    Private Sub prevnextonly_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles prevnextonly.CheckedChanged, numprevnext.CheckedChanged
        ' Both prev/next styles share tab 0; load-more uses tab 1 and infinite scroll uses tab 2.
        If prevnextonly.Checked = True Or numprevnext.Checked = True Then
            TabControl1.SelectedIndex = 0
        End If
    End Sub

    Private Sub numloadmorebtn_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles numloadmorebtn.CheckedChanged
        If numloadmorebtn.Checked = True Then
            TabControl1.SelectedIndex = 1
        End If
    End Sub

    Private Sub numinfintescroll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles numinfintescroll.CheckedChanged
        If numinfintescroll.Checked = True Then
            TabControl1.SelectedIndex = 2
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox4.CheckedChanged

    End Sub
End Class
