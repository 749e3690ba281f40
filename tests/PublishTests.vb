Imports System.Net
Imports System.Threading
Imports Newtonsoft.Json.Linq

''' <summary>
''' Publishing through the program's own path (the Publish button, then Publish in
''' FormProjectPublish) and the published site, served by php -S on loopback.
''' </summary>
<Collection("Program")>
Public Class PublishTests
    ''' <summary>
    ''' A new project in a new folder on a fresh shop; the SQLite file is copied into the folder when
    ''' the program offers it and copySqlite is set. Returns the database (for SQLite, the file the site uses).
    ''' </summary>
    Private Shared Function StartProject(kind As String, dir As String, Optional copySqlite As Boolean = True) As String
        Dim db = TestDatabases.CreateShop(kind)
        ProgramHost.NewProject(kind, db, dir, copySqlite)
        Assert.True(ProgramHost.Answers.IsEmpty)
        ProgramHost.TakeShown()
        Return If(kind = "SQLITE" AndAlso copySqlite, Path.Combine(dir, "db", Path.GetFileName(db)), db)
    End Function

    Private Shared Function NewDir() As String
        Return Path.Combine(Path.GetTempPath(), "vr-publish-" & Guid.NewGuid().ToString("N").Substring(0, 8))
    End Function



    ''' <summary>The SQLite file is left where it is, outside the project folder (the copy prompt answered No).</summary>
    <Theory>
    <InlineData("MYSQL")>
    <InlineData("POSTGRE")>
    <InlineData("SQLITE")>
    Public Sub PublishedSiteListsAddsEditsViewsAndDeletesRows(kind As String)
        Dim dir = NewDir()
        Dim db = StartProject(kind, dir, copySqlite:=False)
        Publish(ProgramHost.Home())
        Dim rows = Function(sql As String) TestDatabases.Query(kind, db, sql)
        Using site As New PublishedSite(dir)
            Dim home = site.Send("GET", "")
            Assert.Equal(200, home.Status)
            Assert.Contains("<div id=""app"">", home.Text)

            Dim list = site.Json(site.Send("GET", "products/list"))
            Assert.Equal(2, CInt(list("total_records")))
            Assert.Equal({"Atlas", "Chess"}, list("records").Select(Function(r) CStr(r("title"))).OrderBy(Function(t) t).ToArray())

            Dim added = site.Json(site.Form("products/add", "title=Dice&price=3.5&category_id=2"))
            Assert.True(CBool(added("success")))
            Dim id = CStr(added("id"))
            Assert.Equal({"Dice"}, rows("SELECT title FROM products WHERE id = " & id))
            Assert.Equal("Dice", CStr(site.Json(site.Send("GET", "products/view/" & id))("title")))
            Assert.Equal("Dice", CStr(site.Json(site.Send("GET", "products/edit/" & id))("title")))

            Assert.True(CBool(site.Json(site.Form("products/edit/" & id, "title=Domino&price=4&category_id=2"))("success")))
            Assert.Equal({"Domino"}, rows("SELECT title FROM products WHERE id = " & id))

            Assert.Equal(1, CInt(site.Json(site.Form("products/delete/" & id, ""))("deleted")))
            Assert.Empty(rows("SELECT title FROM products WHERE id = " & id))
            Assert.Equal(404, site.Send("GET", "products/view/" & id).Status)
            Assert.Equal({"Atlas", "Chess"}, rows("SELECT title FROM products ORDER BY title"))
        End Using
    End Sub

    <Fact>
    Public Sub TableLeftOutGetsNoPages()
        Dim dir = NewDir()
        StartProject("SQLITE", dir)
        Dim home = ProgramHost.Home()
        ProgramHost.OnUi(Sub() home.ActiveTables.First(Function(t) t.Name = "categories").GeneratePage = False)
        Publish(home)
        Assert.False(Directory.Exists(Path.Combine(dir, "app", "views", "partials", "categories")))
        Assert.True(Directory.Exists(Path.Combine(dir, "app", "views", "partials", "products")))
        Using site As New PublishedSite(dir)
            Assert.Equal(404, site.Send("GET", "categories/list").Status)
            Assert.Equal(2, CInt(site.Json(site.Send("GET", "products/list"))("total_records")))
        End Using
    End Sub

    ''' <summary>A list page's title typed in its property grid is the heading of the served list page.</summary>
    <Fact>
    Public Sub ListPageTitleIsServedPageHeading()
        Dim dir = NewDir()
        StartProject("SQLITE", dir)
        Dim home = ProgramHost.Home()
        ProgramHost.OnUi(Sub()
                             home.DatabaseTreeView.SelectedNode = home.DatabaseTreeView.Nodes("tables").Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "products")
                             ProjectFileTests.EditInGrid(home.PropertyGridPageProperty, "PageTitle", "'Our Catalogue'")
                         End Sub)
        Publish(home)
        Using site As New PublishedSite(dir)
            Assert.Matches("(?s)id=""productsListTemplate"">.*?<h3 class=""record-title"">{{ pagetitle }}</h3>.*?pagetitle: { default: 'Our Catalogue' }", site.Send("GET", "").Text)
        End Using
    End Sub

    ''' <summary>On the next publish, a file switched off in FormProjectPublish keeps its text; a file left on is written again.</summary>
    <Fact>
    Public Sub FileSwitchedOffIsNotRewrittenOnNextPublish()
        Dim dir = NewDir()
        StartProject("SQLITE", dir)
        Dim home = ProgramHost.Home()
        Publish(home)
        Dim off = Path.Combine(dir, "app", "controllers", "ProductsController.php")
        Dim kept = Path.Combine(dir, "app", "controllers", "CategoriesController.php")
        File.WriteAllText(off, "edited by hand")
        File.WriteAllText(kept, "edited by hand")
        Publish(home, "ProductsController.php")
        Assert.Equal("edited by hand", File.ReadAllText(off))
        Assert.Contains("class CategoriesController", File.ReadAllText(kept))
    End Sub
End Class
