''' <summary>
''' Lets the user edit application-wide default settings in a PropertyGrid bound to the shared
''' settings object held by FormHome. When the apply box is ticked, it also copies each changed
''' value into the matching property of every action page of every active table. Grid edits change
''' that shared object in memory straight away. The save button writes it out through
''' FormHome.SaveAppSettings, and the reset button swaps in a fresh SystemDefaultSettings and saves
''' that. Menu style and theme edits are pushed to other forms the moment they happen, so the only
''' order the code needs is that Load binds the grid before any edit event can fire.
''' </summary>
Public Class FormGeneralSettings

    Private Sub FormGeneralSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The grid edits the object it is given in place, so every change the user makes lands
        ' directly in FormHome.AppSettings. No copy is taken here, which means there is nothing to
        ' roll back to if the form is left without saving.
        PropertyGrid1.SelectedObject = FormHome.AppSettings
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Closes without calling SaveAppSettings, so nothing is persisted from this button. Edits
        ' the grid already wrote into FormHome.AppSettings, and values already copied into action
        ' pages, stay in memory.
        Close()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Saving comes first, so the caller only receives OK after SaveAppSettings has returned
        ' without throwing.
        FormHome.SaveAppSettings()
        ' When the form was opened with ShowDialog, assigning DialogResult ends the dialog and
        ' hands OK back to the caller. No explicit Close is needed in that case.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub PropertyGrid1_Click(sender As Object, e As EventArgs) Handles PropertyGrid1.Click

    End Sub

    ''' <summary>
    ''' Runs once per single property edit in the grid. Copying to pages happens only when the apply
    ''' box is ticked and at least one table is active. Menu style and theme are applied regardless.
    ''' </summary>
    Private Sub PropertyGrid1_PropertyValueChanged(s As Object, e As PropertyValueChangedEventArgs) Handles PropertyGrid1.PropertyValueChanged
        ' The active table list is read once per edit, and the same list is captured by every
        ' lambda below. Tables added or removed while a copy is running are therefore not picked
        ' up until the next edit.
        Dim TS As List(Of DBTable) = FormHome.ActiveTables
        ' MenuStyle and DefaultAppTheme are applied here, outside the page-copy check, so they take
        ' effect whether or not the box is ticked or any table is active.
        Select Case e.ChangedItem.Label
            ' Cases are matched against GridItem.Label, which is the text shown in the grid rather
            ' than necessarily the property's code name. Each case string must match that
            ' displayed text exactly. A label with no matching case here, or in the second Select,
            ' changes nothing outside the settings object.
            Case "MenuStyle"
                FormHome.SystemConfig.SelectedMenuStyle.SetMenu(e.ChangedItem.Value)
                ' The same new value is sent both to the system configuration's selected menu
                ' style and to the menu configuration form, so the two stay in step.
                FormMenuConfiguration.SetMenu(e.ChangedItem.Value)
            Case "DefaultAppTheme"
                ' SetAppTheme takes no argument, so it has to read the new theme from FormHome's
                ' own state, which the grid has already updated by the time this event fires.
                FormHome.SetAppTheme()
        End Select
        ' And evaluates both operands, so TS.Count is read even when the box is unchecked.
        ' ActiveTables therefore has to return a list and not Nothing. An empty list skips all
        ' copying.
        If TxtApply.Checked And TS.Count > 0 Then
            ' NewValue is typed Object, so each assignment below converts it to the target
            ' property's type at run time. If a value fails to convert, it throws partway through
            ' a ForEach, and pages visited before the failure keep the new value.
            Dim NewValue As Object = e.ChangedItem.Value
            Select Case e.ChangedItem.Label
                ' Every case follows one pattern: walk each active table, then each of its action
                ' pages, and set a single property. For example, 3 tables with 4 action pages each
                ' means 12 assignments of the same value. The label QueryLimit lands on
                ' RecordLimit.
                Case "QueryLimit"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.RecordLimit = NewValue
                                                         End Sub)
                               End Sub)
                Case "ExportButton"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.ExportButton = NewValue
                                                         End Sub)
                               End Sub)
                ' JsonDataImport and CSVDataImport both write into the same ImportCSVData object
                ' but set different flags on it: JsonEnabled here and Enabled in the next case.
                Case "JsonDataImport"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.ImportCSVData.JsonEnabled = NewValue
                                                         End Sub)
                               End Sub)
                Case "CSVDataImport"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.ImportCSVData.Enabled = NewValue
                                                         End Sub)
                               End Sub)
                Case "ListSequence"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.ListSequence = NewValue
                                                         End Sub)
                               End Sub)
                Case "ListCheckBox"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.IncludeCheckbox = NewValue
                                                         End Sub)
                               End Sub)
                Case "ListPageDisplayType"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.DisplayType = NewValue
                                                         End Sub)
                               End Sub)
                Case "ActionButtonDisplayStyle"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.ActionButtonDisplayStyle = NewValue
                                                         End Sub)
                               End Sub)
                Case "EmptyRecordMessage"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.EmptyRecordMessage = NewValue
                                                         End Sub)
                               End Sub)
                ' The delete, update and add messages are set on DeletePageProperty,
                ' EditPageProperty and AddPageProperty, not on the list page. Each setting
                ' therefore only affects the page type it names.
                Case "PromptMessageBeforeDelete"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.DeletePageProperty.PromptMessageBeforeDelete = NewValue
                                                         End Sub)
                               End Sub)
                Case "MessageAfterDelete"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.DeletePageProperty.MessageAfterDelete = NewValue
                                                         End Sub)
                               End Sub)
                Case "MessageAfterUpdate"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.EditPageProperty.MessageAfterUpdate = NewValue
                                                         End Sub)
                               End Sub)
                Case "MessageAfterAdd"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.AddPageProperty.MessageAfterAdd = NewValue
                                                         End Sub)
                               End Sub)
                ' One FormLayout setting controls both page types. The first pass sets the edit
                ' page layout on every page, and the second pass then sets the add page layout, so
                ' both end up with the same value.
                Case "FormLayout"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.EditPageProperty.FormLayoutType = NewValue
                                                         End Sub)
                               End Sub)
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.AddPageProperty.FormLayoutType = NewValue
                                                         End Sub)
                               End Sub)
                ' The modal flags for edit, add and view are stored on the list page's table
                ' template options. They are not stored on the edit, add or view page properties.
                Case "ModalEdit"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.ModalEdit = NewValue
                                                         End Sub)
                               End Sub)
                Case "ModalAdd"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.ModalAdd = NewValue
                                                         End Sub)
                               End Sub)
                Case "ModalView"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.ModalView = NewValue
                                                         End Sub)
                               End Sub)
                ' This case and the load more and load indicator cases below all write into the
                ' list page's PaginationSettings. Note the spelling LoadmoreButtonText and
                ' LoadmoreCompletedText on the target side.
                Case "PaginationStyle"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.PaginationSettings.PageStyle = NewValue
                                                         End Sub)
                               End Sub)
                Case "LoadMoreButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.PaginationSettings.LoadmoreButtonText = NewValue
                                                         End Sub)
                               End Sub)
                Case "LoadCompletedText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.PaginationSettings.LoadmoreCompletedText = NewValue
                                                         End Sub)
                               End Sub)
                Case "LoadIndicatorType"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.PaginationSettings.LoadIndicatorType = NewValue
                                                         End Sub)
                               End Sub)
                Case "LoadIndicatorSize"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.PaginationSettings.LoadIndicatorSize = NewValue
                                                         End Sub)
                               End Sub)
                Case "LoadIndicatorPosition"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.PaginationSettings.LoadIndicatorPosition = NewValue
                                                         End Sub)
                               End Sub)
                Case "LoadIndicatorText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.PaginationSettings.LoadIndicatorText = NewValue
                                                         End Sub)
                               End Sub)
                ' The label is plural, TableBorderStyles, while the target property is singular.
                ' The case string has to stay as the grid shows it for the copy to run.
                Case "TableBorderStyles"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.TableBorderStyle = NewValue
                                                         End Sub)
                               End Sub)
                Case "TableStriped"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.TableStriped = NewValue
                                                         End Sub)
                               End Sub)
                Case "TableCompact"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.TableCompact = NewValue
                                                         End Sub)
                               End Sub)
                Case "TableHoverable"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.TableHoverable = NewValue
                                                         End Sub)
                               End Sub)
                Case "TableDark"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.TableDark = NewValue
                                                         End Sub)
                               End Sub)
                ' Labels ending in Variant map to TableHeaderBackground and TableHeaderTextColor.
                ' The label text and the target names differ in the same way as the cases above.
                Case "TableHeaderBackgroundVariant"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.TableHeaderBackground = NewValue
                                                         End Sub)
                               End Sub)
                Case "TableHeaderTextVariant"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.TableHeaderTextColor = NewValue
                                                         End Sub)
                               End Sub)

                Case "EditPageSubmitButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.EditPageProperty.SubmitButtonText = NewValue
                                                         End Sub)
                               End Sub)
                Case "AddPageSubmitButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.AddPageProperty.SubmitButtonText = NewValue
                                                         End Sub)
                               End Sub)
                Case "EditButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.EditButtonText = NewValue
                                                         End Sub)
                               End Sub)
                Case "ViewButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.ViewButtonText = NewValue
                                                         End Sub)
                               End Sub)
                Case "DeleteButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.DeleteButtonText = NewValue
                                                         End Sub)
                               End Sub)
                ' The view page button texts go to ViewPageProperty.TableTemplateProperty, which
                ' is separate from the list page's TableTemplateOptions. EditButtonText and
                ' ViewPageEditButtonText therefore change different pages independently.
                Case "ViewPageEditButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ViewPageProperty.TableTemplateProperty.EditButtonText = NewValue
                                                         End Sub)
                               End Sub)
                Case "ViewPageDeleteButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ViewPageProperty.TableTemplateProperty.DeleteButtonText = NewValue
                                                         End Sub)
                               End Sub)


                ' The list page export text and the view page export text are separate settings.
                ' Changing one label leaves the other page's button text untouched.
                Case "ExportButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.ExportButtonText = NewValue
                                                         End Sub)
                               End Sub)
                Case "ViewPageExportButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ViewPageProperty.TableTemplateProperty.ExportButtonText = NewValue
                                                         End Sub)
                               End Sub)
                Case "ImportButtonText"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.ListPageProperty.TableTemplateOptions.ImportButtonText = NewValue
                                                         End Sub)
                               End Sub)

                ' This case goes one level deeper than the others and sets Required on every form
                ' field of every action page. For example, 2 tables with 2 pages of 5 fields each
                ' means 20 fields all receive the same flag.
                Case "FormFieldValidationRequired"
                    TS.ForEach(Sub(t)
                                   t.ActionPages.ForEach(Sub(a)
                                                             a.FormFields.ForEach(Sub(f)
                                                                                      f.Required = NewValue
                                                                                  End Sub)
                                                         End Sub)
                               End Sub)


            End Select

        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Answering No leaves the settings object untouched and the form open.
        If MsgBox("Reset settings back to default", MsgBoxStyle.YesNo, "Reset Global Setting") = MsgBoxResult.Yes Then
            ' Assigns a new instance instead of changing the old one. The grid still points at the
            ' previous object, but this matters little because the form closes right after. Values
            ' already copied into action pages by earlier edits are not reverted by this reset.
            FormHome.AppSettings = New SystemDefaultSettings
            ' The defaults are persisted immediately, so the reset survives even though the save
            ' button is never pressed.
            FormHome.SaveAppSettings()
            ' Close is called without setting DialogResult, so a caller using ShowDialog receives
            ' Cancel here even though the defaults were saved.
            Close()
        End If

    End Sub
End Class
