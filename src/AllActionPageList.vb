' Builds a fixed dropdown of lowercased "table/page" links from each active table that generates
' pages, skipping action pages whose type is delete; the leading empty entry lets the property be
' cleared.
Imports System.ComponentModel
Public Class AllActionPageList
    Inherits StringConverter
    Public Overrides Function GetStandardValuesSupported(context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function
    Public Overrides Function GetStandardValues(context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim CodeType As New Collection
        CodeType.Add("") ' start the dropdown items
        For Each tbl As DBTable In FormHome.ActiveTables
            If tbl.GeneratePage Then
                For Each ap In tbl.ActionPages
                    If ap.Type.ToLower <> "delete" Then
                        ' For example, table Customers with page Edit gives "customers/edit".
                        CodeType.Add(tbl.Name.ToLower & "/" & ap.Name.ToLower)
                    End If

                Next
            End If

        Next
        Return New TypeConverter.StandardValuesCollection(CodeType)
    End Function
    Public Overrides Function GetStandardValuesExclusive(context As ITypeDescriptorContext) As Boolean
        ' Exclusive, so only a listed link can be chosen, not typed text.
        Return True
    End Function
End Class
