Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms.Design

<Collection("Program")>
Public Class PageTests
    ''' <summary>A new project (in dir, when given) on a fresh SQLite shop with the products table chosen in the database tree.</summary>
    Private Shared Function StartProducts(Optional dir As String = Nothing) As FormHome
        Dim home = ProgramHost.NewProject("SQLITE", TestDatabases.CreateShop("SQLITE"), dir)
        ProgramHost.OnUi(Sub() home.DatabaseTreeView.SelectedNode = home.DatabaseTreeView.Nodes("tables").Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "products"))
        ProgramHost.TakeShown()
        Return home
    End Function

    ''' <summary>
    ''' Runs action on the UI thread while the dialog of type T is filled by fill once it shows. fill runs
    ''' after the closing timer's tick, so the message boxes it brings up are answered; the dialog is
    ''' closed with Cancel if fill leaves it open.
    ''' </summary>
    Private Shared Sub WithDialog(Of T As Form)(fill As Action(Of T), action As Action)
        Dim state = 0
        ProgramHost.DialogHandler = Function(f)
                                        If Not TypeOf f Is T Then Return False
                                        If state = 0 Then
                                            state = 1
                                            f.BeginInvoke(Sub()
                                                              fill(DirectCast(f, T))
                                                              state = 2
                                                          End Sub)
                                        ElseIf state = 2 Then
                                            f.DialogResult = DialogResult.Cancel
                                        End If
                                        Return True
                                    End Function
        Try
            ProgramHost.OnUi(action)
        Finally
            ProgramHost.DialogHandler = Nothing
        End Try
    End Sub

    ''' <summary>"Create Action Page" with the dialog filled in and Okay pressed; returns the dialog's result.</summary>
    Private Shared Function AddPage(home As FormHome, name As String, type As String) As DialogResult
        WithDialog(Of FormAddActionPage)(Sub(d)
                                             d.TxtPageName.Text = name
                                             d.ComboPageType.SelectedItem = type
                                             d.Button1.PerformClick()
                                         End Sub, Sub() home.ButtonCreateActionPage.PerformClick())
        Return ProgramHost.OnUi(Function() VueRad.My.MyProject.Forms.FormAddActionPage.DialogResult)
    End Function

    ''' <summary>Chooses the products page named name in the page grid.</summary>
    Private Shared Function SelectPage(home As FormHome, name As String) As ActionPage
        Return ProgramHost.OnUi(Function()
                                    Dim i = home.ActTable.ActionPages.FindIndex(Function(p) p.Name = name)
                                    home.DataGridViewActionPages.CurrentCell = home.DataGridViewActionPages.Rows(i).Cells(0)
                                    Return home.ActActionPage
                                End Function)
    End Function

    ''' <summary>Edits the page grid's property shown as name with its own editor; fill fills the dialog of type T that it opens.</summary>
    Private Shared Sub EditPageProperty(Of T As Form)(home As FormHome, name As String, fill As Action(Of T))
        WithDialog(fill, Sub()
                             Dim target = home.PropertyGridPageProperty.SelectedObject
                             Dim prop = TypeDescriptor.GetProperties(target).Cast(Of PropertyDescriptor).First(Function(p) p.DisplayName = name)
                             Dim editor = DirectCast(prop.GetEditor(GetType(UITypeEditor)), UITypeEditor)
                             Dim host As New EditorHost(target)
                             prop.SetValue(target, editor.EditValue(host, host, prop.GetValue(target)))
                         End Sub)
    End Sub

    ''' <summary>Edits the page grid's "Where" with its own editor: the conditions are typed into the filter dialog's rows, then Okay.</summary>
    Private Shared Sub EditWhere(home As FormHome, ParamArray conditions As String())
        EditPageProperty(Of FormEditFilterFields)(home, "Where", Sub(d)
                                                                     For i = 0 To conditions.Length - 1
                                                                         d.WhereGridView.CurrentCell = d.WhereGridView.Rows(i).Cells(0)
                                                                         d.WhereGridView.BeginEdit(False)
                                                                         d.WhereGridView.EditingControl.Text = conditions(i)
                                                                         d.WhereGridView.EndEdit()
                                                                     Next
                                                                     d.Button1.PerformClick()
                                                                 End Sub)
    End Sub

    ''' <summary>What the property grid gives a modal editor: its context and a dialog service.</summary>
    Private Class EditorHost
        Implements ITypeDescriptorContext, IWindowsFormsEditorService
        Private ReadOnly Target As Object
        Sub New(target As Object)
            Me.Target = target
        End Sub
        Public Function GetService(serviceType As Type) As Object Implements IServiceProvider.GetService
            Return If(serviceType Is GetType(IWindowsFormsEditorService), Me, Nothing)
        End Function
        Public Function ShowDialog(dialog As Form) As DialogResult Implements IWindowsFormsEditorService.ShowDialog
            Return dialog.ShowDialog()
        End Function
        Public ReadOnly Property Instance As Object Implements ITypeDescriptorContext.Instance
            Get
                Return Target
            End Get
        End Property
        Public ReadOnly Property Container As IContainer Implements ITypeDescriptorContext.Container
        Public ReadOnly Property PropertyDescriptor As PropertyDescriptor Implements ITypeDescriptorContext.PropertyDescriptor
        Public Sub OnComponentChanged() Implements ITypeDescriptorContext.OnComponentChanged
        End Sub
        Public Function OnComponentChanging() As Boolean Implements ITypeDescriptorContext.OnComponentChanging
            Return True
        End Function
        Public Sub CloseDropDown() Implements IWindowsFormsEditorService.CloseDropDown
        End Sub
        Public Sub DropDownControl(control As Control) Implements IWindowsFormsEditorService.DropDownControl
        End Sub
    End Class

    ''' <summary>"Add custom field" on the chosen page with the expression dialog filled in and Okay pressed.</summary>
    Private Shared Sub AddCustomField(home As FormHome, name As String, expression As String)
        WithDialog(Of FormCustomFieldExpression)(Sub(d)
                                                     d.TxtFieldName.Text = name
                                                     d.TxtFieldExpression.Text = expression
                                                     d.Button1.PerformClick()
                                                 End Sub, Sub() home.ButtonAddActionField.PerformClick())
    End Sub

    ''' <summary>A click on a grid's cell: it becomes the current cell, then CellClick.</summary>
    Private Shared Sub ClickCell(g As DataGridView, row As Integer, col As Integer)
        g.CurrentCell = g.Rows(row).Cells(col)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
    End Sub

    <Theory>
    <InlineData("list")>
    <InlineData("view")>
    <InlineData("edit")>
    <InlineData("delete")>
    Public Sub PageAddedThroughDialogGetsFieldsMenuEntriesPermissionsAndCode(type As String)
        Dim home = StartProducts()
        Assert.Equal(DialogResult.OK, AddPage(home, "top_sellers", type))
        ProgramHost.OnUi(Sub()
                             Dim page = home.ActTable.ActionPages.Single(Function(p) p.Name = "top_sellers")
                             Assert.Equal(type, page.Type)
                             ' One field per table column on the collection that matches the type; none for other types.
                             Dim expected = {"id", "title", "price", "category_id"}
                             Assert.Equal(If(type = "list", expected, {}), page.ListFields.Select(Function(f) f.FieldName).ToArray())
                             Assert.Equal(If(type = "view", expected, {}), page.ViewFields.Select(Function(f) f.FieldName).ToArray())
                             Assert.Equal(If(type = "edit", expected, {}), page.FormFields.Select(Function(f) f.FieldName).ToArray())
                             Dim menu = home.ProjectMenuCollection.First.MenuList
                             Assert.Contains(menu, Function(m) m.path = "products/top_sellers" AndAlso m.label = "Top Sellers")
                             Assert.Contains(menu.First(Function(m) m.path = "products").submenu, Function(m) m.path = "products/top_sellers")
                             Assert.NotEmpty(home.ProjectUsersRoles)
                             Assert.All(home.ProjectUsersRoles, Sub(r) Assert.Contains(r.Permissions, Function(p) p.PageName = "products" AndAlso p.PageAction = "top_sellers" AndAlso p.Permision))
                             home.UpdateCodes()
                             Assert.Contains("function top_sellers(", page.ControllerCode)
                         End Sub)
    End Sub

    <Theory>
    <InlineData("List")>
    <InlineData("list")>
    <InlineData("")>
    Public Sub RefusedPageNameIsToldAndLeavesTableAsItWas(name As String)
        Dim home = StartProducts()
        Dim before = ProgramHost.OnUi(Function() home.ActTable.ActionPages.Count)
        Assert.NotEqual(DialogResult.OK, AddPage(home, name, "list"))
        Assert.Contains(ProgramHost.TakeShown(), Function(s) s.StartsWith("MessageBoxForm"))
        Assert.Equal(before, ProgramHost.OnUi(Function() home.ActTable.ActionPages.Count))
    End Sub

    ''' <summary>A name with a space is stored sanitized, with its permissions, and the same name typed again is refused; removing the page, the last in the grid, takes its permissions.</summary>
    <Fact>
    Public Sub PageNameWithSpaceIsAddedOnce()
        Dim home = StartProducts()
        Assert.Equal(DialogResult.OK, AddPage(home, "book card", "list"))
        Assert.NotEqual(DialogResult.OK, AddPage(home, "book card", "list"))
        Assert.Contains(ProgramHost.TakeShown(), Function(s) s.StartsWith("MessageBoxForm"))
        ProgramHost.OnUi(Sub()
                             Assert.Single(home.ActTable.ActionPages, Function(p) p.Name = "book_card")
                             Assert.All(home.ProjectUsersRoles, Sub(r) Assert.Contains(r.Permissions, Function(p) p.PageAction = "book_card"))
                         End Sub)
        SelectPage(home, "book_card")
        ProgramHost.OnUi(Sub()
                             home.ButtonRemoveDataView.PerformClick()
                             Assert.All(home.ProjectUsersRoles, Sub(r) Assert.DoesNotContain(r.Permissions, Function(p) p.PageAction = "book_card"))
                         End Sub)
        Assert.Equal("Add", SelectPage(home, "Add").Name)
    End Sub

    ''' <summary>
    ''' A click on category_id in the add page's field grid, then the "Select" input type: the
    ''' select properties show, and the published add page has the select.
    ''' </summary>
    <Fact>
    Public Sub FieldClickedOnAddPageBecomesSelectOnPublishedPage()
        Dim home = StartProducts()
        SelectPage(home, "Add")
        ProgramHost.OnUi(Sub()
                             Dim row = home.ActActionPage.FormFields.FindIndex(Function(f) f.FieldName = "category_id")
                             GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(home.ActiveActionFieldsDataGridView, {New DataGridViewCellEventArgs(1, row)})
                             home.RadioButtonSelectField.PerformClick()
                             Assert.Same(home.ActActionPage.FormFields(row).SelectProperties, home.PropertyGridFormTextbox.SelectedObject)
                         End Sub)
        Publish(home)
        Dim add = File.ReadAllText(Path.Combine(home.ProjectDir.TrimEnd("\"c), "app", "views", "partials", "products", "add.php"))
        Assert.Contains("<app-select v-model=""data['category_id']""", add)
    End Sub

    ''' <summary>Unticking Generate of the view page in the pages grid switches that page off.</summary>
    <Fact>
    Public Sub PagesGridGenerateCanBeUnticked()
        Dim home = StartProducts()
        ProgramHost.OnUi(Sub()
                             Dim g = home.DataGridViewActionPages
                             g.CurrentCell = g.Rows(1).Cells(0)
                             Assert.True(g.BeginEdit(False))
                             CType(g.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = False
                             g.NotifyCurrentCellDirty(True)
                             g.EndEdit()
                             Assert.False(home.ActTable.ActionPages(1).Generate)
                         End Sub)
    End Sub

    <Fact>
    Public Sub FilterAndCustomFieldFromDialogsReachListPageSql()
        Dim home = StartProducts()
        Dim page = SelectPage(home, "List")
        EditWhere(home, "price > 10", "category_id = 1")
        AddCustomField(home, "doubled", "price * 2")
        ProgramHost.OnUi(Sub()
                             ' The dialog's rows are joined with AND; the blank rows are left out.
                             Assert.Equal("price > 10 AND category_id = 1", page.ListPageProperty.Filters)
                             Assert.Equal("price * 2", page.ListFields.Single(Function(f) f.FieldName = "doubled").FieldExpression)
                             home.UpdateCodes()
                             Assert.Contains("price > 10 AND category_id = 1", page.ControllerCode)
                             Assert.Contains("price * 2 AS doubled", page.ControllerCode)
                         End Sub)
    End Sub

    ''' <summary>The load indicator chosen in the list page's pagination dialog is the one on the served site's list page.</summary>
    <Fact>
    Public Sub LoadIndicatorChosenForListPageIsOnServedPage()
        Dim dir = Path.Combine(Path.GetTempPath(), "vr-page-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim home = StartProducts(dir)
        SelectPage(home, "List")
        EditPageProperty(Of FormSetPagination)(home, "PaginationSettings", Sub(d)
                                                                               d.IndType.SelectedItem = "pulse-loader"
                                                                               d.IndColor.SelectedItem = "red"
                                                                               d.IndSize.SelectedItem = "36px"
                                                                               d.Button1.PerformClick()
                                                                           End Sub)
        Publish(home)
        Using site As New PublishedSite(dir)
            Assert.Contains("<span class=""loader pulse-loader"" style=""color: red; width: 36px; height: 36px""></span>", site.Send("GET", "").Text)
        End Using
    End Sub

    ''' <summary>The model-action dialog's own example, on the products table, runs before the served view page reads the record.</summary>
    <Fact>
    Public Sub ModelActionExampleRunsOnServedViewPage()
        Dim dir = Path.Combine(Path.GetTempPath(), "vr-page-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim home = StartProducts(dir)
        SelectPage(home, "View")
        EditPageProperty(Of FormEditModelActionStatement)(home, "Action Before View", Sub(d)
                                                                                        d.sqleditor_fctb.Text = d.RichTextBox1.Text.Replace("posts", "products").Replace("view_count", "price")
                                                                                        d.Button1.PerformClick()
                                                                                    End Sub)
        Publish(home)
        Using site As New PublishedSite(dir)
            Assert.Equal(13.5D, CDec(site.Json(site.Send("GET", "products/view/1"))("price")))
        End Using
    End Sub

    ''' <summary>After a custom list field is deleted the field grid shows the page's fields, and a field of another page is clicked and made a Select.</summary>
    <Fact>
    Public Sub FieldGridWorksAfterCustomFieldIsDeleted()
        Dim home = StartProducts()
        SelectPage(home, "List")
        AddCustomField(home, "doubled", "price * 2")
        ProgramHost.OnUi(Sub()
                             ClickCell(home.ActiveActionFieldsDataGridView, 4, 1)
                             home.ButtonDeleteActionField.PerformClick()
                             Assert.Equal({"id", "title", "price", "category_id"}, home.ActiveActionFieldsDataGridView.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("FieldName").Value).ToArray())
                         End Sub)
        SelectPage(home, "Add")
        ProgramHost.OnUi(Sub()
                             ClickCell(home.ActiveActionFieldsDataGridView, 3, 2)
                             home.RadioButtonSelectField.PerformClick()
                             Assert.Same(home.ActActionPage.FormFields(3).SelectProperties, home.PropertyGridFormTextbox.SelectedObject)
                         End Sub)
    End Sub

    ''' <summary>
    ''' Two tables added in a custom page's query builder: once the UI has settled, its Designer grids
    ''' are laid out no more while the program is idle. The builder is driven from the dialog closer's
    ''' ticks: the tables are added at the first; the layout passes of the grids' containers are counted from the second to the third.
    ''' </summary>
    <Fact>
    Public Sub QueryBuilderGridsRestAfterTwoTables()
        Dim layouts = 0, rows = 0, ticks = 0
        InQueryBuilder(Sub(q)
                           ticks += 1
                           If ticks = 1 Then
                               For Each t In {"products", "categories"}
                                   q.ComboBox1.SelectedItem = t
                                   q.Button4.PerformClick()
                               Next
                               AddHandler q.SelectedFieldsGridView.Parent.Layout, Sub() layouts += 1
                               AddHandler q.WhereGridView.Parent.Layout, Sub() layouts += 1
                           ElseIf ticks = 2 Then
                               layouts = 0
                           Else
                               rows = q.SelectedFieldsGridView.Rows.Count
                               q.DialogResult = DialogResult.Cancel
                           End If
                       End Sub)
        Assert.Equal(4 + 3 + 2, rows)
        Assert.Equal(0, layouts)
    End Sub

    ''' <summary>A mouse click on the middle of a grid cell: the grid's own mouse down, up and click.</summary>
    Private Shared Sub MouseClickCell(g As DataGridView, row As Integer, col As Integer)
        Dim r = g.GetCellDisplayRectangle(col, row, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each m In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {e})
        Next
    End Sub

    ''' <summary>
    ''' Opens the query builder of a new custom page on products from its view dialog, where the column
    ''' header is clicked before a row; tick runs at each tick of the dialog closer while the builder is
    ''' open, and closes it with its DialogResult.
    ''' </summary>
    Private Shared Sub InQueryBuilder(tick As Action(Of FormQueryCreator))
        Dim home = StartProducts()
        AddPage(home, "mine", "custom")
        WithDialog(Of FormCreateActionView)(Sub(v)
                                                MouseClickCell(v.DataGridViewViews, -1, 0)
                                                ClickCell(v.DataGridViewViews, 0, 0)
                                                ProgramHost.DialogHandler = Function(f)
                                                                                Dim q = TryCast(f, FormQueryCreator)
                                                                                If q Is Nothing Then Return TypeOf f Is FormCreateActionView
                                                                                tick(q)
                                                                                Return True
                                                                            End Function
                                                v.ToolStripButton2.PerformClick()
                                                v.DialogResult = DialogResult.Cancel
                                            End Sub, Sub() home.ButtonCreateViewPage.PerformClick())
    End Sub

    ''' <summary>
    ''' Adds products in the query builder and returns what use reads from it; use runs from the
    ''' builder's own message loop, so the message boxes it brings up are answered.
    ''' </summary>
    Private Shared Function ReadQueryBuilder(Of T)(use As Func(Of FormQueryCreator, T)) As T
        Dim result As T, failure As Exception = Nothing, started = False
        InQueryBuilder(Sub(q)
                           If started Then Return
                           started = True
                           q.BeginInvoke(Sub()
                                             Try
                                                 q.ComboBox1.SelectedItem = "products"
                                                 q.Button4.PerformClick()
                                                 result = use(q)
                                             Catch ex As Exception
                                                 failure = ex
                                             End Try
                                             q.DialogResult = DialogResult.Cancel
                                         End Sub)
                       End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return result
    End Function

    ''' <summary>The SQL on the query builder's Code tab.</summary>
    Private Shared Function CodeTab(q As FormQueryCreator) As String
        q.TabControl1.SelectedIndex = 1
        Dim sql = q.TabPage2.Controls.OfType(Of FastColoredTextBoxNS.FastColoredTextBox)().Single().Text
        q.TabControl1.SelectedIndex = 0
        Return sql
    End Function

    ''' <summary>A click on price's Output box in the query builder's field grid takes price out of the SQL.</summary>
    <Fact>
    Public Sub QueryBuilderOutputClickTakesFieldOutOfSql()
        Dim sql = ReadQueryBuilder(Function(q)
                                       MouseClickCell(q.SelectedFieldsGridView, 2, 0)
                                       Return CodeTab(q)
                                   End Function)
        Assert.Contains("p.title", sql)
        Assert.DoesNotContain("p.price", sql)
    End Sub

    ''' <summary>
    ''' A click on price's tick in the products table box takes it out of the selected fields and the
    ''' SQL; a second click brings it back.
    ''' </summary>
    <Fact>
    Public Sub QueryBuilderTableBoxTickTakesFieldOutAndBack()
        Dim seen = ReadQueryBuilder(Function(q)
                                        Dim box = q.ContainerPanel.Controls.OfType(Of FormQueryTable)().Single().DataGridViewDragDrop2
                                        Dim names = Function() String.Join(",", q.Builder.Fields.Select(Function(f) f.FieldName).Where(Function(n) n <> ""))
                                        MouseClickCell(box, 2, 0)
                                        Dim unticked = {names(), CodeTab(q)}
                                        MouseClickCell(box, 2, 0)
                                        Return unticked.Concat({names(), CodeTab(q)}).ToArray()
                                    End Function)
        Assert.Equal("p.id,p.title,p.category_id", seen(0))
        Assert.DoesNotContain("p.price", seen(1))
        Assert.Equal("p.id,p.title,p.category_id,p.price", seen(2))
        Assert.Contains("p.price", seen(3))
    End Sub

    ''' <summary>A click on a field grid cell that opens its list, and a pick of item in it, which closes it; Nothing leaves it open.</summary>
    Private Shared Sub PickInCell(g As DataGridView, row As Integer, col As Integer, item As String)
        MouseClickCell(g, row, col)
        If item Is Nothing Then Return
        Dim combo As ComboBox = g.EditingControl
        combo.SelectedItem = item
        combo.DroppedDown = False
    End Sub

    ''' <summary>
    ''' In the query builder's field grid, after a first click there: a Sort and an Aggregate picked, then
    ''' an Aggregate list opened and left by the click that opens another Sort, where DESC is picked. The
    ''' grid keeps its seven columns, and the SQL sorts and counts with the one alias the count gives.
    ''' </summary>
    <Fact>
    Public Sub QueryBuilderSortAndAggregatePicksReachSqlOnly()
        Dim seen = ReadQueryBuilder(Function(q)
                                        Dim g = q.SelectedFieldsGridView
                                        MouseClickCell(g, 0, 2)
                                        PickInCell(g, 1, 5, "ASC")
                                        PickInCell(g, 0, 3, "COUNT")
                                        PickInCell(g, 3, 3, Nothing)
                                        PickInCell(g, 2, 5, "DESC")
                                        Return {g.Columns.Count.ToString(), CodeTab(q)}
                                    End Function)
        Assert.Equal("7", seen(0))
        Assert.Contains("COUNT(p.id) AS count_of_id", seen(1))
        Assert.Contains("ORDER BY p.title ASC, p.price DESC", seen(1))
        Assert.Single(Text.RegularExpressions.Regex.Matches(seen(1), "_of_"))
    End Sub

    ''' <summary>
    ''' An alias typed in the field grid, then an Aggregate list opened, each followed with its cell still
    ''' open by a click on price's tick in the products box: the alias stays on its field and the list
    ''' adds none, the grid keeps its columns, and price goes and comes back.
    ''' </summary>
    <Fact>
    Public Sub QueryBuilderOpenFieldCellThenTableBoxTick()
        Dim seen = ReadQueryBuilder(Function(q)
                                        Dim g = q.SelectedFieldsGridView
                                        Dim box = q.ContainerPanel.Controls.OfType(Of FormQueryTable)().Single().DataGridViewDragDrop2
                                        MouseClickCell(g, 0, 2)
                                        MouseClickCell(g, 1, 2)
                                        g.EditingControl.Text = "name"
                                        MouseClickCell(box, 2, 0)
                                        PickInCell(g, 0, 3, Nothing)
                                        MouseClickCell(box, 2, 0)
                                        Return {g.Columns.Count.ToString(), String.Join(",", q.Builder.Fields.Select(Function(f) f.FieldName & " " & f.FieldAlias))}
                                    End Function)
        Assert.Equal("7", seen(0))
        Assert.Equal("p.id ,p.title name,p.category_id ,p.price , , ", seen(1))
    End Sub

    <Fact>
    Public Sub IndentXmlIndentsByTagNesting()
        ' Blank lines go; each line is indented one tab per open tag, and a comment, a void and a self-closing tag open none.
        Dim template = String.Join(vbCrLf, "<template>", "      <div class=""card"">", "<!-- heading -->", "   <h3>Title</h3>", "", "   ", "<img src=""a.png"">", "<br/>", "<ul>", "<li>One</li>", "</ul>", "    </div>", "</template>")
        Dim expected = String.Join(vbCrLf, "<template>", vbTab & "<div class=""card"">", vbTab & vbTab & "<!-- heading -->", vbTab & vbTab & "<h3>Title</h3>", vbTab & vbTab & "<img src=""a.png"">", vbTab & vbTab & "<br/>", vbTab & vbTab & "<ul>", vbTab & vbTab & vbTab & "<li>One</li>", vbTab & vbTab & "</ul>", vbTab & "</div>", "</template>")
        Dim home = ProgramHost.Home()
        Assert.Equal(expected, ProgramHost.OnUi(Function() home.IndentXML(template)))
    End Sub
End Class
