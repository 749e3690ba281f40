' Two property-grid editors that open the application's shared code editor window as a modal
' dialog to edit a string property. The grid calls GetEditStyle first, and a Modal answer gives
' the property an ellipsis button. Clicking it calls EditValue, which hands the current text and
' the property's display name to the form and takes the text back only when the dialog closes with
' OK. Both classes run the same steps against the same form instance from FormHome, so each call
' overwrites whatever the previous one left on that form.
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Public Class CustomCodeEditor
    Inherits UITypeEditor
    ''' <summary>
    ''' Holds the editor service from the latest EditValue call; each call replaces it.
    ''' </summary>
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                ' The form is shared and kept alive rather than created per edit, so it is not
                ' disposed here, and both of its fields are set again before every showing.
                Dim form As FormCodeEditor = FormHome.WinCodeEditor
                form.EditorCode = CType(value, [String])
                form.EditorPropertyDisplayName = context.PropertyDescriptor.DisplayName
                ' Any result other than OK, such as Cancel, leaves value as it was passed in, so
                ' the property keeps its old text.
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    value = form.EditorCode()
                End If
            Else
                Return Nothing
            End If
        End If
        Return value
    End Function

    Public Overrides Function GetEditStyle(context As System.ComponentModel.ITypeDescriptorContext) As Drawing.Design.UITypeEditorEditStyle
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) Then
            Return UITypeEditorEditStyle.Modal
        End If
        Return MyBase.GetEditStyle(context)
    End Function
End Class

Public Class CustomHtmlEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Dim form As FormCodeEditor = FormHome.WinCodeEditor
                form.EditorCode = CType(value, [String])
                form.EditorPropertyDisplayName = context.PropertyDescriptor.DisplayName
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    value = form.EditorCode()
                End If
            Else
                Return Nothing
            End If
        End If
        Return value
    End Function

    Public Overrides Function GetEditStyle(context As System.ComponentModel.ITypeDescriptorContext) As Drawing.Design.UITypeEditorEditStyle
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) Then
            Return UITypeEditorEditStyle.Modal
        End If
        Return MyBase.GetEditStyle(context)
    End Function
End Class
