' Holds the edit-page settings of one PageComponent for a property grid: which record to load,
' header title, icon, header visibility and field data bindings. The constructor stores the parent
' and seeds FieldValueBind entries with empty values, one per form field of the parent's ActPage,
' in that order. WrapperClass forwards to the parent instead of keeping its own copy.
Imports System.ComponentModel

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1903:UseOnlyApiFromTargetedFramework", MessageId:="System.Runtime.Serialization.DataContractAttribute.#ctor(System.String)"), Serializable()> _
Public Class EditPageComponent
    Private _subpage As String = ""

    Private _CustomHtml As String = ""
    Private Parent As PageComponent
    Private _CustomView As String = "Default"


    ''' <summary>
    ''' Needs parent.ActPage already assigned; a Nothing ActPage fails on the FormFields loop, and
    ''' the bindings list is built only here.
    ''' </summary>
    Public Sub New(ByVal parent As PageComponent)

        
        Me.Parent = parent
        Me.FieldDataBind = New List(Of FieldValueBind)
        For Each fname As ActionFormField In parent.ActPage.FormFields
            Me.FieldDataBind.Add(New FieldValueBind(fname.FieldName, ""))

        Next

       
      
    End Sub

    ''' <summary>
    ''' The grid offers current page field values through ActiveDesignPageFieldValueList, but any
    ''' plain text is also kept.
    ''' </summary>
    <TypeConverter(GetType(ActiveDesignPageFieldValueList)), Category("01. Page Records"), Description("Page Record ID to display You can enter simple text or bind to current page data.")>
    Public Property RecordID As String = ""
    <Description("Set Page Title"), Category("02. Page Design")>
    Public Property HeaderTitle As String = ""
    <Browsable(False), Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor)), Category("02. Page Design")>
    Public Property TitleIcon As String = ""

    ''' <summary>
    ''' Writing this changes Parent.WrapperClass, which the view and add settings of the same parent
    ''' also read.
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

    <Description(""), Category("02. Page Design")>
    Public Property ShowHeader As Boolean = True


    <Description("Bind page data to a field control"), Category("02. DataBind"), DisplayName("Field Value Data Bind")>
    Public Property FieldDataBind As List(Of FieldValueBind)


End Class
