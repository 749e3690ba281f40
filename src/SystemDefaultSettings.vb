' Holds the defaults that seed a new generated project: folder, icon pack, database connection, UI
' texts, page, table and pagination options. Attributes from System.ComponentModel drive how a
' property grid groups, labels and edits each value. Each property is an auto-property with an
' initializer, so a new instance already carries a full default set. Button and message texts are
' pulled from FormHome.GetPhraseText, so they depend on the phrase table at the moment of
' construction.
Imports System.ComponentModel
Imports System.Drawing.Design

''' <summary>
''' Serializable includes every auto-property's hidden backing field in serialization, so a new
''' property whose type cannot be serialized would make saving the whole object fail.
''' </summary>
<Serializable>
Public Class SystemDefaultSettings
#Region "System Settings"
   ''' <summary>
   ''' FolderNameEditor gives the grid a browse button that opens a folder picker and writes the
   ''' chosen path back as a plain string; nothing here checks that the default folder exists.
   ''' </summary>
   <Editor(GetType(System.Windows.Forms.Design.FolderNameEditor), GetType(System.Drawing.Design.UITypeEditor))>
    <Description("The Site Address")>
    <Category("01. New Project")>
    Public Property ProjectDefaultDirectory As String = "C:\xampp\htdocs"

   ''' <summary>
   ''' The converter only shapes how the grid lists and converts entries; the property is still a
   ''' String, so code reading DefaultIconPack works with this text.
   ''' </summary>
   <TypeConverter(GetType(IconPackList))>
    <Description("Select which icon should be default icon (Material icon, FontAwesome, Simple Line Icon)")>
    <Category("01. New Project")>
    Public Property DefaultIconPack As String = "Material Icons"
#End Region

#Region "Database Property"
    ''' <summary>
    ''' The numeric prefix in each Category controls group order, because the grid sorts categories
    ''' alphabetically in categorized view; "02." keeps the database block after the "01." project
    ''' block.
    ''' </summary>
    <Category("02. Default Database Settings")>
    <TypeConverter(GetType(DatabaseTypeList))>
    Public Property Database As String = "MYSQL"

    <Category("02. Default Database Settings")>
    Public Property DatabaseHost As String = "localhost"

    <Category("02. Default Database Settings")>
    Public Property DatabaseUsername As String = "root"

    <Category("02. Default Database Settings")>
    Public Property DatabasePassword As String = ""

    <Category("02. Default Database Settings")>
    Public Property DatabasePort As String = ""
#End Region

#Region "General Website Property"
    <Category("03. General Settings")>
    Public Property DefaultLanguage As String = "English"

    ''' <summary>
    ''' Like the other list-backed properties, MenuStyle stores the displayed text itself, for
    ''' example "Fixed Top", not an index.
    ''' </summary>
    <Category("03. General Settings")>
    <TypeConverter(GetType(AppMenuStyleList))>
    Public Property MenuStyle As String = "Fixed Top"

    <TypeConverter(GetType(AppThemesList))>
    <Category("03. General Settings")>
    Public Property DefaultAppTheme As String = "pulse-darkblue-no-round.css"

    ''' <summary>
    ''' Boolean properties get the grid's built-in True/False drop-down, so no converter attribute
    ''' is needed here.
    ''' </summary>
    <Category("03. General Settings")>
    <Description("Set Form Field Validation Required")>
    Public Property FormFieldValidationRequired As Boolean = True

   <Category("03. General Settings")>
   <Description("Enable Cross Site Request Forgery Security Feature for Each Form Page")>
    Public Property EnableCrossCSRFCheck As Boolean = False

    ''' <summary>
    ''' Because this is an Integer, the grid rejects non-numeric input before the setter runs, but
    ''' zero or negative values are not blocked by this class.
    ''' </summary>
    <Category("03. General Settings")>
    Public Property QueryLimit As Integer = 20

    ''' <summary>
    ''' Initializers run on each construction, so GetPhraseText is called again for every new
    ''' instance. The text is fixed at that moment and is not refreshed if the phrase table changes
    ''' later; a serialized copy keeps the text it was given.
    ''' </summary>
    <Category("03. General Settings")>
    Public Property AddPageSubmitButtonText As String = FormHome.GetPhraseText("BTN_submit")

    <Category("03. General Settings")>
    Public Property EditPageSubmitButtonText As String = FormHome.GetPhraseText("BTN_update")

    <Category("03. General Settings")>
    <Description("Include Page Footer")>
    Public Property IncludePageFooter As Boolean = TRUE
#End Region

#Region "Page Setting"
    <TypeConverter(GetType(ListDisplayTypeList))>
    <Category("04. Page Settings")>
    Public Property ListPageDisplayType As String = "Tabular List"

    <TypeConverter(GetType(ActionButtonDisplayStyleList))>
    <Category("04. Page Settings")>
    Public Property ActionButtonDisplayStyle As String = "Icons"

    <Category("04. Page Settings")>
    Public Property ExportButton As Boolean = True

    <Category("04. Page Settings")>
    Public Property ExportButtonText As String = FormHome.GetPhraseText("BTN_export")

    ''' <summary>
    ''' This uses the same phrase key as ExportButtonText, so the two start equal but are stored and
    ''' edited separately.
    ''' </summary>
    <Category("04. Page Settings")>
    Public Property ViewPageExportButtonText As String = FormHome.GetPhraseText("BTN_export")

    <Category("04. Page Settings")>
    Public Property JsonDataImport As Boolean = TRUE

    <Category("04. Page Settings")>
    Public Property CSVDataImport As Boolean = TRUE

    <Category("04. Page Settings")>
    Public Property ImportButtonText As String = FormHome.GetPhraseText("BTN_import_data")

    <Category("04. Page Settings")>
    Public Property ListSequence As Boolean = TRUE

    <Category("04. Page Settings")>
    Public Property ListCheckBox As Boolean = TRUE

    <Category("04. Page Settings")>
    Public Property EmptyRecordMessage As String = FormHome.GetPhraseText("PROMPT_record_not_found")

    <Category("04. Page Settings")>
    Public Property PromptMessageBeforeDelete As String = FormHome.GetPhraseText("PROMPT_delete_record")

    <Category("04. Page Settings")>
    Public Property MessageAfterDelete As String = FormHome.GetPhraseText("PROMPT_record_deleted")

    <Category("04. Page Settings")>
    Public Property MessageAfterUpdate As String = FormHome.GetPhraseText("PROMPT_record_updated")

    <Category("04. Page Settings")>
    Public Property MessageAfterAdd As String = FormHome.GetPhraseText("PROMPT_record_added")

    ''' <summary>
    ''' FormLayout and TableBorderStyles both default to "Horizontal" but use different converters,
    ''' so that text is interpreted per property.
    ''' </summary>
    <Category("04. Page Settings")>
    <TypeConverter(GetType(FormLayoutListConverter))>
    Public Property FormLayout As String = "Horizontal"

    <Category("04. Page Settings")>
    Public Property EditButtonText As String = FormHome.GetPhraseText("BTN_edit")

    <Category("04. Page Settings")>
    Public Property ViewButtonText As String = FormHome.GetPhraseText("BTN_view")

    <Category("04. Page Settings")>
    Public Property DeleteButtonText As String = FormHome.GetPhraseText("BTN_delete")

    <Category("04. Page Settings")>
    Public Property ViewPageEditButtonText As String = FormHome.GetPhraseText("BTN_edit")

    <Category("04. Page Settings")>
    Public Property ViewPageDeleteButtonText As String = FormHome.GetPhraseText("BTN_delete")

    <Category("04. Page Settings")>
    Public Property ModalEdit As Boolean = FALSE

    <Category("04. Page Settings")>
    Public Property ModalAdd As Boolean = FALSE

    <Category("04. Page Settings")>
    Public Property ModalView As Boolean = FALSE
#End Region

#Region "Table Settings"
    ''' <summary>
    ''' The "04." prefix is shared with Page Settings; sorting by the full string places "04. Page
    ''' Settings" before "04. Table Settings", with "05." pagination after both.
    ''' </summary>
    <TypeConverter(GetType(TableBorderStyleListConverter))>
    <Category("04. Table Settings")>
    Public Property TableBorderStyles As String = "Horizontal"

    <Category("04. Table Settings")>
    Public Property TableStriped As Boolean = True

    <Category("04. Table Settings")>
    Public Property TableCompact As Boolean = True

    <Category("04. Table Settings")>
    Public Property TableHoverable As Boolean = False

    <Category("04. Table Settings")>
    Public Property TableDark As Boolean = False

    ''' <summary>
    ''' Header background and header text both use CssVisualClassList, so the grid offers the same
    ''' choices for each.
    ''' </summary>
    <Category("04. Table Settings")>
    <TypeConverter(GetType(CssVisualClassList))>
    Public Property TableHeaderBackgroundVariant As String = "light"

    <TypeConverter(GetType(CssVisualClassList))>
    <Category("04. Table Settings")>
    Public Property TableHeaderTextVariant As String = ""
#End Region

#Region "Pagination Settings"
    <TypeConverter(GetType(PaginationStyleList))>
    <Category("05. Pagination Settings")>
    <Description("Load indicator style")>
    Public Property PaginationStyle As String = "NumericPrevNext"

    <Description("Load More Button Text")>
    <Category("05. Pagination Settings")>
    Public Property LoadMoreButtonText As String = FormHome.GetPhraseText("TXT_load_more")

    <Description("Message to display when all record has finish loading")>
    <Category("05. Pagination Settings")>
    Public Property LoadCompletedText As String = FormHome.GetPhraseText("TXT_no_more_record")

    <TypeConverter(GetType(LoadIndicatorTypeList))>
    <Description("Load indicator style")>
    <Category("05. Pagination Settings")>
    Public Property LoadIndicatorType As String = "clip-loader"

    ''' <summary>
    ''' This is the only Color-typed property, so the grid shows its standard colour picker here
    ''' instead of a text list.
    ''' </summary>
    <Category("05. Pagination Settings")>
    <Description("Color of the indicator")>
   Public Property LoadIndicatorColor As Color = Color.Gray

    ''' <summary>
    ''' The size is stored as CSS text with its unit, for example "20px", not as a number.
    ''' </summary>
    <Description("Default Value")>
    <TypeConverter(GetType(CssFontSizeList))>
    <Category("05. Pagination Settings")>
    Public Property LoadIndicatorSize As String = "20px"

    <TypeConverter(GetType(LoadIndicatorPositionList))>
    <Description("Postion of the indicator")>
    <Category("05. Pagination Settings")>
    Public Property LoadIndicatorPosition As String = "static-center"

    ''' <summary>
    ''' Like the other text defaults, the loading text is resolved from the phrase table at
    ''' construction.
    ''' </summary>
    <Category("05. Pagination Settings")>
    <Description("Indicator text while loading")>
    Public Property LoadIndicatorText As String = FormHome.GetPhraseText("PROMPT_loading")

#End Region


End Class
