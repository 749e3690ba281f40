' A Windows Forms dialog edits a code string in a script-driven editor hosted in a WebBrowser
' control. On load it picks an action page, fills a combo box with that page's field names, and
' sends the language and text to the browser. The DocumentCompleted handler sends them again and
' applies the saved theme. Choosing a field inserts a "{{ data.name}}" placeholder. Confirming
' copies the editor text back into EditorCode and closes with OK.
Imports System.ComponentModel
Imports System.Xml.Serialization

Public Class FormCodeEditor
    Public Property EditorCode As String
    Public Property EditorPropertyDisplayName As String
    ''' <summary>
    ''' This is the page whose fields fill the field picker and which the reload button regenerates.
    ''' </summary>
    Private actpage As ActionPage

    Private Sub FormCodeEditor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' For "CustomViewCode" the page is found from the active dashboard component by table name
        ' and then by page name, both compared case-insensitively. Every other mode uses the
        ' currently active action page.
        If EditorPropertyDisplayName = "CustomViewCode" Then
            Dim dash As DashboardComponents = FormHome.ActiveComp
            Dim pagecomp As PageComponent = dash.Component
            actpage = FormHome.ActiveTables.Where(Function(d) d.Name.ToLower = pagecomp.TableName.ToLower).FirstOrDefault.ActionPages.Where(Function(f) f.Name.ToLower = pagecomp.PageName.ToLower).FirstOrDefault
        Else
            actpage = FormHome.ActActionPage
        End If

      
        ' List and view pages offer output or key fields. The alias is used only when both an
        ' expression and an alias are set; otherwise the field name is used, and fields with
        ' neither are skipped. Add and edit pages offer form fields that are on either form or are
        ' keys.
        If actpage.Type.ToLower = "list" Then
            For Each lf As ActionListField In actpage.ListFields
                If lf.Output Or lf.PrimaryKey Then
                    If lf.FieldExpression <> "" And Not lf.FieldAlias = "" Then
                        ToolStripComboBox1.Items.Add(lf.FieldAlias)
                    ElseIf Not lf.FieldName = "" Then
                        ToolStripComboBox1.Items.Add(lf.FieldName)
                    End If
                End If
            Next
        ElseIf actpage.Type.ToLower = "view" Then
            For Each lf As ActionViewField In actpage.ViewFields
                If lf.Output Or lf.PrimaryKey Then
                    If lf.FieldExpression <> "" And Not lf.FieldAlias = "" Then
                        ToolStripComboBox1.Items.Add(lf.FieldAlias)
                    ElseIf Not lf.FieldName = "" Then
                        ToolStripComboBox1.Items.Add(lf.FieldName)
                    End If
                End If
            Next
        ElseIf actpage.Type.ToLower = "add" Or actpage.Type.ToLower = "edit" Then
            For Each f As ActionFormField In actpage.FormFields
                If f.EditPage Or f.PrimaryKey Or f.AddPage Then
                    ToolStripComboBox1.Items.Add(f.FieldName)
                End If
            Next
        End If

        ' In "CustomCode" mode the field picker and the reload button are hidden, though the
        ' picker is still filled above.
        If EditorPropertyDisplayName = "CustomCode" Then
            ResetViewButton1.Visible = False
            ToolStripComboBox1.Visible = False
        Else
            ResetViewButton1.Visible = True
            ToolStripComboBox1.Visible = True
        End If


        For Each t As String In FormHome.EditorThemes
            ThemeToolStripMenuItem.DropDownItems.Add(t)
        Next
        ' Load and DocumentCompleted both send the language and text, so the editor receives them
        ' whichever one runs after its script is ready.
        SetLanguage(CodeType)
        SetEditorText()
    End Sub


    ''' <summary>
    ''' The text must be read before DialogResult is set, because setting DialogResult closes the
    ''' modal dialog and the caller then reads EditorCode.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        GetEditorText()
        Me.DialogResult = DialogResult.OK

    End Sub

    Public Sub SetToolBarVisibility()
        ' Only the "css" mode hides the whole toolbar.
        If EditorPropertyDisplayName = "css" Then
            ToolStrip1.Visible = False
        Else
            ToolStrip1.Visible = True
        End If
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ResetViewButton1.Click
        ' After the user confirms, the page code is regenerated and sent to the editor again,
        ' which discards any unsaved edits.
        If MsgBox("Are Sure You Want to Reload The View. Any Changes You Made Will be Overwritten", vbYesNo) = MsgBoxResult.Yes Then
            FormHome.GenerateCode(actpage)
            SetEditorText()
        End If

    End Sub

    Public Sub SetEditorText()

        WebBrowser1.Document.InvokeScript("setText", {EditorCode})
    End Sub

    Public Sub GetEditorText()
        EditorCode = WebBrowser1.Document.InvokeScript("getText")
    End Sub
    Public Sub insertEditorText(ByVal txt As String)

        WebBrowser1.Document.InvokeScript("insertText", {txt})
    End Sub

    Public Sub SetTheme(Optional ByVal theme As String = "monokai")
        WebBrowser1.Document.InvokeScript("setTheme", {theme})

    End Sub

    Public Sub SetLanguage(Optional ByVal lang As String = "php")
        WebBrowser1.Document.InvokeScript("setMode", {lang})

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        SetLanguage(CodeType)
        SetEditorText()
        ' An empty setting leaves the editor's own default theme in place.
        If My.Settings.SelectedEditorTheme <> "" Then SetTheme(My.Settings.SelectedEditorTheme)
    End Sub

    ''' <summary>
    ''' Sets the editor mode sent by setMode. It must be assigned before the form loads to take
    ''' effect.
    ''' </summary>
    Public CodeType As String = "php"
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Formhelp.Show()
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' For example, choosing "Price" inserts "{{ data.Price}}", with no space before the
        ' closing braces.
        Dim txtc As String = "{{ data." & ToolStripComboBox1.Text & "}}"
        insertEditorText(txtc)

    End Sub

    Private Sub ToolStripComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.TextChanged

    End Sub

    Private Sub ThemeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ThemeToolStripMenuItem.Click

    End Sub

    Private Sub ThemeToolStripMenuItem_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ThemeToolStripMenuItem.DropDownItemClicked
        Dim theme As String = e.ClickedItem.Text
        ' The theme is stored in settings, so DocumentCompleted applies it the next time this
        ' editor opens.
        My.Settings.SelectedEditorTheme = theme
        SetTheme(My.Settings.SelectedEditorTheme)
    End Sub

    Private Sub ToolStripComboBox1_Click(sender As Object, e As EventArgs) Handles ToolStripComboBox1.Click

    End Sub

    Private Sub WordWrapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WordWrapToolStripMenuItem.Click
        ' The checked state is sent as the string "True" or "False".
        WebBrowser1.Document.InvokeScript("setWordWrap", {WordWrapToolStripMenuItem.Checked.ToString})
    End Sub
End Class
