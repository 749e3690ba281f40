' Three property-grid editors, each opening its own modal form for one settings object. They edit
' PaginationSettings through FormSetPagination, RecordDeleteSettings through
' FormRecordDeleteSettings and SendActionMailSettings through FormMailSendAction. In each,
' GetEditStyle returns Modal when the grid gives a context with an instance. EditValue casts the
' current value, assigns it to the form, shows the form with the grid's editor service and returns
' the form's value only on OK. The form is created per call and released by an explicit Dispose
' after its value has been read.
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Drawing.Design

Public Class PaginationSettingEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        ' If the context, its instance or the provider is missing, no form is created and value
        ' comes back unchanged.
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Dim form As New FormSetPagination
                form.SetValue = CType(value, PaginationSettings)
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    ' The result is taken here, before the form is disposed on the next line.
                    value = form.SetValue
                End If
                form.Dispose()
            Else
                ' A provider without an editor service yields Nothing, not the original settings.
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
Public Class RecordDeleteSettingEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Dim form As New FormRecordDeleteSettings
                ' A value that is not RecordDeleteSettings makes CType throw InvalidCastException
                ' before the dialog opens; Nothing is passed through.
                form.DelSettings = CType(value, RecordDeleteSettings)
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    value = form.DelSettings
                End If
                form.Dispose()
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
Public Class SendMailActionEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Dim form As New FormMailSendAction
                form.MailSettings = CType(value, SendActionMailSettings)
                ' Any result other than OK, including closing the window, keeps the
                ' SendActionMailSettings passed in.
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    value = form.MailSettings
                End If
                form.Dispose()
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
        ' Without a context and instance the base UITypeEditor style, None, applies, so the grid
        ' offers no button.
        Return MyBase.GetEditStyle(context)
    End Function
End Class
