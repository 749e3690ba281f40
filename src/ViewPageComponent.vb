' Holds the view-page settings of one PageComponent for a property grid: record ID, header, icon,
' button visibility and table styling. The constructor copies the edit and delete button flags and
' the table border, hover and stripe settings from the ActPage's ViewPageProperty, so they start
' matching the page definition. Because those are copied values, editing them here does not write
' back to ViewPageProperty. WrapperClass is stored on the parent and shared with the other page
' settings.
Imports System.ComponentModel

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1903:UseOnlyApiFromTargetedFramework", MessageId:="System.Runtime.Serialization.DataContractAttribute.#ctor(System.String)"), Serializable()> _
Public Class ViewPageComponent
    Private _subpage As String = ""

    Private _CustomHtml As String = ""

    Private Parent As PageComponent

    Private _CustomView As String = "Default"


    ''' <summary>
    ''' Needs parent.ActPage with its ViewPageProperty and TableTemplateProperty set. Five
    ''' properties are taken from it, while ExportButton, RecordID, HeaderTitle, TitleIcon and
    ''' ShowHeader keep their declared defaults.
    ''' </summary>
    Public Sub New(ByVal parent As PageComponent)
        Me.Parent = parent
        Me.EditButton = parent.ActPage.ViewPageProperty.EditButton
        Me.DeleteButton = parent.ActPage.ViewPageProperty.DeleteButton
        Me.TableBorderStyle = parent.ActPage.ViewPageProperty.TableTemplateProperty.TableBorderStyle
        Me.TableHoverable = parent.ActPage.ViewPageProperty.TableTemplateProperty.TableHoverable
        Me.TableStriped = parent.ActPage.ViewPageProperty.TableTemplateProperty.TableStriped


    End Sub
   
    <Description("Page Record ID to display You can enter simple text or bind to current page data."), Category("01. Page Records"), TypeConverterAttribute(GetType(ActiveDesignPageFieldValueList))>
    Public Property RecordID As String = ""
    <Description("Set Page Title"), Category("02. Page Design")>
    Public Property HeaderTitle As String = ""
    ''' <summary>
    ''' Stored on the parent, so a value set here also shows in the edit and add settings of the
    ''' same page.
    ''' </summary>
    <TypeConverter(GetType(WrapperClassListConverter)), Description("The Css Class use to wrap the page." + vbCrLf & "You can combine multiple classes example card bg-primary text-white"), Category("02. Page Design")>
    Public Property WrapperClass As String
        Get
            Return Parent.WrapperClass
        End Get
        Set(value As String)
            Parent.WrapperClass = value
        End Set
    End Property

    <Browsable(False), Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor)), Category("02. Page Design")>
    Public Property TitleIcon As String = ""

    <Description(""), Category("02. Page Design")>
    Public Property EditButton As Boolean = True

    <Description("")>
    Public Property DeleteButton As Boolean = True
    <Description("")>
    Public Property ExportButton As Boolean = True

    <Description(""), Category("02. Page Design")>
    Public Property ShowHeader As Boolean = True
    ''' <summary>
    ''' The default "None" is always overwritten in the constructor, so it shows only for the value
    ''' copied from the ActPage.
    ''' </summary>
    <Description(""), Category("02. Page Design")>
    Public Property TableBorderStyle As String = "None"
    <Description("")>
    Public Property TableHoverable As Boolean = True
    <Description(""), Category("02. Page Design")>
    Public Property TableStriped As Boolean = True

  
End Class
