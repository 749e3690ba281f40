' Holds the settings for importing CSV and JSON data as a serializable set of properties grouped
' by Category. JsonEnabled and Enabled take their first values from FormHome.AppSettings when an
' instance is created.
Imports System.ComponentModel

<Serializable()>
Public Class ImportCSVDataSettings

    ''' <summary>
    ''' Produces a summary such as "CSV : True ; Json : False", because &amp; turns each Boolean
    ''' into True or False.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return "CSV : " & Enabled & " ; Json : " & JsonEnabled
    End Function

    <DisplayName("EnableJSONImport"), Description("Enable the import of json file"), Category("01 JSON Import")>
    Public Property JsonEnabled As Boolean = My.Forms.FormHome.AppSettings.JsonDataImport

    <DisplayName("EnableCSVImport"), Description("Enable the import of CSV"), Category("02 CSV Import")>
    Public Property Enabled As Boolean = My.Forms.FormHome.AppSettings.CSVDataImport

    <Category("02 CSV Import")>
    Public Property SeparatorChar As String = ","

    <Category("02 CSV Import")>
    Public Property QuoteChar As String = """"

    <Category("02 CSV Import"), Description("Columns Corresponding fields separated by comma")>
    Public Property Fields As String = ""

    <Description("Save File Uploaded file")>
    Public Property SaveFile As Boolean = False

    <Description("Use transactional query to abort query execution on INSERT error")>
    Public Property UseTransactional As Boolean = False

End Class
