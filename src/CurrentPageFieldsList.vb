' Lists lowercased field names from the action page linked to the button now current in the design
' page, after an empty first entry: list pages use ListFields, view pages ViewFields, and every
' other type FormFields. The names are only suggestions, since free typing stays allowed.
Imports System.ComponentModel
Public Class CurrentPageFieldsList
    Inherits StringConverter
    Public Overrides Function GetStandardValuesSupported(context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
    Public Overrides Function GetStandardValues(context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim CodeType As New Collection
        CodeType.Add("") ' start the dropdown items
        Dim lstFields As New List(Of String)
        ' The page is looked up by FormHome.CurrentButtonLinkInDesignPage, so the choices change
        ' with whichever button is current.
        Dim ap As ActionPage = FormHome.GetActionPageByLink(FormHome.CurrentButtonLinkInDesignPage)
        If ap.Type.ToLower = "list" Then
            For Each f In ap.ListFields
                lstFields.Add(f.FieldName.ToLower)
            Next
        ElseIf ap.Type.ToLower = "view" Then
            For Each f In ap.ViewFields
                lstFields.Add(f.FieldName.ToLower)
            Next

        Else
            For Each f In ap.FormFields
                lstFields.Add(f.FieldName.ToLower)
            Next
        End If
        For Each field In lstFields
            CodeType.Add(field)
        Next
        Return New TypeConverter.StandardValuesCollection(CodeType)
    End Function
    Public Overrides Function GetStandardValuesExclusive(context As ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
