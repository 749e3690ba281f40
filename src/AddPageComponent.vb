' Holds the add-page settings of one PageComponent and shows them in a property grid under
' numbered categories. The constructor keeps the parent and creates one FieldValueBind with an
' empty value for each form field of the parent's ActPage, in form order. WrapperClass has no
' storage of its own: it reads and writes the parent's field, so the value is shared with the
' parent's other page settings.
Imports Newtonsoft.Json
Imports System.ComponentModel

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1903:UseOnlyApiFromTargetedFramework", MessageId:="System.Runtime.Serialization.DataContractAttribute.#ctor(System.String)"), Serializable()> _
Public Class AddPageComponent

    Private Parent As PageComponent
    ''' <summary>
    ''' The parent must already have ActPage assigned, as PageComponent does before building this; a
    ''' Nothing ActPage fails at the FormFields loop.
    ''' </summary>
    Public Sub New(ByVal parent As PageComponent)
        Me.Parent = parent
        Me.FieldDataBind = New List(Of FieldValueBind)
        For Each fname As ActionFormField In parent.ActPage.FormFields
            Me.FieldDataBind.Add(New FieldValueBind(fname.FieldName, ""))

        Next

    End Sub

    <Description(""), Category("01. Page Design")>
    Public Property ShowHeader As Boolean = True

    <Browsable(False), Editor(GetType(IconPickerEditor), GetType(System.Drawing.Design.UITypeEditor)), Category("02. Page Design")>
    Public Property TitleIcon As String = ""

    ''' <summary>
    ''' Setting this also changes what the view and edit settings of the same parent return.
    ''' </summary>
    <TypeConverter(GetType(WrapperClassListConverter)), Description("The Css Class use to wrap the page." + vbCrLf & "You can combine multiple classes example card bg-primary text-white"), Category("01. Page Design")>
    Public Property WrapperClass As String
        Get
            Return Parent.WrapperClass
        End Get
        Set(value As String)
            Parent.WrapperClass = value
        End Set
    End Property
    <DisplayName("Field Value Data Bind"), Description("Bind page data to a field control"), Category("02. DataBind")>
    Public Property FieldDataBind As List(Of FieldValueBind)


End Class
