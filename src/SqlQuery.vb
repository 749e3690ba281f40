' Holds SQL text with a parameter string, either stripping surrounding quotes and turning ?
' placeholders into null, or quoting the text and appending the parameters inside array(...).
Imports System.CodeDom.Compiler
Imports FastColoredTextBoxNS
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization

Imports System.Security.Permissions
Imports MySql.Data.MySqlClient

Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

End Class

<Serializable>
Public Class SqlQuery

    Public Sub New(SqlText As String, Optional QueryParams As String = "")
        Me.Text = ""
        Me.Params = ""


        Me.Text = SqlText
        Me.Params = QueryParams
    End Sub
    Public Property Text As String
    Public Property Params As String

#Region "Convert Query To Quotable String\Console Output String"
    Public Function GetQueryable() As String
        Dim sb As String = Me.Text.Trim
        If sb.StartsWith("""") And sb.EndsWith("""") Then
            ' Trim removes every leading and trailing quote character, not just one pair.
            sb = sb.Trim(""""c)
        End If
        ' Replaces every ?, so "id = ?" returns "id = null".
        sb = sb.Replace("?", "null")
        Return sb
    End Function

    Public Overrides Function ToString() As String
        ' Wraps only when neither end is quoted, and writes the result back into Text, so later
        ' calls see the quotes.
        If Not Me.Text.Trim.StartsWith("""") And Not Me.Text.Trim.EndsWith("""") Then
            Me.Text = """" & Me.Text & """"
        End If

        If Params = "" Then Return Text
        Return Text & " , array(" & Params & ")"
    End Function
#End Region
End Class
