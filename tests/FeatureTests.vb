Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports Newtonsoft.Json.Linq

''' <summary>
''' The features set in the program's own dialogs (login and roles, dashboards, CSV import, menu,
''' languages), published through its publish path and tried on the site served by php -S.
''' </summary>
<Collection("Program")>
Public Class FeatureTests
    Private Const Users As String = "CREATE TABLE users (id INT AUTO_INCREMENT PRIMARY KEY, username VARCHAR(50) NOT NULL, email VARCHAR(100) NOT NULL, password VARCHAR(255), role VARCHAR(30))"

    ''' <summary>A new MariaDB shop project in a new folder (with a users table when asked); a project already open is let go.</summary>
    Private Shared Function Start(ByRef dir As String, Optional withUsers As Boolean = False) As String
        Dim db = TestDatabases.CreateShop("MYSQL")
        If withUsers Then TestDatabases.Query("MYSQL", db, Users)
        dir = Path.Combine(Path.GetTempPath(), "vr-feature-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        ProgramHost.NewProject("MYSQL", db, dir)
        ProgramHost.TakeShown()
        Return db
    End Function

    ''' <summary>
    ''' Login on the users table through FormConfigureRegistrationLogin (its table and fields picked
    ''' in its combo boxes, then OK), which adds the account pages and the login columns; then the
    ''' role field through FormManagePermissions, where the User role loses each page in denied
    ''' ("table/page") by its check box.
    ''' </summary>
    Private Shared Sub ConfigureLogin(home As FormHome, db As String, ParamArray denied As String())
        InDialog(Of FormConfigureRegistrationLogin)(Sub() home.ToolStripButton7.PerformClick(),
                                                    Sub(d)
                                                        d.txttable.SelectedItem = "users"
                                                        d.txtusername.SelectedItem = "username"
                                                        d.txtpassword.SelectedItem = "password"
                                                        d.txtemail.SelectedItem = "email"
                                                        d.txtuserid.SelectedItem = "id"
                                                        d.Button1.PerformClick()
                                                    End Sub)
        Assert.True(ProgramHost.OnUi(Function() home.LoginRegistrationConfig.isConfigured))
        Assert.Equal({"AccountEdit", "AccountView", "UserRegister"}, ProgramHost.OnUi(Function() home.ActiveTables.First(Function(t) t.Name = "users").ActionPages.Select(Function(p) p.Name).ToList().GetRange(2, 3)))
        Assert.Equal({"id", "username", "email", "password", "role", "login_session_key", "email_status", "password_reset_key"}, TestDatabases.Query("MYSQL", db, "SHOW COLUMNS FROM users"))
        InDialog(Of FormManagePermissions)(Sub() home.ToolStripButton9.PerformClick(),
                                           Sub(d)
                                               d.ComboBoxRoleField.SelectedItem = "role"
                                               d.ListBoxRoles.SelectedItem = "User"
                                               For Each row As DataGridViewRow In d.PermissionsGridView.Rows
                                                   Dim p = CType(row.DataBoundItem, TablePermissions)
                                                   If denied.Contains((p.PageName & "/" & p.PageAction).ToLower) Then
                                                       d.PermissionsGridView.CurrentCell = row.Cells(d.ColumnAllowed.Index)
                                                       row.Cells(d.ColumnAllowed.Index).Value = False
                                                       d.PermissionsGridView.EndEdit()
                                                   End If
                                               Next
                                               d.ButtonOk.PerformClick()
                                           End Sub)
        Assert.Equal("role", ProgramHost.OnUi(Function() home.LoginRegistrationConfig.RoleField))
    End Sub



    ''' <summary>
    ''' Login with a role field; the User role loses the categories list in FormManagePermissions.
    ''' The generated access rules hold that; on the site a registered user logs in and is refused
    ''' the categories list but given the products list; logged out, a list needs login.
    ''' </summary>
    <Fact>
    Public Sub RegisteredUserIsRefusedPagesOutsideRole()
        Dim dir As String = Nothing
        Dim db = Start(dir, True)
        Dim home = ProgramHost.Home()
        ConfigureLogin(home, db, "categories/list")
        Publish(home)
        Dim access = ProgramHost.OnUi(Function() home.ResourceAccessLevelCode).Replace(vbCr, "").Replace(vbLf, "")
        Assert.Contains("'administrator' => array('categories' => array('list','view','add','edit','delete')", access)
        Assert.Contains("'user' => array('categories' => array('view','add','edit','delete'),'product_list' => array('list','view'),'products' => array('list',", access)
        Assert.Contains("$userRoleField = 'role'", access)
        Using site As New PublishedSite(dir)
            Assert.Equal(401, site.Send("GET", "products/list").Status)
            site.RegisterAndLogin("bob")
            Assert.Equal(403, site.Send("GET", "categories/list").Status)
            Assert.Equal(200, site.Send("GET", "categories/view/1").Status)
            Assert.Equal(2, CInt(site.Json(site.Send("GET", "products/list"))("total_records")))
            site.Send("GET", "index/logout")
            Assert.Equal(401, site.Send("GET", "products/list").Status)
        End Using
    End Sub

    ''' <summary>Double-clicks the palette node (root's child of that text) with the chosen page's first column as target; returns the component added.</summary>
    Private Shared Function AddFromPalette(home As FormHome, root As String, node As String) As Object
        home.TreeViewPageComponents.SelectedNode = home.TreeViewPageComponents.Nodes(0).Nodes(0)
        home.TreeViewComponents.SelectedNode = home.TreeViewComponents.Nodes(root).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = node)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(home.TreeViewComponents, {EventArgs.Empty})
        Return ProgramHost.AllNodes(home.TreeViewPageComponents.Nodes).Select(Function(n) TryCast(n.Tag, DashboardComponents)).Last(Function(c) c IsNot Nothing).Component
    End Function

    ''' <summary>
    ''' A dashboard page for the User role added through BtnAddDashboard, with a record count of
    ''' products and a bar chart whose two datasets are made in FormConfigureChart. On the site a
    ''' registered user's home page holds both; their endpoints answer what the SQL gives.
    ''' </summary>
    <Fact>
    Public Sub DashboardShowsRecordCountAndTwoDatasetChart()
        Dim dir As String = Nothing
        Dim db = Start(dir, True)
        Dim home = ProgramHost.Home()
        ConfigureLogin(home, db)
        InDialog(Of FormManageDashboards)(Sub() home.BtnAddDashboard.PerformClick(),
                                          Sub(d)
                                              d.ComboBoxName.Text = "User"
                                              d.CheckedListBoxRoles.SetItemChecked(d.CheckedListBoxRoles.Items.IndexOf("User"), True)
                                              d.ButtonOk.PerformClick()
                                          End Sub)
        Dim counts = "SELECT categories.name AS label, COUNT(products.id) AS value FROM categories LEFT JOIN products ON products.category_id = categories.id GROUP BY categories.name ORDER BY categories.name"
        Dim sums = "SELECT categories.name AS label, COALESCE(SUM(products.price), 0) AS value FROM categories LEFT JOIN products ON products.category_id = categories.id GROUP BY categories.name ORDER BY categories.name"
        Dim chart = ProgramHost.OnUi(Function()
                                         Assert.Equal("User", home.PageCombobox.Text)
                                         Assert.IsType(Of RecordCountComponent)(AddFromPalette(home, "recordcounts", "products"))
                                         Return CType(AddFromPalette(home, "charts", "Bar Chart"), ChartComponent)
                                     End Function)
        ' The chart's datasets are edited as its DataSet property's editor (ChartDataSetEditor) edits them.
        InDialog(Of FormConfigureChart)(Sub()
                                            chart.Title = "Stock"
                                            chart.LabelField = "label"
                                            chart.ValueField = "value"
                                            Dim dlg As New FormConfigureChart With {.Datasets = chart.DataSet}
                                            If dlg.ShowDialog() = DialogResult.OK Then chart.DataSet = dlg.Datasets
                                        End Sub,
                                        Sub(d)
                                            d.ButtonAdd.PerformClick()
                                            CType(d.DatasetPropertyGrid.SelectedObject, ChartDataset).SqlQuery = counts
                                            d.ButtonAdd.PerformClick()
                                            CType(d.DatasetPropertyGrid.SelectedObject, ChartDataset).SqlQuery = sums
                                            d.ButtonOk.PerformClick()
                                        End Sub)
        Assert.Equal(2, chart.DataSet.Count)
        Publish(home)
        Using site As New PublishedSite(dir)
            site.RegisterAndLogin("ann")
            Dim page = site.Send("GET", "").Text
            Assert.Contains("name=""getcount_products""", page)
            Assert.Contains("datapath=""components/Bar_Chart_Stock""", page)
            Assert.Equal(CInt(TestDatabases.Query("MYSQL", db, "SELECT COUNT(*) FROM products")(0)), CInt(site.Json(site.Send("GET", "components/getcount_products"))("value")))
            Dim data = site.Json(site.Send("GET", "components/bar_chart_stock"))
            Assert.Equal(TestDatabases.Query("MYSQL", db, "SELECT label FROM (" & counts & ") t"), data("labels").Select(Function(v) CStr(v)).ToList())
            Assert.Equal(TestDatabases.Query("MYSQL", db, "SELECT value FROM (" & counts & ") t"), data("datasets")(0).Select(Function(v) CStr(v)).ToList())
            Assert.Equal(TestDatabases.Query("MYSQL", db, "SELECT value FROM (" & sums & ") t"), data("datasets")(1).Select(Function(v) CStr(v)).ToList())
        End Using
    End Sub

    ''' <summary>A dashboard page removed with Remove Page (answered Yes) leaves the page list; the designer shows the Home page, with no error.</summary>
    <Fact>
    Public Sub RemovedDashboardPageLeavesPageList()
        Dim dir As String = Nothing
        Start(dir)
        Dim home = ProgramHost.Home()
        InDialog(Of FormManageDashboards)(Sub() home.BtnAddDashboard.PerformClick(),
                                          Sub(d)
                                              d.ComboBoxName.Text = "Sales"
                                              d.ButtonOk.PerformClick()
                                          End Sub)
        ProgramHost.TakeShown()
        ProgramHost.Answers.Enqueue(DialogResult.Yes)
        ProgramHost.OnUi(Sub()
                             Assert.Equal("Sales", home.PageCombobox.Text)
                             home.BtnRemoveDashboard.PerformClick()
                             Assert.DoesNotContain("Sales", home.PageCombobox.Items.Cast(Of String)().ToList())
                             Assert.Equal("Home", home.ActiveEditingPage)
                             Assert.Equal("Home Components", home.LabelCurrentPageComponent.Text)
                         End Sub)
        Assert.StartsWith("MessageBoxForm: Remove Page", Assert.Single(ProgramHost.TakeShown()))
    End Sub

    ''' <summary>
    ''' CSV import switched on for the categories list (JSON off) and off for the products list: a
    ''' CSV file with a header row adds its rows; another file type, or a list without import, is refused.
    ''' </summary>
    <Fact>
    Public Sub ListPageImportsCsvRows()
        Dim dir As String = Nothing
        Dim db = Start(dir)
        Dim home = ProgramHost.Home()
        ProgramHost.OnUi(Sub()
                             For Each t In home.ActiveTables.Where(Function(x) x.Name = "categories" Or x.Name = "products")
                                 Dim import = t.ActionPages.First(Function(p) p.Name.ToLower = "list").ListPageProperty.TableTemplateOptions.ImportCSVData
                                 import.Enabled = t.Name = "categories"
                                 import.JsonEnabled = False
                             Next
                         End Sub)
        Publish(home)
        Dim csv = "name,status" & vbCrLf & "Puzzles,active" & vbCrLf & """Cards, Dice"",hidden" & vbCrLf
        Using site As New PublishedSite(dir)
            Dim answer = site.Json(site.Upload("categories/import_data", "new.csv", csv))
            Assert.True(CBool(answer("success")))
            Assert.Equal(2, CInt(answer("imported")))
            Assert.Equal(400, site.Upload("categories/import_data", "new.txt", csv).Status)
            Assert.Equal(400, site.Upload("categories/import_data", "new.json", "[{""name"":""Kites""}]").Status)
            Assert.NotEqual(200, site.Upload("products/import_data", "new.csv", "title" & vbCrLf & "Kite" & vbCrLf).Status)
        End Using
        Assert.Equal({"Books", "Games", "Puzzles", "Cards, Dice"}, TestDatabases.Query("MYSQL", db, "SELECT name FROM categories ORDER BY id"))
        Assert.Equal({"hidden"}, TestDatabases.Query("MYSQL", db, "SELECT status FROM categories WHERE name = 'Cards, Dice'"))
        Assert.Equal({"2"}, TestDatabases.Query("MYSQL", db, "SELECT COUNT(*) FROM products"))
    End Sub

    ''' <summary>The menu on the home page links every table that gets pages, and not one left out.</summary>
    <Fact>
    Public Sub MenuLinksGeneratedTablesOnly()
        Dim dir As String = Nothing
        Start(dir)
        Dim home = ProgramHost.Home()
        ProgramHost.OnUi(Sub() home.ActiveTables.First(Function(t) t.Name = "categories").GeneratePage = False)
        Publish(home)
        Using site As New PublishedSite(dir)
            Dim page = site.Send("GET", "").Text
            Assert.Contains("href=""#/products""", page)
            Assert.Contains("href=""#/product_list""", page)
            Assert.DoesNotContain("href=""#/categories""", page)
        End Using
    End Sub

    ''' <summary>
    ''' Two menu items selected in turn in FormMenuConfiguration and the second relabelled there:
    ''' only the second takes the new label. The first, dropped onto itself before, stays as it was.
    ''' </summary>
    <Fact>
    Public Sub MenuLabelEditReachesOnlyTheChosenItem()
        Dim dir As String = Nothing
        Start(dir)
        Dim home = ProgramHost.Home()
        InDialog(Of FormMenuConfiguration)(Sub() home.ToolStripButton10.PerformClick(),
                                           Sub(d)
                                               Dim items = d.MenuTreeView.Nodes(0).Nodes.Cast(Of TreeNode)()
                                               Dim categories = items.First(Function(n) n.Text = "Categories")
                                               Dim onto = d.MenuTreeView.PointToScreen(New Drawing.Point(categories.Bounds.X + 2, categories.Bounds.Y + 2))
                                               GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(d.MenuTreeView, {New DragEventArgs(New DataObject(categories), 0, onto.X, onto.Y, DragDropEffects.Move, DragDropEffects.Move)})
                                               d.MenuTreeView.SelectedNode = items.First(Function(n) n.Text = "Categories")
                                               d.MenuTreeView.SelectedNode = items.First(Function(n) n.Text = "Products")
                                               d.Txtlabel.Text = "Goods"
                                               d.Button1.PerformClick()
                                           End Sub)
        Assert.Equal({"Home", "Categories", "Product List", "Goods"}, ProgramHost.OnUi(Function() home.ProjectMenuCollection(0).MenuList.Select(Function(m) m.label).ToList()))
    End Sub

    ''' <summary>
    ''' Multi-language switched on in FormMultiLanguageSupport, with French (shipped in Locale.xml):
    ''' publish writes its phrases to languages/french.ini, and choosing French on the site shows them.
    ''' </summary>
    <Fact>
    Public Sub ChosenLanguageShowsItsPhrases()
        Dim dir As String = Nothing
        Start(dir)
        Dim home = ProgramHost.Home()
        InDialog(Of FormMultiLanguageSupport)(Sub() home.ToolStripButton15.PerformClick(),
                                              Sub(d)
                                                  Assert.Contains("French", d.ListBoxLanguages.Items.Cast(Of String)())
                                                  d.CheckBoxEnableMultiLanguage.Checked = True
                                                  d.ButtonOk.PerformClick()
                                              End Sub)
        Assert.True(ProgramHost.OnUi(Function() home.SystemConfig.EnableMultiLanguage))
        Publish(home)
        Assert.Contains("txt_search = ""Rechercher""", File.ReadAllText(Path.Combine(dir, "languages", "french.ini")))
        Assert.Contains("txt_search = ""Search""", File.ReadAllText(Path.Combine(dir, "languages", "english.ini")))
        Using site As New PublishedSite(dir)
            Dim before = site.Send("GET", "").Text
            Assert.Contains("placeholder=""Search""", before)
            Assert.DoesNotContain("Rechercher", before)
            Assert.True(CBool(site.Json(site.Send("GET", "index/setlanguage/french"))("success")))
            Assert.Contains("placeholder=""Rechercher""", site.Send("GET", "").Text)
        End Using
    End Sub
End Class
