' Gives the property grid an ellipsis button for this editor only when a context with an instance
' is present. Clicking it calls EditValue, which shows the query form modally through the grid's
' editor service and replaces the value only on OK.
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Drawing.Design
''' <summary>
''' Edits a SQL text string through FormQueryEditor's SqlQuery.
''' </summary>
Public Class MenuDataSourceEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        ' A missing context, instance or provider skips the dialog and returns value unchanged,
        ' while a missing editor service returns Nothing.
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Using form As New FormQueryEditor
                ' A Nothing value stays Nothing after CType; a non-string value throws.
                form.SqlQuery = CType(value, [String])
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    value = form.SqlQuery
                End If
                End Using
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
