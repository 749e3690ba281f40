Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
''' <summary>
''' Modal editor that opens FormEditOrderByFields seeded with the current field selection.
''' </summary>
Public Class OrderByFieldEditor
    Inherits UITypeEditor
    Private service As IWindowsFormsEditorService

    Public Overrides Function EditValue(context As System.ComponentModel.ITypeDescriptorContext, provider As System.IServiceProvider, value As Object) As Object
        ' Without a context, instance or provider, the incoming value is returned unchanged.
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) AndAlso (Not provider Is Nothing) Then
            ' Access Windows Forms editing service.
            service = DirectCast(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)
            If (Not service Is Nothing) Then
                ' Show dialog as a modal dialog box.
                Using myFrm As New FormEditOrderByFields
                myFrm.SelecteFields = value ' set the starter value of the property

                ' Only OK takes myFrm.SelecteFields; any other result keeps the incoming value.
                If service.ShowDialog(myFrm) = System.Windows.Forms.DialogResult.OK Then
                    value = myFrm.SelecteFields ' set the new value of the property
                End If
                End Using
                ' If service is null, return default value.
            Else
                Return Nothing
            End If
        End If
        ' Return new value.
        Return value
    End Function

    Public Overrides Function GetEditStyle(context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        ' Modal only while an instance is being edited; otherwise the base style gives no editor
        ' button.
        If (Not context Is Nothing) AndAlso (Not context.Instance Is Nothing) Then
            Return UITypeEditorEditStyle.Modal
        End If
        Return MyBase.GetEditStyle(context)
    End Function
End Class
