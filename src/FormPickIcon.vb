''' <summary>
''' Icon picker. WebBrowser1 shows syscodes\samplehtml\&lt;IconPack&gt;-icons.html (navigated by
''' FormHome.SetProjectIconStructure); FormHome_Load makes this form the page's ObjectForScripting.
''' The page calls window.external.SelectIcon('id') with an icon id of iconlist.xml.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)>
Public Class FormPickIcon

    ''' <summary>
    ''' The picked icon as the pseudo code that publishing turns into the icon pack's HTML
    ''' (ReplacePagePseudoIcons), e.g. vradicon[add]vradicon.
    ''' </summary>
    Public Property SelectedIcon As String = ""

    ''' <summary>
    ''' Called by the icon page through window.external.
    ''' </summary>
    Public Sub SelectIcon(icon As String)
        SelectedIcon = "vradicon[" & icon & "]vradicon"
        DialogResult = DialogResult.OK
    End Sub
End Class
