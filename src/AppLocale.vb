''' <summary>
''' Holds fixed, human-readable description texts as public string constants, grouped into dashboard
''' chart and record-count settings, page template options, list field options, form control options
''' and page content options. No member reads another or holds state; the texts are read as
''' AppLocale.Name without needing an instance. Const values are compiled into each referencing
''' assembly, so a changed text reaches callers in other assemblies only after they are rebuilt.
''' Serializable has no visible effect on these texts, because constants are not instance fields and
''' are never part of a serialized instance.
''' </summary>
<Serializable()> _
Public Class AppLocale
    ''' <summary>
    ''' Describes a grid column size class value and sits outside the grouped sections below.
    ''' </summary>
    Public Const GridWidthClass As String = "Bootstrap Grid Column Size Class"

    '---- DashboardElement Chart Locale -----
    Public Const ChartTitle As String = "The Title Of The Chart"

    Public Const ChartDesc As String = "Chart Description Information"

    ''' <summary>
    ''' The chart texts pair a label key field with a value key field, and both name fields of the
    ''' chart's data source.
    ''' </summary>
    Public Const ChartLabelKeyField As String = "Chart Datasource Label Key Field Name"

    Public Const ChartLabelKeyValue As String = "Chart Datasource Value Key Field Name"

    '---- DashboardElement RecordCount Locale -----
    Public Const RecordCountValuePrefix As String = "Prefix Character Before The Value eg. $45"

    ''' <summary>
    ''' The prefix and suffix texts carry their own examples, "$45" and "45%", showing the symbol
    ''' placed before or after the value.
    ''' </summary>
    Public Const RecordCountValueSuffix As String = "Suffix Character After The Value eg. 45%"

    ''' <summary>
    ''' This option's text says it depends on the max value, which RecordCountValueProgressMax on
    ''' the next line describes.
    ''' </summary>
    Public Const RecordCountValueProgress As String = "Include Progress Bar. Requires Max Value to Be Seet"

    Public Const RecordCountValueProgressMax As String = "Record Max Value"

    Public Const RecordCountLink As String = "Page To Go To When Clicked"

    Public Const RecordCountIcon As String = "Icon Graphics Representation"

    Public Const RecordCountCssClass As String = "Bootstrap Contextual Class"

    '---- Template Locale -----

    Public Const ActionPageExportButton As String = "Include Export Components on the page"

    ''' <summary>
    ''' The template texts from here on cover on/off page components, SQL clause fragments, table
    ''' styling, and actions taken around add, edit, delete and view.
    ''' </summary>
    Public Const ActionPageSearchField As String = "Include Search Component on the page"

    Public Const ActionPageDisplayType As String = "How To Display The Page Record Data [ Tabular | Custom]"

    Public Const ActionPageEmptyRecordMessage As String = "Message To Display If No Record Is Found"

    Public Const ActionPageHeaderTitle As String = "The Page Title"

    ''' <summary>
    ''' The example is a bare condition, status='active', written without the WHERE keyword itself.
    ''' </summary>
    Public Const ActionPageWhereSqlStatment As String = "Sql Where Statment eg. status='active'"

    Public Const ActionPageHavingSqlStatment As String = "Sql Having Statment eg. sum_of_product > As String =20 "

    Public Const ActionPageOrderBySqlStatment As String = "Sql Order By Fields Statment"

    Public Const ActionPageRecordLimitSqlStatment As String = "Sql Limit Count Statment"

    Public Const ActionPageRecordExportButton As String = "Include Export Button On The Page"

    Public Const ActionPageRecordAddButton As String = "Include Add New Record Button On The Page"

    Public Const ActionPageRecordEditButton As String = "Include Edit Record Button On The Page"

    Public Const ActionPageRecordDeleteButton As String = "Include Delete Record Button On The Page"

    Public Const ActionPageRecordViewButton As String = "Include View Record Button On The Page"

    Public Const ActionPageCheckBoxButton As String = "Include Checkbox Button On The Page For Multiple Record Selection"

    Public Const ActionPagePagination As String = "Include Pagination on the Page"

    Public Const ActionPagePaginationSettings As String = "Pagination Control Settings"

    Public Const ActionPageListSequence As String = "Include Record Numbering on The Page"

    Public Const ActionPageContainerLayout As String = "Bootstrap Container Layout Style eg Full Width or Center Page"

    Public Const ActionPageTableborderStyle As String = "Table Border Style"

    Public Const ActionPageTableStriped As String = "Table Striped"

    Public Const ActionPageTableHoverable As String = "Table Hoverable"

    Public Const ActionPageTableResponsive As String = "Table Responsive"

    Public Const ActionPageSeverSidevalidation As String = "Server Side Validation"

    Public Const ActionPagePromptMessageBeforeDelete As String = "Flash Message Before Deleting The Record"

    ''' <summary>
    ''' From here the texts for add, edit and delete each come as a group: a redirect page, a flash
    ''' message, and statements run after and before the action.
    ''' </summary>
    Public Const ActionPageRedirectToAfterAdd As String = "Page To Go To After Add"

    Public Const ActionPageMessageAfterAdd As String = "Flash Message After Adding New Record"

    Public Const ActionPageActionAfterAdd As String = "Php Statment to Execute After Adding New Record"

    Public Const ActionPageActionBeforeAdd As String = "Php Statment to Execute Before Adding New Record"

    Public Const ActionPageRedirectToAfterEdit As String = "Page To Go To After Record Update"

    Public Const ActionPageMessageAfterEdit As String = "Flash Message After Updating Record"

    Public Const ActionPageActionAfterEdit As String = "Php Statment to Execute After Updating New Record"

    Public Const ActionPageActionBeforeEdit As String = "Php Statment to Execute Before Updating  Record"

    Public Const ActionPageRedirectToAfterDelete As String = "Page To Go To After Record Delete"

    Public Const ActionPageMessageAfterDelete As String = "Flash Message After Record Delete"

    Public Const ActionPageActionAfterDelete As String = "Php Statment to Execute After  Record Delete"

    Public Const ActionPageActionBeforeDelete As String = "Php Statment to Execute Before Record Delete"

    ''' <summary>
    ''' View has only the after and before statement texts, with no redirect or message entry like
    ''' the other actions have.
    ''' </summary>
    Public Const ActionPageActionAfterView As String = "Php Statment to Execute After  Record View"

    Public Const ActionPageActionBeforeView As String = "Php Statment to Execute Before Record View"

    '--- list tag locale
    Public Const ListTagDisplayType As String = "Type Of Display for The Record Field"

    ''' <summary>
    ''' The list tag texts describe one record field shown in a list: display type, sort link,
    ''' click-through page, column width and header label.
    ''' </summary>
    Public Const ListTagSortable As String = "Add Sortable Link to The Field Header"

    Public Const ListTagPageLink As String = "Page Link to go to When Field Record is Clicked"

    Public Const ListTagColumnWidth As String = "Field Table Column Width"

    Public Const ListTagDisplayLable As String = "Field Header Title | Labels"


    '--- form tag locale
    Public Const FormTagPasswordConfirmation As String = "Confirm Pssword"
    ''' <summary>
    ''' The form tag texts describe one input control; FormTagOptionValue and FormTagOptionLabel
    ''' apply only when the control has a single option, as their own text says.
    ''' </summary>
    Public Const FormTagDisplayType As String = "TextBox Control Type"
    Public Const FormTagDisabled As String = "Disabled Control"
    Public Const FormTagInputIcon As String = "Icon To Use For The Control"
    Public Const FormTagDatasource As String = "Set Datasource For The Control"
    Public Const FormTagAutoCompleteDatasource As String = "Set Auto Suggest Datasource For The Control"
    ''' <summary>
    ''' This is the only form text that mentions binding user data, naming ActiveUser as the source
    ''' for a field's initial value.
    ''' </summary>
    Public Const FormTagDefaultValue As String = "Initial Value For The Control. You can bind ActiveUser data to the form field"
    Public Const FormTagValidationErrorMsg As String = "Error Message When Validation Fails"
    Public Const FormTagMaxLength As String = "Maximum Number of Characters The Control Will Accept"
    Public Const FormTagReadOnly As String = "Makes The Control Read Only"
    Public Const FormTagPlaceHolder As String = "Placeholder Text For The Control"
    Public Const FormTagRequeired As String = "Control Values Must Not Be Empty"
    ''' <summary>
    ''' The duplicate check text covers both adding and updating, not adding alone.
    ''' </summary>
    Public Const FormTagCheckDuplicate As String = "Check If a Record with Same Field Value Already Exit in The Database Table Before Adding or Updating"
    Public Const FormTagSelectize As String = "Transform Control With Selectize Plugin For More Advanced Features"
    Public Const FormTagChecked As String = "Set If The Control is Checked By Default When Single"
    Public Const FormTagDefaultCheckedValue As String = "Default Checked Option Value"
    Public Const FormTagOptionValue As String = "Option Value (If Single)"
    Public Const FormTagOptionLabel As String = "Option Label (If Single)"
    Public Const FormTagUserhtmlEditor As String = "Use WYSIWYG Editor Plugin"
    Public Const FormTagMin As String = "Minimum Numerical Value The Control Can Accept"
    Public Const FormTagMax As String = "Maximum Numerical Value The Control Can Accept"
    Public Const FormTagNone As String = "Set Default Value Of The Field At The Server Side"
    Public Const FormTagStartWithFieldset As String = "Set Control In Field Set Group With The Title"
    Public Const FormTagHelpBlock As String = "Set Descriptive Message About The Field Data"

    '--- Page Content
    Public Const StartWithNewSection As String = "Add The Components On A New Section"
    ''' <summary>
    ''' NewSectionTitle goes with StartWithNewSection just above, supplying the heading when a new
    ''' section is started.
    ''' </summary>
    Public Const NewSectionTitle As String = "Title Text For The New Section"
    ''' <summary>
    ''' Describes the display style shared by the edit, view and delete buttons, the same three
    ''' actions that the ActionPageRecord button texts switch on and off.
    ''' </summary>
    Public Const ActionButtonDisplayStyle As String = "Display style for (edit,view,delete) button for th Record "

    ''' <summary>
    ''' Empty public constructor; every member is a constant, so an instance carries no data of its
    ''' own.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
