' Edits a RecordDetailRelation property from a property grid through a modal FormMasterDetail.
' GetEditStyle answers Modal only when a context with an instance is given. EditValue shows the
' form through the grid's editor service, returning its RecordDetail on OK and the object passed
' in otherwise.
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Drawing.Design
Public Class PageDetailRelationEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                ' The form lives only for this call; Using disposes it after RecordDetail has been
                ' read.
                Using form As New FormMasterDetail
                form.RecordDetail = CType(value, RecordDetailRelation)
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    value = form.RecordDetail
                End If
                End Using
            Else
                ' Without an editor service the grid gets Nothing back instead of the current
                ' relation.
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
