<Collection("Program")>
Public Class NewProjectTests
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
        Assert.Contains(tables, Function(t) t.StartsWith("product_list:") AndAlso t.ToLower().Contains("view"))
        Dim fields = ProgramHost.OnUi(Function() home.ActiveTables.First(Function(t) t.Name = "products").Fields.Select(Function(f) f.FieldName).ToList())
        Assert.Equal({"id", "title", "price", "category_id"}, fields.Where(Function(f) f <> "").ToArray())
    End Sub
End Class
