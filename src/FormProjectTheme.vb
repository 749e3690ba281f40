''' <summary>
''' Lets the user pick a CSS theme from a combo box, adjust its navbar background and text
''' lightness, and preview the result in an embedded browser page before saving it. The combo box
''' index is used directly as an index into ThemeList, so both must list the themes in the same
''' order. seltheme holds the theme being edited: Load starts from the configured theme, each
''' selection rebinds the two navbar controls to the new theme, and Button1 writes it back to
''' FormHome.SystemConfig. Preview changes wait until DocumentCompleted sets CompletedLoad.
''' </summary>
Public Class FormProjectTheme
    Public ThemeList As New List(Of TemplateDirInfo)
    Dim seltheme As TemplateDirInfo
    Private Sub FormProjectTheme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        seltheme = FormHome.SystemConfig.TemplateInfo
        For Each th As String In ComboBoxThemeSelect.Items
            ' The match ignores case and takes the first item that ends with the theme name plus
            ' ".css". If the index changes, SelectedIndexChanged then replaces seltheme with the
            ' matching ThemeList entry.
            If th.ToLower.EndsWith(seltheme.Name.ToLower & ".css") Then
                ComboBoxThemeSelect.SelectedItem = th
                Exit For
            End If
        Next
        UpdateTxtBindings()
        updatepreview()
    End Sub

    Sub UpdateTxtBindings()
        ' Old bindings are removed first so each control stays bound only to the current seltheme.
        ClearBindings(CheckBoxTextColor)
        ClearBindings(ComboBoxBgColor)
        CheckBoxTextColor.DataBindings.Add("Checked", seltheme, "NavbarLightText")
        ComboBoxBgColor.DataBindings.Add("Text", seltheme, "NavbarVariant")
    End Sub

    Private Sub updatepreview()
        ' The preview page must already contain an element with id "selectedtheme". Without a
        ' browser engine (as under Mono) no page is loaded and there is nothing to preview; until
        ' the page has loaded, DocumentCompleted shows the preview once it has.
        If Not CompletedLoad OrElse WebBrowser1.Document Is Nothing Then Return
        WebBrowser1.Document.GetElementById("selectedtheme").SetAttribute("href", seltheme.CssPath)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FormHome.SystemConfig.TemplateInfo = seltheme
    End Sub

    Private Sub ComboBoxThemeSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxThemeSelect.SelectedIndexChanged
        seltheme = ThemeList(ComboBoxThemeSelect.SelectedIndex)
        UpdateTxtBindings()
        updatepreview()
    End Sub
    Private NavbarClass As String = "bg-primary navbar-dark"
    Private Sub ComboBoxBgColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxBgColor.SelectedIndexChanged
        ' A name containing "light" or "white" gets dark text, and one containing "dark" gets
        ' light text. Any other name leaves the checkbox as it is. For example, "Dark" sets
        ' NavbarLightText and the checkbox to True.
        If ComboBoxBgColor.Text.ToLower.Contains("light") Or ComboBoxBgColor.Text.ToLower.Contains("white") Then
            seltheme.NavbarLightText = False
            CheckBoxTextColor.Checked = False
        ElseIf ComboBoxBgColor.Text.ToLower.Contains("dark") Then
            seltheme.NavbarLightText = True
            CheckBoxTextColor.Checked = True
        End If
        SetNavClass()
    End Sub
    Dim CompletedLoad As Boolean = False

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        CompletedLoad = True
        If Visible Then
            updatepreview()
            SetNavClass()
        End If
    End Sub

    Private Sub CheckBoxTextColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxTextColor.CheckedChanged
        SetNavClass()
    End Sub
    Private Sub SetNavClass()
        If CheckBoxTextColor.Checked Then
            ' With the checkbox checked, Text "Primary" gives "bg-primary navbar-dark".
            NavbarClass = "bg-" + ComboBoxBgColor.Text.ToLower + " navbar-dark"
        Else
            NavbarClass = "bg-" + ComboBoxBgColor.Text.ToLower + " navbar-light"
        End If
        NavbarClass = "navbar navbar-expand-lg  fixed-top " + NavbarClass
        If Not CompletedLoad OrElse WebBrowser1.Document Is Nothing Then Return
        WebBrowser1.Document.GetElementById("navbar").SetAttribute("classname", NavbarClass)

    End Sub
End Class
