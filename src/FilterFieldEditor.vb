' Three property-grid editors that each open a modal form to edit one value. They edit a list of
' JoinTableModel through FormPageSelector, a field string through FormEditFilterFields, and a list
' of QueryFieldExpression through FormQueryWizard. Each follows the same path: GetEditStyle
' answers Modal when a context with an instance is given, and the grid then calls EditValue.
' EditValue casts the current value, assigns it to the form, shows the form through the grid's
' editor service, and returns the form's value only when the dialog ends with OK. Each form is
' created and disposed within one call.
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Drawing.Design
Public Class JoinTableEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        ' Without a context, an instance or a provider, no dialog is shown and value is returned
        ' unchanged.
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Using form As New FormPageSelector
                ' CType passes Nothing through, so a property with no list yet reaches the form as
                ' Nothing; a value of any other type throws InvalidCastException.
                form.JoinList = CType(value, List(Of JoinTableModel))
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    ' The result is read inside the Using block, before the form is disposed.
                    value = form.JoinList
                End If
                End Using
            Else
                ' When the grid offers no editor service, Nothing is returned rather than the
                ' original value.
                Return Nothing
            End If
        End If
        Return value
    End Function

    Public Overrides Function GetEditStyle(context As System.ComponentModel.ITypeDescriptorContext) As Drawing.Design.UITypeEditorEditStyle
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) Then
            Return UITypeEditorEditStyle.Modal
        End If
        ' Outside a context with an instance the base style applies, which for UITypeEditor is
        ' None, so no button is drawn.
        Return MyBase.GetEditStyle(context)
    End Function
End Class
Public Class FilterFieldEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Using form As New FormEditFilterFields
                form.SelecteFields = CType(value, [String])
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    value = form.SelecteFields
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
Public Class SelectedFieldEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Using form As New FormQueryWizard
                ' On OK the property receives whatever the form's SelectedFields holds when the
                ' dialog closes.
                form.SelectedFields = CType(value, List(Of QueryFieldExpression))
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    value = form.SelectedFields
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
