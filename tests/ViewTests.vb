Imports VueRad

<Collection("Program")>
Public Class ViewTests
    ''' <summary>
    ''' A new project on the given shop: a SQLite file is used where it is (the copy prompt answered
    ''' No) and a project already open is let go (its prompt answered Yes).
    ''' </summary>
    Private Shared Function Start(kind As String, db As String) As FormHome
        Dim home = ProgramHost.NewProject(kind, db)
        ProgramHost.TakeShown()
        Return home
    End Function

    ''' <summary>Runs action on the UI thread; the first showing of dialog T is filled by fill, any later showing is closed with Cancel.</summary>
    Private Shared Sub WithDialog(Of T As Form)(fill As Action(Of T), action As Action)
        Dim seen = 0
        ProgramHost.DialogHandler = Function(f)
                                        If Not TypeOf f Is T Then Return False
                                        seen += 1
                                        If seen = 1 Then fill(DirectCast(f, T)) Else f.DialogResult = DialogResult.Cancel
                                        Return True
                                    End Function
        Try
            ProgramHost.OnUi(action)
        Finally
            ProgramHost.DialogHandler = Nothing
        End Try
    End Sub

    ''' <summary>Clicks the tree menu's create-view entry and fills the add-view dialog with the name and query, then Okay.</summary>
    Private Shared Sub AddView(entry As ToolStripMenuItem, name As String, sql As String)
        WithDialog(Of FormAddView)(Sub(d)
                                       d.TxtViewName.Text = name
                                       d.FormSqlEditor1.sqleditor_fctb.Text = sql
                                       d.Button1.PerformClick()
                                   End Sub, Sub() entry.PerformClick())
    End Sub

    ''' <summary>Chooses the view's node under the tree root ("views" or "customviews"), as a user clicks it.</summary>
    Private Shared Sub Pick(home As FormHome, root As String, name As String)
        ProgramHost.OnUi(Sub() home.DatabaseTreeView.SelectedNode = home.DatabaseTreeView.Nodes(root).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = name))
    End Sub

    ''' <summary>The view's columns in the project, and under its node in the database tree.</summary>
    Private Shared Function Columns(home As FormHome, root As String, name As String) As Tuple(Of String(), String())
        Return ProgramHost.OnUi(Function()
                                    Dim t = home.ActiveTables.First(Function(x) x.Name = name)
                                    Dim node = home.DatabaseTreeView.Nodes(root).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = name)
                                    Return Tuple.Create(t.Fields.Select(Function(f) f.FieldName).ToArray(), node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                                End Function)
    End Function

    ''' <summary>
    ''' "Create Custom View" with its name and query typed in, then "Update Custom View" with one
    ''' more column: after each sync the project's customview table and its tree node hold the query's columns.
    ''' </summary>
    <Theory>
    <InlineData("SQLITE")>
    <InlineData("MYSQL")>
    Public Sub CustomViewAddedAndUpdatedShowsItsColumns(kind As String)
        Dim home = Start(kind, TestDatabases.CreateShop(kind))
        AddView(home.CreateCustomView, "cheap", "SELECT id, title FROM products WHERE price < 15")
        Assert.Equal("customview", ProgramHost.OnUi(Function() home.ActiveTables.First(Function(t) t.Name = "cheap").Type))
        Dim added = Columns(home, "customviews", "cheap")
        Assert.Equal({"id", "title"}, added.Item1)
        Assert.Equal({"id", "title"}, added.Item2)

        Pick(home, "customviews", "cheap")
        WithDialog(Of FormUpdateView)(Sub(d)
                                          d.FormSqlEditor1.sqleditor_fctb.Text = "SELECT id, title, price FROM products WHERE price < 15"
                                          d.Button1.PerformClick()
                                      End Sub, Sub() home.UpdateCustomView.PerformClick())
        Dim updated = Columns(home, "customviews", "cheap")
        Assert.Equal({"id", "title", "price"}, updated.Item1)
        Assert.Equal({"id", "title", "price"}, updated.Item2)
    End Sub

    ''' <summary>
    ''' "Create Database View" makes the view in the database and the sync adds it to the project's
    ''' views and menu; "Update Database View" opens with its query and changes its columns in the
    ''' database; "Drop Database View" removes it from the database, the project and the menu.
    ''' </summary>
    <Theory>
    <InlineData("SQLITE")>
    <InlineData("MYSQL")>
    Public Sub DatabaseViewAddedUpdatedAndDropped(kind As String)
        Dim db = TestDatabases.CreateShop(kind)
        Dim home = Start(kind, db)
        AddView(home.CreateDatabaseViewToolStripMenuItem, "cheap_products", "SELECT id, title FROM products WHERE price < 15")
        Assert.Equal({"Atlas"}, TestDatabases.Query(kind, db, "SELECT title FROM cheap_products"))
        Assert.Equal("view", ProgramHost.OnUi(Function() home.ActiveTables.First(Function(t) t.Name = "cheap_products").Type.ToLower()))
        Assert.Equal({"id", "title"}, Columns(home, "views", "cheap_products").Item2)
        Assert.True(ProgramHost.OnUi(Function() home.ProjectMenuList.Exists(Function(m) m.DataTable = "cheap_products")))

        Pick(home, "views", "cheap_products")
        Dim loaded = ""
        WithDialog(Of FormUpdateView)(Sub(d)
                                          loaded = d.FormSqlEditor1.sqleditor_fctb.Text
                                          d.FormSqlEditor1.sqleditor_fctb.Text = "SELECT id, title, price FROM products WHERE price < 15"
                                          d.Button1.PerformClick()
                                      End Sub, Sub() home.UpdateDatabaseView.PerformClick())
        Assert.Contains("15", loaded)
        Assert.Equal({"Atlas"}, TestDatabases.Query(kind, db, "SELECT title FROM cheap_products WHERE price = 12.5"))
        Assert.Equal({"id", "title", "price"}, Columns(home, "views", "cheap_products").Item1)

        Pick(home, "views", "cheap_products")
        ProgramHost.Answers.Enqueue(DialogResult.Yes)
        ProgramHost.OnUi(Sub() home.DropDatabaseView.PerformClick())
        Assert.ThrowsAny(Of Exception)(Function() TestDatabases.Query(kind, db, "SELECT title FROM cheap_products"))
        Assert.False(ProgramHost.OnUi(Function() home.ActiveTables.Exists(Function(t) t.Name = "cheap_products")))
        Assert.False(ProgramHost.OnUi(Function() home.ProjectMenuList.Exists(Function(m) m.DataTable = "cheap_products")))
        Assert.False(ProgramHost.OnUi(Function() home.DatabaseTreeView.Nodes("views").Nodes.Cast(Of TreeNode).Any(Function(n) n.Text = "cheap_products")))
    End Sub

    ''' <summary>
    ''' On SQLite a database view over a table that does not exist is refused when it is created, as
    ''' on MySQL: the add-view dialog shows its error, and the same view with its query mended is
    ''' then made in the file.
    ''' </summary>
    <Fact>
    Public Sub SqliteViewOverMissingTableIsRefused()
        Dim db = TestDatabases.CreateShop("SQLITE")
        Dim home = Start("SQLITE", db)
        InDialog(Of FormAddView)(Sub() home.CreateDatabaseViewToolStripMenuItem.PerformClick(),
                                 Sub(d)
                                     d.TxtViewName.Text = "cheap_products"
                                     d.FormSqlEditor1.sqleditor_fctb.Text = "SELECT id, title FROM nowhere"
                                     d.Button1.PerformClick()
                                     d.FormSqlEditor1.sqleditor_fctb.Text = "SELECT id, title FROM products WHERE price < 15"
                                     d.Button1.PerformClick()
                                 End Sub)
        Assert.Single(ProgramHost.TakeShown(), Function(s) s.Contains("Error Creating View"))
        Assert.Equal({"Atlas"}, TestDatabases.Query("SQLITE", db, "SELECT title FROM cheap_products"))
    End Sub

    ''' <summary>"Create New Database" in the new-project dialog (MySQL) creates the named database on the server and selects it.</summary>
    <Fact>
    Public Sub NewDatabaseIsCreatedOnServer()
        ProgramHost.Home()
        Dim name = "vr_" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim chosen = ""
        WithDialog(Of FormNewDatabase)(Sub(d)
                                           d.TxtDbName.Text = name
                                           d.Button1.PerformClick()
                                       End Sub,
                                       Sub()
                                           Dim f = VueRad.My.MyProject.Forms.FormNewProject
                                           f.Show()
                                           f.OptionMysql.Checked = True
                                           Dim parts = TestDatabases.MySqlServer.Split(";"c).Where(Function(p) p.Contains("=")).ToDictionary(Function(p) p.Split("="c)(0).ToLower(), Function(p) p.Split("="c)(1))
                                           f.TxtDBServer.Text = parts("server")
                                           f.TxtPort.Text = parts("port")
                                           f.TxtDbUsername.Text = If(parts.ContainsKey("uid"), parts("uid"), parts("user id"))
                                           f.TxtDbPaasword.Text = If(parts.ContainsKey("pwd"), parts("pwd"), parts("password"))
                                           f.Button4.PerformClick()
                                           chosen = f.TxtDatabaseName.Text
                                           f.Close()
                                       End Sub)
        Assert.Contains(name, TestDatabases.Query("MYSQL", "information_schema", "SHOW DATABASES"))
        Assert.Equal(name, chosen)
    End Sub

    ''' <summary>A custom view whose SQL is not a SELECT is never run by the sync that reads its columns: the rows stay and the view gets none.</summary>
    <Fact>
    Public Sub CustomViewSqlThatIsNotSelectIsNeverRun()
        Dim db = TestDatabases.CreateShop("SQLITE")
        Dim home = Start("SQLITE", db)
        AddView(home.CreateCustomView, "wipe", "DELETE FROM products")
        Assert.Equal({"Atlas", "Chess"}, TestDatabases.Query("SQLITE", db, "SELECT title FROM products ORDER BY id"))
        Assert.Empty(Columns(home, "customviews", "wipe").Item1)
    End Sub
End Class
