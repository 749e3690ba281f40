' Holds the settings of one tab page. These cover a modal, with its open button, dialog buttons,
' size and backdrop; a wizard step, with next text and submit-on-next; and an accordion wrapper
' class. DisplayName changes several grid labels away from the property names, e.g. ButtonText
' shows as "Header Title Text". Components keeps the dashboard components on this page, out of the
' grid.
Imports System.ComponentModel

<Serializable()> _
Public Class TabPage

    <Browsable(True)>
    <DisplayNameAttribute("Button Text")> _
    Public Property ModalButtonText As String = "Open Modal"


    <DisplayNameAttribute("ButtonClass")> _
    <Browsable(True)>
    Public Property ModalButtonClass As String = "btn btn-primary"

    <DisplayNameAttribute("Header Title Text")> _
    <Browsable(True)>
    Public Property ButtonText As String = ""

    <DisplayNameAttribute("Header Icon")>
    <Description("Select An icon from icon list")> _
    <Browsable(True)>
    <Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property ButtonIcon As String = ""

    <Browsable(True)>
    Public Property NextButtonText As String = "Next"


    <Description("Submit the form data before next wizard form or set to false to combine form data with the next step")> _
    <Browsable(True)>
    Public Property SubmitOnNext As Boolean = True

    <DisplayNameAttribute("WrapperClass")> _
    <Browsable(True)>
    Public Property AccordionWrapperClass As String = "card"


    ''' <summary>
    ''' Size choices come from ModalSizeList; "lg" is the default.
    ''' </summary>
    <DisplayNameAttribute("ModalSize")> _
    <TypeConverter(GetType(ModalSizeList))> _
    <Browsable(True)>
    Public Property ModalSizeOrWidth As String = "lg"

    <Browsable(True)>
    Public Property ModalCancelButtonText As String = "Cancel"

    <Browsable(True)>
    Public Property ModalOkayButtonText As String = "Okay"


    <DisplayNameAttribute("Hide Backdrop")> _
    <Browsable(True)>
    Public Property ModalBackdrop As Boolean = False

    ''' <summary>
    ''' Every instance gets its own empty list, so Components is not Nothing after construction.
    ''' </summary>
    <Browsable(False)>
    Public Property Components As List(Of DashboardComponents) = New List(Of DashboardComponents)

End Class
