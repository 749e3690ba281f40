' Edits a string property in a small modal form built in code, with a text box seeded from the
' current value and a save button. The button handler copies the text into strPassedFromForm and
' closes the form, and EditValue returns that text, so the result depends on the handler running
' before the dialog returns.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports System.Windows.Forms.Design

Public Class StringEditor
    Inherits UITypeEditor

    Public strPassedFromForm As String
    ''' <summary>
    ''' One form instance lives as long as the editor, and its controls are cleared and rebuilt on
    ''' each edit.
    ''' </summary>
    Private myForm As New System.Windows.Forms.Form
    Private edSvc As IWindowsFormsEditorService

    Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        Return UITypeEditorEditStyle.Modal
    End Function

    Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
        edSvc = CType(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)

        If (Not edSvc Is Nothing) Then

            Dim txtEditor As New TextBox
            Dim btnSave As New Button
            ' Clearing first stops controls from earlier edits piling up, and resetting
            ' strPassedFromForm drops text saved in an earlier edit.
            myForm.Controls.Clear()
            strPassedFromForm = Nothing
            txtEditor.Name = "txtHtmlMessage"
            txtEditor.Location = New Point(10, 20)
            txtEditor.Size = New Point(150, 50)
            txtEditor.TabIndex = 1
            ' Convert.ToString turns Nothing into an empty string, so a null value opens an empty
            ' box.
            txtEditor.Text = Convert.ToString(value)
            myForm.Controls.Add(txtEditor)

            btnSave.Text = "Save & Exit"
            btnSave.Size = New Point(100, 30)
            btnSave.Location = New Point(40, 50)
            AddHandler btnSave.Click, AddressOf btnSaveClick
            myForm.Controls.Add(btnSave)
            edSvc.ShowDialog(myForm)
        End If

        ' The result comes from strPassedFromForm, which only the Save click sets; closing
        ' the form another way returns the original value.
        If strPassedFromForm IsNot Nothing Then
            value = strPassedFromForm
        End If
        Return value
    End Function

    Private Sub btnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myFormControl As Control
        For Each myFormControl In myForm.Controls
            If TypeOf myFormControl Is TextBox Then
                ' The text box is found by the name set in EditValue, so both names must match.
                If myFormControl.Name = "txtHtmlMessage" Then
                    strPassedFromForm = myFormControl.Text
                End If
            End If
        Next
        myForm.Close()
    End Sub

End Class
