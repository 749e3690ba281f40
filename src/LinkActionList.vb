''' <summary>
''' Builds the property-grid dropdown of link targets from current program state: the entries of
''' FormHome.LinkActionTypeList, then an empty entry, then one route per qualifying action page of
''' each table in FormHome.ActiveTables. The list is rebuilt on each call, so it follows table and
''' page changes.
''' </summary>
Public Class LinkActionList
    Inherits System.ComponentModel.StringConverter

    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim vCollection As New Collection
        Dim vOption As String
        For Each vOption In FormHome.LinkActionTypeList
            vCollection.Add(vOption)
        Next
        ' The empty string separates fixed link types from generated routes and lets the field be
        ' cleared.
        vCollection.Add("")

        Dim Dbtab As DBTable
        Dim ActPage As ActionPage

        For Each Dbtab In FormHome.ActiveTables
            ' Tables with GeneratePage off add no routes at all.
            If Dbtab.GeneratePage Then
                For Each ActPage In Dbtab.ActionPages
                    ' Only pages typed list or add, in any case, yield a route; Type and Name must
                    ' not be Nothing because ToLower is called on both.
                    If ActPage.Type.ToLower = "list" Or ActPage.Type.ToLower = "add" Then
                        ' A page named list keeps the table's own case, so table Orders gives
                        ' /Orders/list, while a page AddNew gives /orders/addnew.
                        If ActPage.Name.ToLower = "list" Then
                            vCollection.Add("/" & Dbtab.Name & "/list")
                        Else
                            vCollection.Add("/" & Dbtab.Name.ToLower & "/" & ActPage.Name.ToLower)
                        End If
                    End If
                Next
            End If
        Next

        Return New System.ComponentModel.TypeConverter.StandardValuesCollection(vCollection)
    End Function

    ''' <summary>
    ''' False allows typing a link that is not listed.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        Return False
    End Function
End Class
