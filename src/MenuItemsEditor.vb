' Edits a List(Of ProjectMenu) property from a property grid through a modal FormEditMenuItems.
' GetEditStyle returns Modal when a context with an instance is given. EditValue passes the
' current list to the form and shows it with the grid's editor service. It returns the form's
' MenuList on OK, or the list passed in on any other result.
Imports Newtonsoft.Json
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Drawing.Design
Public Class MenuItemsEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService
    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            service = CType(provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)), System.Windows.Forms.Design.IWindowsFormsEditorService)
            If Not service Is Nothing Then
                ' A fresh form is made per edit and disposed by Using after MenuList has been
                ' read.
                Using form As New FormEditMenuItems
                form.MenuList = CType(value, List(Of ProjectMenu))
                If service.ShowDialog(form) = System.Windows.Forms.DialogResult.OK Then
                    value = form.MenuList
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
