''' <summary>
''' Both test classes share the "Program" collection, so xUnit runs them one at a time against the
''' one hosted program. The first builds a new project on a fresh shop database of each kind and
''' checks the tables, the view and the products fields it reads. The second opens the new-project
''' dialog and checks what start-up loaded from the data folder.
''' </summary>
<Collection("Program")>
Public Class NewProjectTests
    ''' <summary>
    ''' Runs once for each database kind given below.
    ''' </summary>
    <Theory>
    <InlineData("MYSQL")>
    <InlineData("POSTGRE")>
    <InlineData("SQLITE")>
    Public Sub NewProjectReadsTablesFieldsAndViews(kind As String)
        Dim db = TestDatabases.CreateShop(kind)
        Dim home = ProgramHost.NewProject(kind, db)
        Dim tables = ProgramHost.OnUi(Function() home.ActiveTables.Select(Function(t) t.Name & ":" & t.Type).ToList())
        Assert.Contains(tables, Function(t) t.StartsWith("categories:"))
        Assert.Contains(tables, Function(t) t.StartsWith("products:"))
        ' The view's type only has to contain "view" in any case.
        Assert.Contains(tables, Function(t) t.StartsWith("product_list:") AndAlso t.ToLower().Contains("view"))
        Dim fields = ProgramHost.OnUi(Function() home.ActiveTables.First(Function(t) t.Name = "products").Fields.Select(Function(f) f.FieldName).ToList())
        ' Blank field names are dropped first, so only the four named columns must match, in this
        ' order.
        Assert.Equal({"id", "title", "price", "category_id"}, fields.Where(Function(f) f <> "").ToArray())
    End Sub
End Class

<Collection("Program")>
Public Class DataFolderTests
    ''' <summary>The start-up reads of the data folder: languages and phrases, icons, themes, menu styles and quick lists.</summary>
    <Fact>
    Public Sub StartLoadsWhatTheNewProjectDialogOffers()
        Dim home = ProgramHost.Home()
        Dim offered = ProgramHost.OnUi(Function()
                                           Dim f = VueRad.My.MyProject.Forms.FormNewProject
                                           ' The form is shown only long enough to read its
                                           ' language list, then closed, all on the UI thread.
                                           f.Show()
                                           Dim languages = f.TxtLanguage.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToList()
                                           f.Close()
                                           Return languages
                                       End Function)
        Assert.Contains("English", offered)
        ProgramHost.OnUi(Sub()
                             Assert.Contains(home.CodeLang.First(Function(l) l.Name = "English").Phrases, Function(p) p.Name = "BTN_submit" AndAlso p.Phrase = "Submit")
                             ' Index 1 is the second menu style read, so the list's order matters
                             ' here.
                             Assert.Equal("Fixed Top Left", home.MenuStylesList(1))
                             Assert.Contains("pulse-darkblue-no-round.css", home.AppThemeList)
                             Assert.Contains("Status", home.QuickControleOptionDatasourc)
                             Assert.Contains("add", CStr(home.CodeIcons("add")))
                         End Sub)
    End Sub
End Class
