Imports System.ComponentModel

''' <summary>
''' The main window's page designer: the database tree and palette of a new project, choosing a
''' page, adding components from the palette, and the lists the page's property grid offers.
''' </summary>
<Collection("Program")>
Public Class DesignerTests
    ''' <summary>A new project on a fresh SQLite shop; a project already loaded is let go (the program asks first).</summary>
    Private Shared Function NewShopProject() As VueRad.FormHome
        ' Each test starts from its own project on a freshly made SQLite shop database.
        ' ProgramHost.Answers must be empty once NewProject returns. TakeShown then discards what
        ' was shown while the project opened, so a later TakeShown holds only the windows that the
        ' test's own steps showed.
        Dim home = ProgramHost.NewProject("SQLITE", TestDatabases.CreateShop("SQLITE"))
        Assert.True(ProgramHost.Answers.IsEmpty)
        ProgramHost.TakeShown()
        Return home
    End Function

    ''' <summary>
    ''' Returns node texts in tree order. Assert.Equal compares arrays element by element, so the
    ''' tests check order as well as content.
    ''' </summary>
    Private Shared Function Texts(nodes As TreeNodeCollection) As String()
        Return nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function

    ''' <summary>The page tree's component nodes of the given kind.</summary>
    Private Shared Function CompNodes(home As VueRad.FormHome, compType As String) As List(Of TreeNode)
        ' AllNodes reaches nodes at every depth. Only nodes whose Tag is a DashboardComponents of
        ' the given CompType are kept, so nodes tagged with other types, such as the sections'
        ' PageSectionsComponents, never match.
        Return ProgramHost.AllNodes(home.TreeViewPageComponents.Nodes).Where(Function(n) TypeOf n.Tag Is VueRad.DashboardComponents AndAlso CType(n.Tag, VueRad.DashboardComponents).CompType = compType).ToList()
    End Function

    ''' <summary>Chooses the page, picks the first column of its first row as the target, then double-clicks the palette node (a root's descendant by name or text).</summary>
    Private Shared Sub AddFromPalette(home As VueRad.FormHome, page As String, root As String, node As String)
        ' The page is chosen first because choosing it loads the page tree. Only after that does
        ' Nodes(0).Nodes(0), the first section's first column, exist to serve as the target.
        home.PageCombobox.SelectedItem = page
        home.TreeViewPageComponents.SelectedNode = home.TreeViewPageComponents.Nodes(0).Nodes(0)
        ' First throws when no node under the root matches, which fails the test instead of
        ' silently adding nothing.
        home.TreeViewComponents.SelectedNode = ProgramHost.AllNodes(home.TreeViewComponents.Nodes(root).Nodes).First(Function(n) n.Name = node OrElse n.Text = node)
        ' OnDoubleClick is Protected on Control, so reflection calls it on the palette tree. It
        ' raises DoubleClick as a user's double-click would, with the target and the palette node
        ' already selected.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(home.TreeViewComponents, {EventArgs.Empty})
    End Sub

    ''' <summary>The drop-down values the property grid offers for the selected object's property (Nothing when the grid hides it).</summary>
    Private Shared Function GridValues(home As VueRad.FormHome, prop As String) As String()
        ' Filtering on BrowsableAttribute.Yes leaves out the properties the grid hides. Their
        ' lookup then gives Nothing, and the helper returns Nothing instead of throwing.
        Dim p = TypeDescriptor.GetProperties(home.PageComponentPropertyGrid.SelectedObject, {BrowsableAttribute.Yes})(prop)
        If p Is Nothing Then Return Nothing
        ' The converter is asked with no context, and each value is turned into a string, so the
        ' assertions compare values by text.
        Return p.Converter.GetStandardValues(Nothing).Cast(Of Object)().Select(Function(v) Convert.ToString(v)).ToArray()
    End Function

    <Fact>
    Public Sub NewProjectFillsDatabaseTreeAndPalette()
        Dim home = NewShopProject()
        ProgramHost.OnUi(Sub()
                             Dim dbTree = home.DatabaseTreeView.Nodes
                             ' The shop database holds two tables and one view. The tree keeps
                             ' them in separate groups, found by node name, and the custom views
                             ' group starts empty.
                             Assert.Equal({"categories", "products"}, Texts(dbTree("tables").Nodes))
                             Assert.Equal({"product_list"}, Texts(dbTree("views").Nodes))
                             Assert.Empty(dbTree("customviews").Nodes)

                             Dim palette = home.TreeViewComponents.Nodes
                             ' The palette's root nodes are compared by Name, in order.
                             Assert.Equal({"layout", "customview", "recordcounts", "charts", "pagecomponent", "menu", "GoogleMap", "pages"}, palette.Cast(Of TreeNode)().Select(Function(n) n.Name).ToArray())
                             ' Record counts list tables and views together, here in alphabetical
                             ' order.
                             Assert.Equal({"categories", "product_list", "products"}, Texts(palette("recordcounts").Nodes))
                             ' The chart palette shows the same entries as ChartTypeList, in the
                             ' same order.
                             Assert.Equal(home.ChartTypeList, Texts(palette("charts").Nodes))
                             ' Each table gets four generated pages under pages, in the order
                             ' List, View, Add, Edit, and these are also offered in the page combo
                             ' box.
                             Assert.Equal({"products/List", "products/View", "products/Add", "products/Edit"}, Texts(palette("pages").Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "products").Nodes))
                             Assert.Contains("products/View", home.PageCombobox.Items.Cast(Of String)().ToList())
                         End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingPageLoadsItsComponents()
        Dim home = NewShopProject()
        ProgramHost.OnUi(Sub()
                             ' Setting SelectedItem alone loads the page. Assert.Same checks
                             ' identity: the MainPage node's Tag is the object itself at the
                             ' design page's second section, first column, first component.
                             home.PageCombobox.SelectedItem = "products/View"
                             Assert.Single(CompNodes(home, "MainPage"))
                             Assert.Same(home.GetCurrentDesignPage().ViewComponents(1).Components(0).Components(0), CompNodes(home, "MainPage")(0).Tag)
                             Assert.Equal("Products-View Components", home.LabelCurrentPageComponent.Text)

                             ' Home has a Header but no MainPage, and ActiveEditingPage follows
                             ' the combo box.
                             home.PageCombobox.SelectedItem = "Home"
                             Assert.Empty(CompNodes(home, "MainPage"))
                             Assert.Single(CompNodes(home, "Header"))
                             Assert.Equal("Home", home.ActiveEditingPage)
                         End Sub)
        ' Switching pages must not show any window.
        Assert.Empty(ProgramHost.TakeShown())
    End Sub

    ''' <summary>
    ''' Each row gives a palette root, a node under it, and the CompType the added component must
    ''' have.
    ''' </summary>
    <Theory>
    <InlineData("customview", "customhtml", "CustomView")>
    <InlineData("recordcounts", "categories", "RecordCount")>
    <InlineData("charts", "Bar Chart", "Chart")>
    <InlineData("pages", "categories/View", "SubPage")>
    Public Sub DoubleClickOnPaletteNodeAddsComponentToPage(root As String, node As String, compType As String)
        Dim home = NewShopProject()
        ProgramHost.OnUi(Sub()
                             AddFromPalette(home, "products/View", root, node)
                             Dim added = CompNodes(home, compType)
                             Assert.Single(added)
                             ' The new node hangs under the target column's node, and its Tag is
                             ' the same object that now sits in that column's Components.
                             Assert.Same(home.GetCurrentDesignPage().ViewComponents(0).Components(0), added(0).Parent.Tag)
                             Assert.Contains(added(0).Tag, home.GetCurrentDesignPage().ViewComponents(0).Components(0).Components.Cast(Of Object)())
                         End Sub)
        Assert.Empty(ProgramHost.TakeShown())
    End Sub

    ''' <summary>A map double-clicked in the palette joins the Home page's first column and is on the published home page.</summary>
    <Fact>
    Public Sub MapFromPaletteIsOnPublishedPage()
        Dim home = NewShopProject()
        ProgramHost.OnUi(Sub()
                             ' On Home the target is the first column of the first PageSection,
                             ' which is where the map must land.
                             AddFromPalette(home, "Home", "GoogleMap", "googlemap")
                             Dim map = CompNodes(home, "GoogleMap").Single()
                             Assert.Contains(map.Tag, home.DashboardPages.Single(Function(p) p.Name = "Home").PageSection(0).Components(0).Components.Cast(Of Object)())
                         End Sub)
        Assert.Empty(ProgramHost.TakeShown())
        ' Publishing runs outside OnUi. ProjectDir is read on the UI thread, and its trailing
        ' backslash is trimmed before PublishedSite opens the folder.
        Publishing.Publish(home)
        Using site As New PublishedSite(ProgramHost.OnUi(Function() home.ProjectDir.TrimEnd("\"c)))
            ' A GET of the empty path returns the home page, whose markup must carry the map's
            ' element with ref googlemap.
            Assert.Contains("<app-map ref=""googlemap""", site.Send("GET", "").Text)
        End Using
    End Sub

    <Theory>
    <InlineData("products/View", "pagecomponent", "selectfield", "Component Not supported on the Page")>
    <InlineData("Home", "pagecomponent", "searchfield", "VueRad")>
    <InlineData("products/View", "pages", "products/View", "Redundancy Check")>
    Public Sub PaletteRefusesComponentThePageCannotHold(page As String, root As String, node As String, title As String)
        Dim home = NewShopProject()
        ' The count covers the page tree's nodes at every depth after the page is chosen, so any
        ' node added by the refused double-click would raise it.
        Dim before = ProgramHost.OnUi(Function()
                                          home.PageCombobox.SelectedItem = page
                                          Return ProgramHost.AllNodes(home.TreeViewPageComponents.Nodes).Count()
                                      End Function)
        ProgramHost.OnUi(Sub() AddFromPalette(home, page, root, node))
        Assert.Equal(before, ProgramHost.OnUi(Function() ProgramHost.AllNodes(home.TreeViewPageComponents.Nodes).Count()))
        ' Each refusal shows a message box with the title the row names. The three refusals are a
        ' select field on a view page, a search field on Home, and products/View embedded in
        ' itself.
        Assert.Contains(ProgramHost.TakeShown(), Function(s) s.StartsWith("MessageBoxForm: " & title))
    End Sub

    <Fact>
    Public Sub PageGridOffersDesignPageFieldsAndBindValues()
        Dim home = NewShopProject()
        ProgramHost.OnUi(Sub()
                             ' A filter on the products list binds to one of that list's fields.
                             AddFromPalette(home, "products/List", "pagecomponent", "selectfield")
                             ' Selecting the node puts its component into
                             ' PageComponentPropertyGrid, which GridValues reads.
                             home.TreeViewPageComponents.SelectedNode = CompNodes(home, "SelectField").Single()
                             Dim fields = GridValues(home, "FieldName")
                             ' FieldName offers the products list's columns, such as title and
                             ' category_id, but not name.
                             Assert.Contains("title", fields)
                             Assert.Contains("category_id", fields)
                             Assert.DoesNotContain("name", fields)

                             ' The category view embedded in the product view takes its record id from the product's data.
                             AddFromPalette(home, "products/View", "pages", "categories/View")
                             home.TreeViewPageComponents.SelectedNode = CompNodes(home, "SubPage").Single()
                             ' Selecting a SubPage node puts a ViewPageComponent into the grid.
                             Assert.IsType(Of VueRad.ViewPageComponent)(home.PageComponentPropertyGrid.SelectedObject)
                             Dim binds = GridValues(home, "RecordID")
                             ' RecordID values are bind expressions: :id, and :data. followed by a
                             ' field of the product. :data.name is not among them.
                             Assert.Contains(":id", binds)
                             Assert.Contains(":data.category_id", binds)
                             Assert.DoesNotContain(":data.name", binds)
                         End Sub)
        Assert.Empty(ProgramHost.TakeShown())
    End Sub

    <Theory>
    <InlineData("categories/View", "RecordID", "FilterValue")>
    <InlineData("categories/List", "FilterValue", "RecordID")>
    Public Sub ButtonGridShowsOptionsOfLinkedPageKind(link As String, shown As String, hidden As String)
        Dim home = NewShopProject()
        ProgramHost.OnUi(Sub()
                             ' A button is added to the first column of the product view.
                             AddFromPalette(home, "products/View", "pagecomponent", "button")
                             Dim button = CompNodes(home, "Button").Single()
                             ' The grid writes the chosen PageLink; selecting the button again shows the options of that page's kind.
                             CType(CType(button.Tag, VueRad.DashboardComponents).Component, VueRad.ButtonComponent).LinkPath = link
                             ' Selecting the parent and then the button makes the selection change
                             ' twice, so the grid is filled anew after LinkPath was set. Setting
                             ' SelectedNode to the node that is already selected would not change
                             ' the selection.
                             home.TreeViewPageComponents.SelectedNode = button.Parent
                             home.TreeViewPageComponents.SelectedNode = button
                             ' A link to a view page shows RecordID and hides FilterValue, and a
                             ' link to a list page does the reverse. The shown property offers
                             ' :data.category_id, and GridValues gives Nothing for the hidden one.
                             Assert.Contains(":data.category_id", GridValues(home, shown))
                             Assert.Null(GridValues(home, hidden))
                         End Sub)
        Assert.Empty(ProgramHost.TakeShown())
    End Sub

    <Fact>
    Public Sub TurningLoginOffWhileIndexPageIsChosenDoesNoHarm()
        Dim home = NewShopProject()
        ProgramHost.OnUi(Sub()
                             ' The Index page is listed while login is configured; clearing the login table removes it.
                             home.PageCombobox.Items.Insert(0, "Index")
                             home.PageCombobox.SelectedItem = "Index"
                             ' The form is the default instance. Choosing its table entry at index
                             ' 0 and clicking Button1 turns login off.
                             Dim f = VueRad.My.MyProject.Forms.FormConfigureRegistrationLogin
                             f.Show()
                             f.txttable.SelectedIndex = 0
                             f.Button1.PerformClick()
                             Assert.DoesNotContain("Index", home.PageCombobox.Items.Cast(Of String)().ToList())
                             ' Once the chosen item is removed, the combo box has no selection,
                             ' and the login configuration reports itself as not configured.
                             Assert.Equal(-1, home.PageCombobox.SelectedIndex)
                             Assert.False(home.LoginRegistrationConfig.isConfigured)
                         End Sub)
        Assert.Empty(ProgramHost.TakeShown())
    End Sub

    ''' <summary>Drags a page-tree node and drops it on another, at the target's place on screen.</summary>
    Private Shared Sub Drop(tree As TreeView, dragged As TreeNode, target As TreeNode)
        ' EnsureVisible gives the target real Bounds. A point 2 pixels inside them is converted to
        ' screen coordinates, because DragEventArgs carries screen positions.
        target.EnsureVisible()
        Dim p = tree.PointToScreen(New Drawing.Point(target.Bounds.X + 2, target.Bounds.Y + 2))
        ' OnDragDrop is Protected, so reflection calls it. The dragged node is stored under the
        ' TreeNode type's full name, with no key state, and Move is both the allowed and the
        ' chosen effect.
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tree, {New DragEventArgs(New DataObject("System.Windows.Forms.TreeNode", dragged), 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move)})
    End Sub

    Private Shared Function Tags(nodes As TreeNodeCollection) As Object()
        ' Returns Tags in tree order, for comparison with the page model's lists.
        Return nodes.Cast(Of TreeNode)().Select(Function(n) n.Tag).ToArray()
    End Function

    ''' <summary>
    ''' In the page tree, a section dropped on a later section, a column on a later column and a
    ''' tab on a later tab keep the page's order the tree shows; a section dropped on a column
    ''' stays; and a new column is added while a tab is selected.
    ''' </summary>
    <Fact>
    Public Sub DraggedNodesKeepTheTreeOrderInThePage()
        Dim home = NewShopProject()
        ProgramHost.OnUi(Sub()
                             AddFromPalette(home, "products/View", "customview", "tabpage")
                             Dim tree = home.TreeViewPageComponents
                             ' The designer's tab is brought to the front, so the tree shows its nodes.
                             Dim shown As Control = tree
                             ' Each TabControl on the way up is switched to the tab that holds the
                             ' tree, so the tree is displayed and its node Bounds can be hit.
                             Do While shown.Parent IsNot Nothing
                                 If TypeOf shown.Parent Is TabControl Then CType(shown.Parent, TabControl).SelectedIndex = shown.Parent.Controls.IndexOf(shown)
                                 shown = shown.Parent
                             Loop
                             ' sections is the design page's live list, so the assertions below
                             ' see each reorder the drops make.
                             Dim sections = home.GetCurrentDesignPage().ViewComponents
                             ' A second section is added, and then two columns are added while the
                             ' tab page node is selected. The assertion expects the first section
                             ' to hold three columns after the two clicks.
                             home.ButtonNewSectionComponent.PerformClick()
                             tree.ExpandAll()
                             tree.SelectedNode = ProgramHost.AllNodes(tree.Nodes).First(Function(n) TypeOf n.Tag Is VueRad.TabPage)
                             home.ButtonNewColumnComponent.PerformClick()
                             home.ButtonNewColumnComponent.PerformClick()
                             tree.ExpandAll()
                             Assert.Equal(3, sections(0).Components.Count)

                             ' The first section is dropped on the third, and the page's section
                             ' list must then match the order the tree shows.
                             Drop(tree, tree.Nodes(0), tree.Nodes(2))
                             Assert.Equal(Tags(tree.Nodes), sections.Cast(Of Object)().ToArray())
                             ' The section with three child nodes is the one holding the columns.
                             ' Its first column is dropped on its last.
                             Dim section = tree.Nodes.Cast(Of TreeNode)().First(Function(n) n.Nodes.Count = 3)
                             Drop(tree, section.Nodes(0), section.Nodes(2))
                             Assert.Equal(Tags(section.Nodes), CType(section.Tag, VueRad.PageSectionsComponents).Components.Cast(Of Object)().ToArray())
                             Dim tabs = ProgramHost.AllNodes(tree.Nodes).First(Function(n) TypeOf n.Tag Is VueRad.TabPage).Parent
                             ' The tab page node's parent holds the tabs. Its first tab is dropped
                             ' on its last, and TabPageComponent.Pages must follow the tree.
                             Drop(tree, tabs.Nodes(0), tabs.Nodes(tabs.Nodes.Count - 1))
                             Assert.Equal(Tags(tabs.Nodes), CType(CType(tabs.Tag, VueRad.DashboardComponents).Component, VueRad.TabPageComponent).Pages.Cast(Of Object)().ToArray())
                             ' A section dropped on a column stays where it is, so the section
                             ' list still matches the tree.
                             Drop(tree, tree.Nodes(1), section.Nodes(0))
                             Assert.Equal(Tags(tree.Nodes), sections.Cast(Of Object)().ToArray())
                         End Sub)
        Assert.Empty(ProgramHost.TakeShown())
    End Sub
End Class
