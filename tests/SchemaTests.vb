Imports System.Reflection
Imports System.Text.RegularExpressions
Imports VueRad

<Collection("Program")>
Public Class SchemaTests
    ''' <summary>
    ''' The schema editor's save: categories.status renamed to state, a stock field added to
    ''' products and products.price dropped; the rows stay. MySQL and SQLite are edited in the
    ''' database-management dialog; for PostgreSQL the dialog is refused, so its copy of the tables
    ''' is made as the dialog's Load makes it and saved through StartDBSyncUpdate, as its save button does.
    ''' </summary>
    <Theory>
    <InlineData("MYSQL")>
    <InlineData("POSTGRE")>
    <InlineData("SQLITE")>
    Public Sub SaveRenamesAddsAndDropsFieldsKeepingRows(kind As String)
        Dim db = TestDatabases.CreateShop(kind)
        TestDatabases.Query(kind, db, "UPDATE categories SET status = 'hidden' WHERE id = 2")
        Dim home = Start(kind, db)
        Dim saved As Boolean
        If kind = "POSTGRE" Then
            ProgramHost.OnUi(Sub() home.BtnManageDB.PerformClick())
            Assert.Contains(ProgramHost.TakeShown(), Function(s) s.Contains("POSTGRE DBM NOT Supported"))
            saved = ProgramHost.OnUi(Function()
                                         Dim dlg = VueRad.My.MyProject.Forms.FormManageDb
                                         dlg.Renametablelist = New List(Of LabelValue)
                                         dlg.Renamefieldlist = New List(Of TableField)
                                         Dim tables = home.ActiveTables.FindAll(Function(t) t.Type.ToLower.Contains("table")).Select(Function(t) CType(t.Clone, DBTable)).ToList()
                                         For Each f In tables.SelectMany(Function(t) t.Fields)
                                             f.OldFieldName = f.FieldName
                                         Next
                                         EditShop(dlg, Function(name)
                                                           dlg.Acttable = tables.First(Function(t) t.Name = name)
                                                           Return dlg.Acttable
                                                       End Function, False)
                                         Return home.StartDBSyncUpdate(tables)
                                     End Function)
        Else
            saved = EditInDialog(home, Sub(dlg)
                                           EditShop(dlg, Function(name) Pick(dlg, name), True)
                                           dlg.Button2.PerformClick()
                                       End Sub)
        End If
        Assert.DoesNotContain(ProgramHost.TakeShown(), Function(s) s.Contains("Sql Query Error"))
        Assert.True(saved)

        Assert.Equal({"Books", "Games"}, TestDatabases.Query(kind, db, "SELECT name FROM categories ORDER BY id"))
        Assert.Equal({"active", "hidden"}, TestDatabases.Query(kind, db, "SELECT state FROM categories ORDER BY id"))
        Assert.Equal({"Atlas", "Chess"}, TestDatabases.Query(kind, db, "SELECT title FROM products ORDER BY id"))
        Assert.Equal({"2"}, TestDatabases.Query(kind, db, "SELECT COUNT(*) FROM products WHERE stock IS NULL"))
        Assert.ThrowsAny(Of Exception)(Function() TestDatabases.Query(kind, db, "SELECT status FROM categories"))
        Assert.ThrowsAny(Of Exception)(Function() TestDatabases.Query(kind, db, "SELECT price FROM products"))
        Dim fields = ProgramHost.OnUi(Function() home.ActiveTables.Where(Function(t) t.Name = "products" Or t.Name = "categories").SelectMany(Function(t) t.Fields.Select(Function(f) t.Name & "." & f.FieldName)).ToList())
        Assert.Contains("categories.state", fields)
        Assert.Contains("products.stock", fields)
        Assert.DoesNotContain("categories.status", fields)
        Assert.DoesNotContain("products.price", fields)
    End Sub

    ''' <summary>Opens the schema editor from the main window and makes the edits in it; returns whether it closed with OK, as its save does.</summary>
    Private Shared Function EditInDialog(home As FormHome, edit As Action(Of FormManageDb)) As Boolean
        InDialog(Of FormManageDb)(Sub() home.BtnManageDB.PerformClick(), edit)
        Return ProgramHost.OnUi(Function() VueRad.My.MyProject.Forms.FormManageDb.DialogResult = DialogResult.OK)
    End Function

    ''' <summary>Types text into a cell of the dialog's field grid, or picks it in a combo cell, as a user does.</summary>
    Private Shared Sub TypeInto(grid As DataGridView, row As Integer, column As String, text As String)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    ''' <summary>
    ''' The schema editor opened a second time in the session: after a Drop Field its grid still has
    ''' its columns, and a field typed into a new row reaches the database.
    ''' </summary>
    <Fact>
    Public Sub SecondOpeningDropsAndAddsFields()
        Dim db = TestDatabases.CreateShop("MYSQL")
        Dim home = Start("MYSQL", db)
        EditInDialog(home, Sub(dlg) dlg.Button1.PerformClick())
        Assert.True(EditInDialog(home, Sub(dlg)
                                           Pick(dlg, "categories")
                                           dlg.ActiveFieldsDataGridView.CurrentCell = dlg.ActiveFieldsDataGridView.Rows(2).Cells(0)
                                           ProgramHost.Answers.Enqueue(DialogResult.Yes)
                                           dlg.ToolStripButton4.PerformClick()
                                           dlg.ToolStripButton3.PerformClick()
                                           TypeInto(dlg.ActiveFieldsDataGridView, 2, "FieldName", "code")
                                           dlg.Button2.PerformClick()
                                       End Sub))
        Assert.Equal({"2"}, TestDatabases.Query("MYSQL", db, "SELECT COUNT(*) FROM categories WHERE code IS NULL"))
        Assert.ThrowsAny(Of Exception)(Function() TestDatabases.Query("MYSQL", db, "SELECT status FROM categories"))
    End Sub

    ''' <summary>
    ''' products.title made the PRIMARY key in the grid, once id's AutoInc check box is clicked off:
    ''' id stays with its values, title becomes the table's key, and the save shows no message (its
    ''' sync leaves the decimal(10,2) price as it is). Opened again, the editor shows the new key,
    ''' and a second save (a rename, which rebuilds a SQLite table) keeps it.
    ''' </summary>
    <Theory>
    <InlineData("MYSQL")>
    <InlineData("SQLITE")>
    Public Sub PrimaryKeyChangeKeepsOtherColumns(kind As String)
        Dim db = TestDatabases.CreateShop(kind)
        Dim home = Start(kind, db)
        Assert.True(EditInDialog(home, Sub(dlg)
                                           Pick(dlg, "products")
                                           Dim grid = dlg.ActiveFieldsDataGridView
                                           grid.CurrentCell = grid.Rows(0).Cells("AutoIncrement")
                                           GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, 0)})
                                           TypeInto(grid, 1, "KeyType", "PRIMARY")
                                           dlg.Button2.PerformClick()
                                       End Sub))
        Assert.DoesNotContain(ProgramHost.TakeShown(), Function(s) s.StartsWith("MessageBoxForm"))
        Assert.Equal({"1", "2"}, TestDatabases.Query(kind, db, "SELECT id FROM products ORDER BY id"))
        Assert.True(EditInDialog(home, Sub(dlg)
                                           Dim grid = dlg.ActiveFieldsDataGridView
                                           Pick(dlg, "products")
                                           Assert.Equal({"", "PRIMARY"}, {grid.Rows(0).Cells("KeyType").Value, grid.Rows(1).Cells("KeyType").Value})
                                           Assert.Equal(False, grid.Rows(0).Cells("AutoIncrement").Value)
                                           TypeInto(grid, 2, "FieldName", "cost")
                                           dlg.Button2.PerformClick()
                                       End Sub))
        Assert.Equal({"title"}, ProgramHost.OnUi(Function() home.ActiveTables.First(Function(t) t.Name = "products").Fields.Where(Function(f) f.PrimaryKey).Select(Function(f) f.FieldName).ToArray()))
    End Sub

    ''' <summary>
    ''' The Table Name box on the editor's tool strip is as wide as the designer makes it and shows the
    ''' picked table; categories typed over with goods there, left, typed over with wares, left and
    ''' saved, is renamed to wares with its rows.
    ''' </summary>
    <Fact>
    Public Sub TableNameBoxRenamesTable()
        Dim db = TestDatabases.CreateShop("SQLITE")
        Dim home = Start("SQLITE", db)
        Assert.True(EditInDialog(home, Sub(dlg)
                                           Pick(dlg, "categories")
                                           Dim box = dlg.DBnameTextbox.TextBox
                                           Assert.Equal(200, box.Width)
                                           Assert.Equal("categories", box.Text)
                                           box.Focus()
                                           box.Text = "goods"
                                           dlg.TreeViewComponents.Focus()
                                           box.Focus()
                                           box.Text = "wares"
                                           dlg.TreeViewComponents.Focus()
                                           dlg.Button2.PerformClick()
                                       End Sub))
        Assert.Equal({"Books", "Games"}, TestDatabases.Query("SQLITE", db, "SELECT name FROM wares ORDER BY id"))
    End Sub

    ''' <summary>
    ''' price dropped after a click on its name cell, which opens the cell's editor: the field
    ''' below keeps its name and type, and no other field changes.
    ''' </summary>
    <Fact>
    Public Sub DropAfterCellClickKeepsOtherFields()
        Dim db = TestDatabases.CreateShop("MYSQL")
        Dim home = Start("MYSQL", db)
        EditInDialog(home, Sub(dlg)
                               Pick(dlg, "products")
                               dlg.ActiveFieldsDataGridView.CurrentCell = dlg.ActiveFieldsDataGridView.Rows(2).Cells("FieldName")
                               ProgramHost.Answers.Enqueue(DialogResult.Yes)
                               dlg.ToolStripButton4.PerformClick()
                               dlg.Button2.PerformClick()
                           End Sub)
        Assert.Equal({"id int(11)", "title varchar(150)", "category_id int(11)"}, TestDatabases.Query("MYSQL", db, "SELECT CONCAT(column_name, ' ', column_type) FROM information_schema.columns WHERE table_schema = DATABASE() AND table_name = 'products' ORDER BY ordinal_position"))
    End Sub

    ''' <summary>
    ''' A new project on a database with no tables opens the schema editor: a new table's name
    ''' field, its Null check box clicked off, is NOT NULL in the database, and so is an INDEX
    ''' field whose Null check box is clicked on.
    ''' </summary>
    <Theory>
    <InlineData("MYSQL")>
    <InlineData("POSTGRE")>
    Public Sub NewNotNullFieldIsNotNull(kind As String)
        Dim db = TestDatabases.CreateShop(kind)
        TestDatabases.Query(kind, db, "DROP VIEW product_list; DROP TABLE products; DROP TABLE categories")
        ProgramHost.NewProject(kind, db, manageDb:=Sub(dlg)
                                                       Dim grid = dlg.ActiveFieldsDataGridView
                                                       dlg.ToolStripButton3.PerformClick()
                                                       dlg.ToolStripButton1.PerformClick()
                                                       TypeInto(grid, 1, "FieldName", "name")
                                                       grid.CurrentCell = grid.Rows(1).Cells("Null")
                                                       GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, 1)})
                                                       dlg.ToolStripButton3.PerformClick()
                                                       TypeInto(grid, 2, "FieldName", "code")
                                                       TypeInto(grid, 2, "KeyType", "INDEX")
                                                       grid.CurrentCell = grid.Rows(2).Cells("Null")
                                                       GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, 2)})
                                                       dlg.Button2.PerformClick()
                                                   End Sub)
        Assert.Contains("null", Assert.ThrowsAny(Of Exception)(Function() TestDatabases.Query(kind, db, "INSERT INTO Table1 (name, code) VALUES (NULL, 'a')")).Message.ToLower())
        Assert.Contains("null", Assert.ThrowsAny(Of Exception)(Function() TestDatabases.Query(kind, db, "INSERT INTO Table1 (name, code) VALUES ('a', NULL)")).Message.ToLower())
    End Sub

    ''' <summary>
    ''' On SQLite, two new tables in the schema editor of a new project, each with a UNIQUE code
    ''' field: each table keeps its own unique index.
    ''' </summary>
    <Fact>
    Public Sub UniqueFieldsOfTwoSqliteTablesStayUnique()
        Dim db = TestDatabases.CreateShop("SQLITE")
        TestDatabases.Query("SQLITE", db, "DROP VIEW product_list; DROP TABLE products; DROP TABLE categories")
        ProgramHost.NewProject("SQLITE", db, manageDb:=Sub(dlg)
                                                           For Each t In {1, 2}
                                                               dlg.ToolStripButton1.PerformClick()
                                                               TypeInto(dlg.ActiveFieldsDataGridView, 1, "FieldName", "code")
                                                               TypeInto(dlg.ActiveFieldsDataGridView, 1, "KeyType", "UNIQUE")
                                                           Next
                                                           dlg.Button2.PerformClick()
                                                       End Sub)
        For Each t In {"Table1", "Table2"}
            TestDatabases.Query("SQLITE", db, "INSERT INTO " & t & " (code) VALUES ('a')")
            Assert.ThrowsAny(Of Exception)(Function() TestDatabases.Query("SQLITE", db, "INSERT INTO " & t & " (code) VALUES ('a')"))
        Next
    End Sub

    ''' <summary>
    ''' In the database tree, with products.title selected, products.price right-clicked and Set As
    ''' Primary Key chosen in the menu that opens: price is then the table's one key field.
    ''' </summary>
    <Fact>
    Public Sub SetAsPrimaryKeyMarksTheRightClickedFieldOnly()
        Dim home = Start("SQLITE", TestDatabases.CreateShop("SQLITE"))
        Dim keys = ProgramHost.OnUi(Function()
                                        Dim tree = home.DatabaseTreeView
                                        Dim products = tree.Nodes("tables").Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "products")
                                        products.Expand()
                                        tree.SelectedNode = products.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "title")
                                        Dim price = products.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "price")
                                        Dim press As New MouseEventArgs(MouseButtons.Right, 1, price.Bounds.X + 2, price.Bounds.Y + 2, 0)
                                        GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tree, {press})
                                        GetType(ToolStripDropDown).GetMethod("OnOpening", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(home.DBTreeViewContextMenu, {New ComponentModel.CancelEventArgs()})
                                        GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tree, {New TreeNodeMouseClickEventArgs(price, MouseButtons.Right, 1, press.X, press.Y)})
                                        home.SetAsPrimaryKeyToolStripMenuItem.PerformClick()
                                        Return home.ActiveTables.First(Function(t) t.Name = "products").Fields.Where(Function(f) f.PrimaryKey).Select(Function(f) f.FieldName).ToArray()
                                    End Function)
        Assert.Equal({"price"}, keys)
    End Sub

    ''' <summary>products.price, a decimal(10,2), renamed in the grid keeps its cents; its type then set to INT gives an int(11).</summary>
    <Fact>
    Public Sub DecimalRenameKeepsScale()
        Dim db = TestDatabases.CreateShop("MYSQL")
        Dim home = Start("MYSQL", db)
        Assert.True(EditInDialog(home, Sub(dlg)
                                           Pick(dlg, "products")
                                           TypeInto(dlg.ActiveFieldsDataGridView, 2, "FieldName", "cost")
                                           dlg.Button2.PerformClick()
                                       End Sub))
        Assert.Equal({"12.50", "20.00"}, TestDatabases.Query("MYSQL", db, "SELECT cost FROM products ORDER BY id"))
        Assert.True(EditInDialog(home, Sub(dlg)
                                           Pick(dlg, "products")
                                           TypeInto(dlg.ActiveFieldsDataGridView, dlg.Acttable.Fields.FindIndex(Function(f) f.FieldName = "cost"), "FieldType", "INT")
                                           dlg.Button2.PerformClick()
                                       End Sub))
        Assert.Equal({"int(11)"}, TestDatabases.Query("MYSQL", db, "SELECT column_type FROM information_schema.columns WHERE table_schema = DATABASE() AND table_name = 'products' AND column_name = 'cost'"))
    End Sub

    ''' <summary>
    ''' A new project on the shop: a SQLite file is used where it is (the copy prompt answered No)
    ''' and a project already open is let go (its prompt answered Yes).
    ''' </summary>
    Private Shared Function Start(kind As String, db As String) As FormHome
        Dim home = ProgramHost.NewProject(kind, db)
        ProgramHost.TakeShown()
        Return home
    End Function

    ''' <summary>The edits a user makes in the dialog: through its buttons, or on the copy itself where there is no dialog.</summary>
    Private Shared Sub EditShop(dlg As FormManageDb, pick As Func(Of String, DBTable), viaButtons As Boolean)
        Dim categories = pick("categories")
        categories.Fields.First(Function(f) f.FieldName = "status").FieldName = "state"
        Dim products = pick("products")
        If viaButtons Then dlg.ToolStripButton3.PerformClick() Else products.Fields.Add(New TableField("", "Varchar", products, "", "", ""))
        products.Fields.Last().FieldName = "stock"
        products.Fields.Last().FieldType = "INT"
        Dim price = products.Fields.First(Function(f) f.FieldName = "price")
        If viaButtons Then
            dlg.ActiveFieldsDataGridView.Rows(products.Fields.IndexOf(price)).Selected = True
            ProgramHost.Answers.Enqueue(DialogResult.Yes)
            dlg.ToolStripButton4.PerformClick()
        Else
            products.Fields.Remove(price)
        End If
    End Sub

    ''' <summary>Clicks the table's node in the dialog's tree, as a user does; returns the table the dialog then edits.</summary>
    Private Shared Function Pick(dlg As FormManageDb, name As String) As DBTable
        Dim node = dlg.TreeViewComponents.Nodes("Tables").Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = name)
        GetType(TreeView).GetMethod("OnNodeMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dlg.TreeViewComponents, {New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
        Return dlg.Acttable
    End Function

    ''' <summary>
    ''' A project whose server password no longer matches, or whose SQLite file has gone: the sync
    ''' shows the connect error, returns False, keeps the project's tables and creates no file.
    ''' </summary>
    <Theory>
    <InlineData("MYSQL")>
    <InlineData("SQLITE")>
    Public Sub SyncFailsOnWrongPasswordOrMissingFile(kind As String)
        Dim db = TestDatabases.CreateShop(kind)
        Dim home = Start(kind, db)
        Dim synced = ProgramHost.OnUi(Function()
                                          If kind = "SQLITE" Then
                                              File.Delete(db)
                                          Else
                                              home.SystemConfig.ConnectionString = Regex.Replace(home.SystemConfig.ConnectionString, "Password=[^;]*", "Password=wrong")
                                          End If
                                          Return home.SyncDataBase()
                                      End Function)
        Assert.False(synced)
        Assert.Contains(ProgramHost.TakeShown(), Function(s) s.Contains("Could Not Load Database"))
        If kind = "SQLITE" Then Assert.False(File.Exists(db))
        Assert.True(ProgramHost.OnUi(Function() home.ActiveTables.Exists(Function(t) t.Name = "products")))
    End Sub
End Class
