Imports System.Drawing.Design
Imports System.Windows.Forms.Design
''' <summary>
''' Drop-down editor that lists the strings in dsource and returns the one picked.
''' </summary>
Public Class ListboxEditor
    Inherits UITypeEditor
    ''' <summary>
    ''' Shared by every property that uses this editor. JoinTableModel's constructor refills it
    ''' with the names of FormHome.ActiveTables.
    ''' </summary>
    Public Shared dsource As New List(Of String)
    Private service As IWindowsFormsEditorService

    Public Overrides Function GetEditStyle(context As System.ComponentModel.ITypeDescriptorContext) As UITypeEditorEditStyle
        Return UITypeEditorEditStyle.DropDown
    End Function

    Public Overrides Function EditValue(context As System.ComponentModel.ITypeDescriptorContext, provider As System.IServiceProvider, value As Object) As Object
        ' Without a provider or editing service, the incoming value is returned unchanged.
        If Not provider Is Nothing Then
            service = DirectCast(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)
            If Not service Is Nothing Then
                Dim lstItems As New ListBox
                lstItems.BorderStyle = BorderStyle.None
                lstItems.Items.AddRange(dsource.ToArray())
                ' The current value starts selected, so closing the list without a pick keeps it.
                lstItems.SelectedItem = value
                AddHandler lstItems.Click, AddressOf ListItemClick
                service.DropDownControl(lstItems)
                If Not lstItems.SelectedItem Is Nothing Then
                    value = lstItems.SelectedItem
                End If
            End If
        End If
        Return value
    End Function

    ''' <summary>
    ''' A click on an item closes the list, so DropDownControl returns with that item selected.
    ''' </summary>
    Private Sub ListItemClick(sender As Object, e As EventArgs)
        service.CloseDropDown()
    End Sub
End Class
