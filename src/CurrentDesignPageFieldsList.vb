' Suggests field names from the page now in design, each lowercased after an empty first entry:
' list pages give ListFields, add and edit pages give FormFields, and view pages give ViewFields.
' With no design page, or any other page type, only the empty entry is offered.
Imports System.ComponentModel
Public Class CurrentDesignPageFieldsList
    Inherits StringConverter
    Public Overrides Function GetStandardValuesSupported(context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
    Public Overrides Function GetStandardValues(context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim CodeType As New Collection
        CodeType.Add("") ' start the dropdown items
        Dim lstFields As New List(Of String)
        Dim ap As ActionPage = FormHome.GetCurrentDesignPage()
        If ap IsNot Nothing Then
            If ap.Type.ToLower = "list" Then
                For Each f In ap.ListFields
                    lstFields.Add(f.FieldName.ToLower)
                Next
            ElseIf ap.Type.ToLower = "add" Or ap.Type.ToLower = "edit" Then
                For Each f In ap.FormFields
                    lstFields.Add(f.FieldName.ToLower)
                Next
            ElseIf ap.Type.ToLower = "view" Then
                For Each f In ap.ViewFields
                    lstFields.Add(f.FieldName.ToLower)
                Next
            End If
            ' Fields are gathered in lstFields first and then appended after the empty entry, so
            ' their order follows the page's own field order.
            For Each field In lstFields
                CodeType.Add(field)
            Next
        End If

        Return New TypeConverter.StandardValuesCollection(CodeType)
    End Function
    Public Overrides Function GetStandardValuesExclusive(context As ITypeDescriptorContext) As Boolean
        ' Not exclusive, so a name missing from the list can still be typed.
        Return False
    End Function
End Class
