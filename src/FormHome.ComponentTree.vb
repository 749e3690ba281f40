' Builds the designer's component palettes and the tree of the page being designed, and adjusts
' what the property grid shows for the selected component. SetDesignerComponents fills the chart
' palette and calls SetDesignerPagesComponent for the pages and record-count palettes and the page
' combo box. It then calls UpdateComponentTreeView, which renders AllSectionComponents through the
' recursive AddTreeNode, and finally runs the page-selection handler. Tree nodes keep their model
' object in Tag, so the selection can be found again by reference after a rebuild. The other
' methods fill lists of bindable field names and toggle browsable properties by the type of the
' page a component points to.
Imports FastColoredTextBoxNS

Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When set, its Tag is what UpdateComponentTreeView looks for after a rebuild, so the same
    ''' object stays selected.
    ''' </summary>
    Dim SelectedNode As TreeNode
    ''' <summary>
    ''' Late-bound: the code reads its Component member, so it must hold a value that has one, such
    ''' as a DashboardComponents.
    ''' </summary>
    Public ActiveComp As Object
    ''' <summary>
    ''' Top-level rows of the page being designed; each row's Components are columns, and each
    ''' column's Components are the DashboardComponents placed in it.
    ''' </summary>
    Dim AllSectionComponents As List(Of PageSectionsComponents)
    ''' <summary>
    ''' Rebuilds the pages and recordcounts palette nodes and the page combo box. The combo holds
    ''' "Index" first, and only when login is configured, then the dashboard pages, then a
    ''' "Table/ActionPage" entry per generated non-delete action page.
    ''' </summary>
    Public Sub SetDesignerPagesComponent()
        TreeViewComponents.Nodes("pages").Nodes.Clear()

        TreeViewComponents.Nodes("recordcounts").Nodes.Clear()
        PageCombobox.Items.Clear()
        If LoginRegistrationConfig.isConfigured Then
            PageCombobox.Items.Add("Index")
        End If

        For Each p In DashboardPages
            PageCombobox.Items.Add(p.Name)
            Console.Write(p.Name)
        Next

        For Each t In ActiveTables
            If t.GeneratePage Then
                Dim nd As New TreeNode(t.Name)
                nd.ImageIndex = 12
                nd.SelectedImageIndex = 12
                TreeViewComponents.Nodes("pages").Nodes.Add(nd)
                For Each ap In t.ActionPages
                    If ap.Generate And ap.Type.ToLower <> "delete" Then
                        Dim psn As New TreeNode(t.Name & "/" & ap.Name)
                        psn.ImageIndex = 12
                        psn.SelectedImageIndex = 12
                        psn.Tag = t.Name & "/" & ap.Name
                        nd.Nodes.Add(psn)
                        PageCombobox.Items.Add(psn.Tag)
                    Else
                        ' A page that is not generated, or is a delete page, is removed from
                        ' ActiveEditingPage, so the lookup below cannot select a page that is no
                        ' longer listed. For example "Orders/Edit" with Edit not generated becomes
                        ' "".
                        ActiveEditingPage = ActiveEditingPage.Replace(t.Name & "/" & ap.Name, "")
                    End If
                Next
            End If

            ' Record-count entries are added for every table that is not a custom view, whether or
            ' not it generates pages; the node's Tag is the table itself.
            If t.Type.ToLower <> "customview" Then
                Dim nd As New TreeNode(t.Name)
                nd.Tag = t
                TreeViewComponents.Nodes("recordcounts").Nodes.Add(nd)
            End If
        Next

        ' FindString matches by prefix, ignoring case. When nothing matches it returns -1, which
        ' leaves the combo with no selection.
        PageCombobox.SelectedIndex = PageCombobox.FindString(ActiveEditingPage)
    End Sub

    ''' <summary>
    ''' Fills the chart palette, refreshes the pages palette and the component tree, then selects
    ''' the current page and runs its selection handling.
    ''' </summary>
    Private Sub SetDesignerComponents()
        TreeViewComponents.Nodes("charts").Nodes.Clear()
        Dim nd As TreeNode
        SetDesignerPagesComponent()

        Dim str As String
        For Each CountType In ChartTypeList
            ' Image key from the chart type name: spaces are removed and the name is lowercased,
            ' so "Line Chart" gives "linechart48.png". AddTreeNode derives chart icons the same
            ' way.
            str = CountType.Replace(" ", "").ToLower.Trim & "48.png"
            nd = New TreeNode(CountType)
            nd.ImageKey = str
            nd.SelectedImageKey = str
            nd.Tag = CountType
            TreeViewComponents.Nodes("charts").Nodes.Add(nd)
        Next

        TreeViewComponents.Nodes("layout").Expand()
        TreeViewComponents.Nodes("recordcounts").Expand()
        TreeViewComponents.Nodes("pages").Expand()
        TreeViewComponents.Nodes("charts").Expand()
        TreeViewComponents.Nodes("menu").Expand()
        TreeViewComponents.Nodes("customview").Expand()
        TreeViewComponents.Nodes("pagecomponent").Expand()
        UpdateComponentTreeView()

        ' With no active page the first combo item is chosen, so the combo must hold at least one
        ' entry here.
        If ActiveEditingPage = "" Then
            PageCombobox.SelectedIndex = 0
        Else
            PageCombobox.SelectedIndex = PageCombobox.FindString(ActiveEditingPage)
        End If
        ' Called directly so the selected page's handling runs after every rebuild, not only when
        ' the index assignment raised a change.
        PageCombobox_SelectedIndexChanged()
    End Sub
    ''' <summary>
    ''' Rebuilds the page tree as rows, then their columns, then each column's components through
    ''' AddTreeNode. A row node reads, for example, "Section - Row - container" for ContainerClass
    ''' "container".
    ''' </summary>
    Public Sub UpdateComponentTreeView()
        ' Any exception is swallowed, including Nodes(0) failing when AllSectionComponents is
        ' empty, and the tree is left as far as it was built.
        Try

            TreeViewPageComponents.Nodes.Clear()
            Dim mnd As TreeNode
            For Each masterComp In AllSectionComponents
                mnd = New TreeNode("Section - Row - " & masterComp.ContainerClass)
                mnd.SelectedImageIndex = 14
                mnd.ImageIndex = 14
                mnd.Tag = masterComp
                TreeViewPageComponents.Nodes.Add(mnd)

                Dim text As String
                For Each sectionCol In masterComp.Components
                    text = sectionCol.ColumnWidth
                    ' An empty column width is shown as "No Grid" instead of a blank label.
                    If sectionCol.ColumnWidth = "" Then
                        text = "No Grid"
                    End If
                    Dim nd = New TreeNode(text)
                    nd.SelectedImageIndex = 13
                    nd.ImageIndex = 13
                    nd.Tag = sectionCol
                    mnd.Nodes.Add(nd)
                    For Each comp In sectionCol.Components
                        AddTreeNode(nd, comp)
                    Next
                Next
            Next
            TreeViewPageComponents.ExpandAll()

            If Not SelectedNode Is Nothing Then
                ' The search covers every level and matches the node built for the same object.
                ' When no node matches, the first node is selected.
                Dim foundNode = FindNodeByTag(TreeViewPageComponents.Nodes, SelectedNode.Tag)
                TreeViewPageComponents.SelectedNode = If(foundNode, TreeViewPageComponents.Nodes(0))
            Else
                TreeViewPageComponents.SelectedNode = TreeViewPageComponents.Nodes(0)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Depth-first, pre-order search that returns the first node whose Tag is the very same
    ''' instance (Is, not equality), or Nothing when there is none. A rebuilt node matches only if
    ''' it wraps the same object.
    ''' </summary>
    Private Function FindNodeByTag(ByVal nodes As TreeNodeCollection, ByVal tag As Object) As TreeNode
        For Each n As TreeNode In nodes
            If n.Tag Is tag Then Return n
            Dim found = FindNodeByTag(n.Nodes, tag)
            If Not found Is Nothing Then Return found
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Appends one node for Comp under colnode, choosing label and icon by an exact, case-sensitive
    ''' match on CompType. Container types (TabPage, Column, Row) recurse, so nested layouts become
    ''' nested nodes.
    ''' </summary>
    Private Sub AddTreeNode(ByVal colnode As TreeNode, ByVal Comp As DashboardComponents)
        Dim nd As TreeNode = Nothing
        If Comp.CompType = "TabPage" Then
            Dim tabComp As TabPageComponent = Comp.Component
            nd = New TreeNode(tabComp.DisplayAs)
            ' A DisplayAs value not listed below keeps the default icon 14.
            Dim index = 14
            If tabComp.DisplayAs = "TabPage" Then
                index = 14
            ElseIf tabComp.DisplayAs = "Accordion" Then
                index = 25
            ElseIf tabComp.DisplayAs = "Modal" Then
                index = 12
            ElseIf tabComp.DisplayAs = "FormWizard" Then
                index = 19
            End If

            nd.SelectedImageIndex = index
            nd.ImageIndex = index
            nd.Tag = Comp
            For Each page In tabComp.Pages
                Dim pnd As New TreeNode(page.ButtonText)

                ' Page nodes reuse index. An unlisted DisplayAs keeps the container's value, while
                ' "Accordion", for example, gives 25 for the container and 20 for each page.
                If tabComp.DisplayAs = "TabPage" Then
                    index = 17
                ElseIf tabComp.DisplayAs = "Accordion" Then
                    index = 20
                ElseIf tabComp.DisplayAs = "Modal" Then
                    index = 27
                ElseIf tabComp.DisplayAs = "FormWizard" Then
                    index = 19
                End If
                pnd.SelectedImageIndex = index
                pnd.ImageIndex = index
                ' Page nodes are tagged with the page object, not a DashboardComponents, so
                ' selection code must handle both kinds of Tag.
                pnd.Tag = page
                nd.Nodes.Add(pnd)

                For Each comps In page.Components
                    ' Recursing here lets components inside tab pages, including further tab
                    ' containers, appear at any depth.
                    AddTreeNode(pnd, comps)
                Next
            Next

        End If

        If Comp.CompType = "SelectField" Then
            Dim tabComp As SelectFieldComponent = Comp.Component
            nd = New TreeNode("Select Field")
            nd.SelectedImageIndex = 40
            nd.ImageIndex = 40
            nd.Tag = Comp
        End If

        If Comp.CompType = "RangeField" Then
            Dim tabComp As RangeFieldComponent = Comp.Component
            nd = New TreeNode("Range Field")
            nd.SelectedImageIndex = 32
            nd.ImageIndex = 32
            nd.Tag = Comp
        End If

        If Comp.CompType = "SearchField" Then
            Dim tabComp As SearchComponent = Comp.Component
            nd = New TreeNode("Search Field")
            nd.SelectedImageIndex = 34
            nd.ImageIndex = 34
            nd.Tag = Comp
        End If

        If Comp.CompType = "MultiChoiceField" Then
            Dim tabComp As MultiChoiceListComponent = Comp.Component
            nd = New TreeNode("Checkbox List")
            nd.SelectedImageIndex = 28
            nd.ImageIndex = 28
            nd.Tag = Comp
        End If

        If Comp.CompType = "SingleChoiceField" Then
            Dim tabComp As SingleChoiceListComponent = Comp.Component
            nd = New TreeNode("RadioButton List")
            nd.SelectedImageIndex = 35
            nd.ImageIndex = 35
            nd.Tag = Comp
        End If

        If Comp.CompType = "DropDownMenuField" Then
            Dim tabComp As DropDownMenuListComponent = Comp.Component
            nd = New TreeNode("DropDown Menu")
            nd.SelectedImageIndex = 42
            nd.ImageIndex = 42
            nd.Tag = Comp
        End If

        If Comp.CompType = "NavMenuField" Then
            Dim tabComp As NavMenuListComponent = Comp.Component
            nd = New TreeNode("Nav Menu")
            nd.SelectedImageIndex = 20
            nd.ImageIndex = 20
            nd.Tag = Comp
        End If

        If Comp.CompType = "DateField" Then
            Dim tabComp As DateFieldComponent = Comp.Component
            nd = New TreeNode("Date Field")
            nd.SelectedImageIndex = 33
            nd.ImageIndex = 33
            nd.Tag = Comp
        End If

        If Comp.CompType = "Button" Then
            Dim tabComp As ButtonComponent = Comp.Component
            nd = New TreeNode("Button")
            nd.SelectedImageIndex = 31
            nd.ImageIndex = 31
            nd.Tag = Comp
        End If

        ' A column placed as a component recurses over its own components, like the top-level
        ' columns.
        If Comp.CompType = "Column" Then
            Dim col As SectionsColumnsComponents = Comp.Component
            nd = New TreeNode(col.ColumnWidth)
            nd.SelectedImageIndex = 13
            nd.ImageIndex = 13
            nd.Tag = Comp
            For Each scomp In col.Components
                AddTreeNode(nd, scomp)
            Next
        End If

        ' Column child nodes are built inline and tagged with the column object itself, as
        ' UpdateComponentTreeView does for top-level columns, before recursing into their
        ' components.
        If Comp.CompType = "Row" Then
            Dim col As PageSectionsComponents = Comp.Component
            nd = New TreeNode("Row")
            nd.SelectedImageIndex = 11
            nd.ImageIndex = 11
            nd.Tag = Comp
            For Each scolComp In col.Components
                Dim snd As New TreeNode(scolComp.ColumnWidth)
                snd.SelectedImageIndex = 13
                snd.ImageIndex = 13
                snd.Tag = scolComp
                nd.Nodes.Add(snd)

                For Each scomp In scolComp.Components
                    AddTreeNode(snd, scomp)
                Next
            Next
        End If

        If Comp.CompType = "Header" Then
            nd = New TreeNode("Header")
            nd.SelectedImageIndex = 43
            nd.ImageIndex = 43
            nd.Tag = Comp
        End If

        If Comp.CompType = "CustomView" Then
            nd = New TreeNode("CustomView")
            nd.SelectedImageIndex = 11
            nd.ImageIndex = 11
            nd.Tag = Comp
        End If

        If Comp.CompType = "MainPage" Then
            nd = New TreeNode("Main Page View")
            nd.SelectedImageIndex = 11
            nd.ImageIndex = 11
            nd.Tag = Comp
        End If

        If Comp.CompType = "SubPage" Then
            Dim tabComp As PageComponent = Comp.Component
            nd = New TreeNode(tabComp.SubPage)
            nd.SelectedImageIndex = 12
            nd.ImageIndex = 12
            nd.Tag = Comp
        End If

        ' No image index is set, so the node takes the tree's default image.
        If Comp.CompType = "RecordCount" Then
            Dim tabComp As RecordCountComponent = Comp.Component

            nd = New TreeNode(tabComp.Title)
            nd.Tag = Comp
        End If

        If Comp.CompType = "Menu" Then
            Dim tabComp As MenuComponent = Comp.Component

            Dim text = "Static Menu"

            ' The (text, imageIndex, selectedImageIndex) constructor gives both states icon 8;
            ' dynamic menus below use 9.
            nd = New TreeNode(text, 8, 8)
            nd.Tag = Comp
        End If

        If Comp.CompType = "DynamicMenu" Then
            Dim tabComp As DynamicMenuComponent = Comp.Component

            Dim text = "Dynamic Menu"

            nd = New TreeNode(text, 9, 9)
            nd.Tag = Comp
        End If

        If Comp.CompType = "Chart" Then
            Dim tabComp As ChartComponent = Comp.Component

            nd = New TreeNode(tabComp.Title)
            ' Same key scheme as the chart palette, so a placed chart shows its palette icon: Type
            ' "Pie Chart" gives "piechart48.png".
            Dim str = tabComp.Type.Replace(" ", "").ToLower.Trim & "48.png"
            nd.ImageKey = str
            nd.SelectedImageKey = str
            nd.Tag = Comp
        End If
        If Comp.CompType = "GoogleMap" Then
            Dim tabComp As GoogleMap = Comp.Component

            nd = New TreeNode("GoogleMap")
            nd.SelectedImageIndex = 44
            nd.ImageIndex = 44
            nd.Tag = Comp
        End If
        ' Both the parent and the new node are expanded so that a freshly added subtree is
        ' visible.
        colnode.Nodes.Add(nd)
        colnode.Expand()
        nd.Expand()
    End Sub

    ''' <summary>
    ''' Counts "menu" and "dynamicmenu" components, ignoring case, only directly inside top-level
    ''' columns. Menus nested in tab pages or inner rows are not counted. One row with two columns,
    ''' each holding one Menu, returns 2.
    ''' </summary>
    Public Function GetAllMenuItemCount() As Integer
        Dim mcount = 0
        For Each masterComp In AllSectionComponents
            For Each sectionCol In masterComp.Components
                For Each comp In sectionCol.Components
                    If comp.CompType.ToLower = "menu" Or comp.CompType.ToLower = "dynamicmenu" Then
                        mcount += 1
                    End If
                Next
            Next
        Next
        Return mcount
    End Function
    ''' <summary>
    ''' Index is the node's position among its siblings, so any node in the tree passes. A selected
    ''' node must exist, since SelectedNode is dereferenced first.
    ''' </summary>
    Public Sub UpdateCurrentTreeNodeLabel(ByVal val As String)
        If TreeViewPageComponents.SelectedNode.Index > -1 Then
            TreeViewPageComponents.SelectedNode.Text = val
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the values a component on the current page can bind to. For a view or edit page of
    ''' table Orders with fields Id and Total the list is "", ":id", "", ":data.Id", ":data.Total",
    ''' then "", then one ":ActiveUser." entry per login-table field.
    ''' </summary>
    Public Sub UpdateCurrentDesignPageBindFields()
        ActiveDesignPageFieldValueList.Clear()
        Dim ap As ActionPage = GetCurrentDesignPage()

        If ap.Type.ToLower() = "view" Or ap.Type.ToLower() = "edit" Then
            ' The table name is the combo text before the first "/", so "Orders/View" gives
            ' "Orders".
            Dim sss = PageCombobox.Text.Split("/")
            ' Home and Index are not table pages, so they get no record fields.
            If Not sss.First() = "Home" And Not sss.First() = "Index" Then
                Dim bb = (From t In ActiveTables
                     Where t.Name = sss.First()).FirstOrDefault()
                ' The prefix must name an active table, because bb is Nothing when FirstOrDefault
                ' finds none.
                Dim af = bb.Fields
                If Not af Is Nothing Then
                    ActiveDesignPageFieldValueList.Add("")
                    ActiveDesignPageFieldValueList.Add(":id")
                    ActiveDesignPageFieldValueList.Add("")
                    For Each atf In af
                        ActiveDesignPageFieldValueList.Add(":data." & atf.FieldName)
                    Next
                End If


            End If

        End If
        ActiveDesignPageFieldValueList.Add("")
        If LoginRegistrationConfig.isConfigured Then
            ' LoginTable must name an entry of ActiveTables, because First throws when nothing
            ' matches.
            Dim af = (From t In ActiveTables
                 Where t.Name = LoginRegistrationConfig.LoginTable).First()
            If Not af Is Nothing Then
                For Each atf In af.Fields
                    ActiveDesignPageFieldValueList.Add(":ActiveUser." & atf.FieldName)
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills ActivePageFieldsList from the fields of the page a page component embeds, then shows
    ''' that page type's settings object in the property grid.
    ''' </summary>
    Public Sub UpdatePageComponentProperty()
        Dim comp As PageComponent = ActiveComp.Component
        ' Table names are lowercased before comparing, but comp.TableName and comp.PageName are
        ' not, so they must be stored lowercase to match.
        Dim tfp As ActionPage = (From tb In ActiveTables
                                  Where tb.Name.ToLower = comp.TableName).FirstOrDefault().ActionPages.FirstOrDefault(Function(f) f.Name.ToLower = comp.PageName)
        Dim compType As String = tfp.Type.ToLower()
        ActivePageFieldsList.Clear()
        ' The leading empty entry comes before the field names.
        ActivePageFieldsList.Add("")
        If tfp.Type.ToLower() = "list" Then
            For Each lf In tfp.ListFields
                ActivePageFieldsList.Add(lf.FieldName)
            Next
        ElseIf tfp.Type.ToLower() = "view" Then
            For Each lf In tfp.ViewFields
                ActivePageFieldsList.Add(lf.FieldName)
            Next
        ElseIf tfp.Type.ToLower() = "edit" Or tfp.Type.ToLower() = "add" Then
            For Each lf In tfp.FormFields
                ActivePageFieldsList.Add(lf.FieldName)
            Next
        End If

        If compType = "list" Then
            ' Each of these needs the table to have edit, delete and view action pages, because
            ' Generate is read from FirstOrDefault without a check.
            Dim genEdit = tfp.Table.ActionPages.FirstOrDefault(Function(p) p.Type.ToLower() = "edit").Generate
            Dim genDelete = tfp.Table.ActionPages.FirstOrDefault(Function(p) p.Type.ToLower() = "delete").Generate
            Dim genView = tfp.Table.ActionPages.FirstOrDefault(Function(p) p.Type.ToLower() = "view").Generate

            ' The list component's Edit, View and Delete button options are shown only when the
            ' table generates those pages.
            SetBrowsableProperty(Of ListPageComponent)("EditButton", genEdit)
            SetBrowsableProperty(Of ListPageComponent)("ViewButton", genView)
            SetBrowsableProperty(Of ListPageComponent)("DeleteButton", genDelete)

            ' The grid shows the settings object matching the page type. For any other type the
            ' grid keeps its previous object.
            PageComponentPropertyGrid.SelectedObject = comp.ListComponent
        ElseIf compType = "view" Then
            PageComponentPropertyGrid.SelectedObject = comp.ViewComponent
        ElseIf compType = "edit" Then
            PageComponentPropertyGrid.SelectedObject = comp.EditComponent
        ElseIf compType = "add" Then
            PageComponentPropertyGrid.SelectedObject = comp.AddComponent
        End If
    End Sub

    ''' <summary>
    ''' A link containing "/" is resolved as a table action page: list targets show filter and order
    ''' options, view and edit targets show only RecordID, and any other target, or a link without
    ''' "/", hides all five.
    ''' </summary>
    Public Sub SetBrowsableButtonComponent()
        If CurrentButtonLinkInDesignPage.Contains("/") Then
            Dim ap As ActionPage = GetActionPageByLink(CurrentButtonLinkInDesignPage)

            If ap.Type.ToLower() = "list" Then
                SetBrowsableProperty(Of ButtonComponent)("FilterBy", True)
                SetBrowsableProperty(Of ButtonComponent)("FilterValue", True)
                SetBrowsableProperty(Of ButtonComponent)("OrderyBy", True)
                SetBrowsableProperty(Of ButtonComponent)("OrderType", True)
                SetBrowsableProperty(Of ButtonComponent)("RecordID", False)
            ElseIf ap.Type.ToLower() = "view" Or ap.Type.ToLower() = "edit" Then
                SetBrowsableProperty(Of ButtonComponent)("FilterBy", False)
                SetBrowsableProperty(Of ButtonComponent)("FilterValue", False)
                SetBrowsableProperty(Of ButtonComponent)("OrderyBy", False)
                SetBrowsableProperty(Of ButtonComponent)("OrderType", False)
                SetBrowsableProperty(Of ButtonComponent)("RecordID", True)
            Else
                SetBrowsableProperty(Of ButtonComponent)("FilterBy", False)
                SetBrowsableProperty(Of ButtonComponent)("FilterValue", False)
                SetBrowsableProperty(Of ButtonComponent)("OrderyBy", False)
                SetBrowsableProperty(Of ButtonComponent)("OrderType", False)
                SetBrowsableProperty(Of ButtonComponent)("RecordID", False)
            End If

        Else
            SetBrowsableProperty(Of ButtonComponent)("FilterBy", False)
            SetBrowsableProperty(Of ButtonComponent)("FilterValue", False)
            SetBrowsableProperty(Of ButtonComponent)("OrderyBy", False)
            SetBrowsableProperty(Of ButtonComponent)("OrderType", False)
            SetBrowsableProperty(Of ButtonComponent)("RecordID", False)
        End If


        ' Assigned after the browsable settings are applied, so the grid is filled with them in
        ' effect.
        PageComponentPropertyGrid.SelectedObject = ActiveComp.Component
    End Sub
End Class
