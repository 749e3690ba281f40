' Represents one designer page named by a "table/page" path and owns its list, view, edit and add
' settings objects. The constructor splits the path and looks up the matching ActionPage under
' FormHome.ActiveTables. It then builds the four settings objects, which need ActPage to be set
' and share this object's WrapperClass.
Imports Newtonsoft.Json
Imports System.ComponentModel


<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1903:UseOnlyApiFromTargetedFramework", MessageId:="System.Runtime.Serialization.DataContractAttribute.#ctor(System.String)"), Serializable()> _
Public Class PageComponent

    Private _subpage As String = ""

    Private _CustomHtml As String = ""
    Private _CustomView As String = "Default"
    Private _compname As String = ""
    Private _Link As String
    Public Sub New(ByVal msubpage As String)


        ' An empty path skips all setup, leaving ActPage, names, Link and the four settings
        ' objects as Nothing.
        If msubpage <> "" Then


            _subpage = msubpage.ToLower

            ' Link is the lower-cased, trimmed path wrapped in double-quote characters, so
            ' Users/Active with a trailing space becomes "users/active" with the quotes included.
            Me.Link = """" & msubpage.ToLower.Trim & """"

            ' For "users/active" the parts are "users" and "active"; a path with no slash makes
            ' GetValue(1) throw, and any part after a second slash is ignored.
            Dim parts As String() = _subpage.Split("/"c)
            Me.TableName = parts.GetValue(0)
            Me.PageName = parts.GetValue(1)

            ' Names match case-insensitively; an unknown table gives Nothing and reading
            ' ActionPages throws, while an unknown page leaves ActPage Nothing.
            Me.ActPage = FormHome.ActiveTables.FirstOrDefault(Function(d) d.Name.ToLower = Me.TableName.ToLower).ActionPages.FirstOrDefault(Function(f) f.Name.ToLower = Me.PageName.ToLower)

           

            Me.ListComponent = New ListPageComponent(Me)
            Me.ViewComponent = New ViewPageComponent(Me)

            Me.EditComponent = New EditPageComponent(Me)
            Me.AddComponent = New AddPageComponent(Me)

        End If

    End Sub


    Public Property ActPage As ActionPage
    Public Property ListComponent As ListPageComponent
    Public Property ViewComponent As ViewPageComponent
    Public Property EditComponent As EditPageComponent
    Public Property AddComponent As AddPageComponent
    <Description("The Link of the page to be display." + vbCrLf + "Example 'users/status/active?orderby=userid'")>
    Public Property Link As String
        Get
            Return Me._Link
        End Get
        Set(value As String)
            Me._Link = value
        End Set
    End Property

    <Browsable(False)>
    Public Property PageName As String
    <Browsable(False)>
    Public Property TableName As String
    <Browsable(False)>
    Public Property CustomHtml As String
        Get
            Return Me._CustomHtml
        End Get
        Set(value As String)
            Me._CustomHtml = value
        End Set
    End Property
    <Browsable(False)>
    Public Property IsDetail As Boolean = False
    <Browsable(False)>
    Public Property SubPage As String
        Get
            Return _subpage
        End Get
        Set(value As String)
            _subpage = value
        End Set
    End Property

    Public WrapperClass As String = FormHome.WrapperClass

End Class
