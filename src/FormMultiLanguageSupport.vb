''' <summary>
''' Edits the languages and their phrases (FormHome.CodeLang), the default language and the
''' multi-language switch. On OK the default language's phrases become FormHome.AppLanguagePhrases,
''' which publish writes to languages/&lt;default language&gt;.ini, and all languages are saved
''' back to Locale.xml, the file CodeLang is read from at start-up.
''' </summary>
Public Class FormMultiLanguageSupport

    Private Sub FormMultiLanguageSupport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PhrasesGridView.AutoGenerateColumns = False
        CheckBoxEnableMultiLanguage.Checked = FormHome.SystemConfig.EnableMultiLanguage
        FillLanguages(FormHome.SystemConfig.DefaultLanguage)
    End Sub

    Private Sub FillLanguages(ByVal selname As String)
        ListBoxLanguages.Items.Clear()
        ComboBoxDefaultLanguage.Items.Clear()
        For Each lang As AppLanguage In FormHome.CodeLang
            ListBoxLanguages.Items.Add(lang.Name)
            ComboBoxDefaultLanguage.Items.Add(lang.Name)
        Next
        ComboBoxDefaultLanguage.SelectedItem = FormHome.SystemConfig.DefaultLanguage
        ListBoxLanguages.SelectedItem = selname
    End Sub

    Private Sub ListBoxLanguages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxLanguages.SelectedIndexChanged
        PhrasesGridView.DataSource = Nothing
        If ListBoxLanguages.SelectedIndex >= 0 Then
            PhrasesGridView.DataSource = FormHome.CodeLang(ListBoxLanguages.SelectedIndex).Phrases
        End If
    End Sub

    Private Sub ButtonAddLanguage_Click(sender As Object, e As EventArgs) Handles ButtonAddLanguage.Click
        ' The name is also the element name of the phrase texts in Locale.xml, e.g. <french>.
        Dim langname As String = InputBox("Language Name, e.g. French", "Add Language").Trim
        If langname = "" Then Return
        If FormHome.CodeLang.Exists(Function(l) l.Name.ToLower = langname.ToLower) Then
            MsgBox("This language already exists")
            Return
        End If
        ' The id names the validation locale file in the generated layout (FormHome.Publish.vb).
        Dim langid As String = InputBox("Language ID, e.g. fr", "Add Language").Trim

        ' The new language starts with a copy of the phrases of the language selected in the list,
        ' ready to be translated.
        Dim phrases As New List(Of AppLanguagePhrase)
        If ListBoxLanguages.SelectedIndex >= 0 Then
            For Each ph As AppLanguagePhrase In FormHome.CodeLang(ListBoxLanguages.SelectedIndex).Phrases
                phrases.Add(New AppLanguagePhrase(ph.Phrase, ph.CodeID, ph.Name, ph.Description))
            Next
        End If
        FormHome.CodeLang.Add(New AppLanguage(langname, langid, phrases))
        FillLanguages(langname)
    End Sub

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        PhrasesGridView.EndEdit()
        FormHome.SystemConfig.EnableMultiLanguage = CheckBoxEnableMultiLanguage.Checked
        If ComboBoxDefaultLanguage.SelectedIndex >= 0 Then
            FormHome.SystemConfig.DefaultLanguage = ComboBoxDefaultLanguage.SelectedItem
            FormHome.AppLanguagePhrases = FormHome.CodeLang(ComboBoxDefaultLanguage.SelectedIndex).Phrases
            FormHome.SetDefaultLanguagePhrases()
        End If
        SaveLanguages()
    End Sub

    ''' <summary>
    ''' Writes every language and its phrase texts into Locale.xml. SetProjectLanguageStructure
    ''' (FormHome.ProjectStructures.vb) builds each language's phrases from the phrase elements in file order, so
    ''' the n-th phrase of a language is written to the n-th phrase element.
    ''' </summary>
    Private Sub SaveLanguages()
        Try
            Dim path As String = FormHome.SystemSampleCodesDirectory & "Locale.xml"
            Dim xmlDoc As New Xml.XmlDocument()
            xmlDoc.Load(path)
            Dim xmllanguages As Xml.XmlNode = xmlDoc.GetElementsByTagName("languages").Item(0)
            Dim xmlphrases As Xml.XmlNode = xmlDoc.GetElementsByTagName("phrases").Item(0)
            For Each lang As AppLanguage In FormHome.CodeLang
                Dim found As Boolean = False
                For Each xmllang As Xml.XmlElement In xmllanguages.ChildNodes
                    If xmllang.InnerText = lang.Name Then
                        found = True
                    End If
                Next
                If Not found Then
                    Dim newlang As Xml.XmlElement = xmlDoc.CreateElement("language")
                    newlang.SetAttribute("id", lang.ID)
                    newlang.InnerText = lang.Name
                    xmllanguages.AppendChild(newlang)
                End If
                For i As Integer = 0 To Math.Min(lang.Phrases.Count, xmlphrases.ChildNodes.Count) - 1
                    Dim xmlphrase As Xml.XmlElement = xmlphrases.ChildNodes(i)
                    Dim xmltext As Xml.XmlElement = xmlphrase(lang.Name.ToLower)
                    If xmltext Is Nothing Then
                        xmltext = xmlDoc.CreateElement(lang.Name.ToLower)
                        xmlphrase.AppendChild(xmltext)
                    End If
                    xmltext.InnerText = lang.Phrases(i).Phrase
                Next
            Next
            xmlDoc.Save(path)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
