' Handles selection changes in the page-component tree and resolves "table/page" path strings to
' tables and action pages. When a node is selected, the handler records the node, its index and
' its parent's index, and stores the node's Tag as ActiveComp. It then branches on the tag's
' runtime type. Each branch sets which properties the property grid may show, points
' CurrentDashList at the list the selected item belongs to, and enables or disables the delete
' button. The path helpers split the text in PageCombobox on "/" and look the parts up in
' ActiveTables.
Imports Newtonsoft.Json
Partial Public Class FormHome
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every branch reads ActiveComp and its members late bound, so a missing member shows up as a
    ''' runtime exception. The outer Catch turns any such exception into a message box, so the
    ''' handler itself never throws.
    ''' </summary>
    Private Sub TreeViewPageComponents_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewPageComponents.AfterSelect
        Try
            SelectedTreeIndex = e.Node.Index
            SelectedNode = e.Node
            ' The Tag holds the model object behind the node, and each branch below decides what
            ' to do from its runtime type.
            ActiveComp = e.Node.Tag
            If (e.Node.Parent IsNot Nothing) Then
                SelectedParentIndex = e.Node.Parent.Index
            Else
                ' A parent index of -1 marks a node at the tree's root.
                SelectedParentIndex = -1
            End If
            ' FName is the namespace-qualified type name, and the branches compare it as a string
            ' against GetType(...).ToString().
            Dim FName As String = ActiveComp.GetType().ToString()
            If FName = GetType(DashboardComponents).ToString() Then
                ' The inner component is told apart by its short type name, not by its type.
                If ActiveComp.Component.GetType().Name = "PageComponent" Then
                    UpdatePageComponentProperty() 'update the property of the pagecomponent
                Else
                    If ActiveComp.Component.GetType().Name = "TabPageComponent" Then
                        Dim AF As TabPageComponent = CType(ActiveComp.Component, TabPageComponent)
                        ' DisplayAs decides which TabPageComponent properties are browsable.
                        ' FormWizard shows the theme, header and wizard properties and hides the
                        ' four navigation ones. TabPage does the reverse. Modal and Accordion hide
                        ' all eight. Any other value leaves the earlier settings as they were.
                        If AF.DisplayAs = "FormWizard" Then
                            Me.SetBrowsableProperty(Of TabPageComponent)("ThemeColor", True)
                            Me.SetBrowsableProperty(Of TabPageComponent)("HeaderTitle", True)
                            Me.SetBrowsableProperty(Of TabPageComponent)("HeaderSubTitle", True)
                            Me.SetBrowsableProperty(Of TabPageComponent)("WizardStyle", True)
                            Me.SetBrowsableProperty(Of TabPageComponent)("NavType", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("TabOrientation", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("Justfied", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("Card", False)
                        ElseIf AF.DisplayAs = "TabPage" Then
                            Me.SetBrowsableProperty(Of TabPageComponent)("ThemeColor", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("NavType", True)
                            Me.SetBrowsableProperty(Of TabPageComponent)("TabOrientation", True)
                            Me.SetBrowsableProperty(Of TabPageComponent)("Justfied", True)
                            Me.SetBrowsableProperty(Of TabPageComponent)("Card", True)
                            Me.SetBrowsableProperty(Of TabPageComponent)("HeaderTitle", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("HeaderSubTitle", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("WizardStyle", False)
                        ElseIf AF.DisplayAs = "Modal" Then
                            Me.SetBrowsableProperty(Of TabPageComponent)("ThemeColor", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("NavType", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("TabOrientation", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("Justfied", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("Card", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("HeaderTitle", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("HeaderSubTitle", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("WizardStyle", False)
                        ElseIf AF.DisplayAs = "Accordion" Then
                            Me.SetBrowsableProperty(Of TabPageComponent)("ThemeColor", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("NavType", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("TabOrientation", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("Justfied", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("Card", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("HeaderTitle", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("HeaderSubTitle", False)
                            Me.SetBrowsableProperty(Of TabPageComponent)("WizardStyle", False)
                        End If
                    End If

                    ' A button saves its LinkPath before SetBrowsableButtonComponent runs. Every
                    ' other inner component except PageComponent is put straight into the grid.
                    If ActiveComp.Component.GetType() = GetType(ButtonComponent) Then
                        CurrentButtonLinkInDesignPage = ActiveComp.Component.LinkPath
                        SetBrowsableButtonComponent()
                    Else
                        Me.PageComponentPropertyGrid.SelectedObject = ActiveComp.Component
                    End If

                    ' The main page component can't be deleted from here.
                    If ActiveComp.Component.GetType().Name = "MainPageComponent" Then
                        ButtonDeletePageComponent.Enabled = False
                    Else
                        ButtonDeletePageComponent.Enabled = True
                    End If
                End If

                'Even though updating the PageComponents..We need to also update the current list of the child components.
                'So that we can fill databind if necessary
                Dim ParentComp As Object = e.Node.Parent.Tag
                ' The parent Tag is either a DashboardComponents wrapper, whose Component holds
                ' the Components list, or an object that exposes Components itself.
                ' CurrentDashList becomes that sibling list.
                If ParentComp.GetType() = GetType(DashboardComponents) Then
                    CurrentDashList = ParentComp.Component.Components
                Else
                    CurrentDashList = ParentComp.Components
                End If
                ' Exit Sub skips the final grid assignment, so the grid keeps the inner component
                ' chosen above rather than the DashboardComponents wrapper.
                Exit Sub
            ElseIf FName = GetType(PageSectionsComponents).ToString() Then
                ' A section node always lists against AllSectionComponents, whatever its parent
                ' is.
                CurrentDashList = AllSectionComponents

                'We will update the list to main page if main page component item has been already added
                Dim ParentMainPageAlreadyAdded As Boolean = False
                ' Nested sections and their components are searched for CompType "MainPage". Exit
                ' For leaves only the inner loop, but the flag stays True. The empty Catch
                ' swallows any error partway through, and the flag keeps whatever had been found
                ' by then.
                Try
                    For Each Sec In ActiveComp.Components
                        For Each Comp As DashboardComponents In Sec.Components
                            If (Comp.CompType = "MainPage") Then
                                ParentMainPageAlreadyAdded = True
                                Exit For
                            End If
                        Next
                    Next
                Catch ex As Exception

                End Try
                ' A section that holds a MainPage component anywhere can't be deleted.
                If ParentMainPageAlreadyAdded Then
                    ButtonDeletePageComponent.Enabled = False
                Else
                    ButtonDeletePageComponent.Enabled = True
                End If

            ElseIf FName = GetType(TabPage).ToString() Then
                ' The parent of a TabPage node is cast to the DashboardComponents that wraps the
                ' TabPageComponent owning the page. CType throws if the parent is anything else.
                Dim TP As DashboardComponents = CType(e.Node.Parent.Tag, DashboardComponents) 'tabcomponent
                Dim AF As TabPageComponent = CType(TP.Component, TabPageComponent)
                ' The sibling list for a tab page is its owner's Pages collection.
                CurrentDashList = AF.Pages

                ' The owner's DisplayAs picks which TabPage properties are browsable. FormWizard
                ' shows SubmitOnNext and NextButtonText. Modal shows the six modal properties.
                ' Accordion shows only AccordionWrapperClass. TabPage hides all nine.
                If AF.DisplayAs = "FormWizard" Then
                    Me.SetBrowsableProperty(Of TabPage)("SubmitOnNext", True)
                    Me.SetBrowsableProperty(Of TabPage)("NextButtonText", True)
                    Me.SetBrowsableProperty(Of TabPage)("AccordionWrapperClass", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalSizeOrWidth", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalCancelButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalOkayButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalBackdrop", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalButtonClass", False)
                ElseIf AF.DisplayAs = "TabPage" Then
                    Me.SetBrowsableProperty(Of TabPage)("SubmitOnNext", False)
                    Me.SetBrowsableProperty(Of TabPage)("NextButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("AccordionWrapperClass", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalSizeOrWidth", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalCancelButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalOkayButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalBackdrop", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalButtonClass", False)
                ElseIf AF.DisplayAs = "Modal" Then
                    Me.SetBrowsableProperty(Of TabPage)("SubmitOnNext", False)
                    Me.SetBrowsableProperty(Of TabPage)("NextButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("AccordionWrapperClass", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalSizeOrWidth", True)
                    Me.SetBrowsableProperty(Of TabPage)("ModalCancelButtonText", True)
                    Me.SetBrowsableProperty(Of TabPage)("ModalOkayButtonText", True)
                    Me.SetBrowsableProperty(Of TabPage)("ModalBackdrop", True)
                    Me.SetBrowsableProperty(Of TabPage)("ModalButtonText", True)
                    Me.SetBrowsableProperty(Of TabPage)("ModalButtonClass", True)
                ElseIf AF.DisplayAs = "Accordion" Then
                    Me.SetBrowsableProperty(Of TabPage)("SubmitOnNext", False)
                    Me.SetBrowsableProperty(Of TabPage)("NextButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("AccordionWrapperClass", True)
                    Me.SetBrowsableProperty(Of TabPage)("ModalSizeOrWidth", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalCancelButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalOkayButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalBackdrop", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalButtonText", False)
                    Me.SetBrowsableProperty(Of TabPage)("ModalButtonClass", False)
                End If
            ElseIf FName = GetType(SectionsColumnsComponents).ToString() Then
                ' The parent is resolved the same way as for a dashboard component: through the
                ' wrapper's Component, or the parent's own Components.
                Dim ParentComp As Object = e.Node.Parent.Tag
                If ParentComp.GetType() = GetType(DashboardComponents) Then
                    CurrentDashList = ParentComp.Component.Components
                Else
                    CurrentDashList = ParentComp.Components
                End If
                'We will update the list to main page if main page component item has been already added
                Dim ParentMainPageAlreadyAdded As Boolean = False

                ' The GoTo jumps out at the first MainPage child, as Exit For would. This loop has
                ' no inner Try, so an error here reaches the outer message box.
                For Each Comp As DashboardComponents In ActiveComp.Components
                    If (Comp.CompType = "MainPage") Then
                        ParentMainPageAlreadyAdded = True
                        GoTo AddSectionColumnComponentToMainPageAlreadyAdded
                    End If
                Next
AddSectionColumnComponentToMainPageAlreadyAdded:
                If ParentMainPageAlreadyAdded Then
                    ButtonDeletePageComponent.Enabled = False
                Else
                    ButtonDeletePageComponent.Enabled = True
                End If
            End If
            ' Sections, tab pages, columns and any unmatched type reach this line, and the grid
            ' edits the node's Tag object itself.
            Me.PageComponentPropertyGrid.SelectedObject = ActiveComp
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Example: "Orders/Edit" gives table "Orders" and page "Edit". For "a/b/c" only the first and
    ''' last parts are used and "b" is ignored. A path without "/" returns Nothing.
    ''' </summary>
    Public Function GetActionPageByLink(Pagepath As String) As ActionPage
        'We will find the actionpage the path refered to
        If Pagepath.Contains("/") = False Then Return Nothing
        Dim Path() As String = Pagepath.Split("/")
        Dim tableName As String = Path.First()
        Dim PageName As String = Path.Last()
        ' Both names are compared exactly, so case matters. FirstOrDefault returns Nothing when no
        ' page in the table has that name.
        Dim RowPage As ActionPage = Me.ActiveTables.FirstOrDefault(Function(e) e.Name = tableName).ActionPages.FirstOrDefault(Function(e) e.Name = PageName) 'active link id
        Return RowPage
    End Function
    ''' <summary>
    ''' The page chosen in PageCombobox is treated as a "table/page" path.
    ''' </summary>
    Public Function GetCurrentDesignPage() As ActionPage
        Return GetActionPageByLink(Me.PageCombobox.Text)
    End Function
    ''' <summary>
    ''' Parses the combobox text the same way as GetActionPageByLink but stops at the table. It
    ''' returns Nothing when there is no "/" or no table has the first part's name.
    ''' </summary>
    Public Function GetCurrentDesignTable() As DBTable
        If Me.PageCombobox.Text.Contains("/") = False Then Return Nothing
        Dim Path() As String = Me.PageCombobox.Text.Split("/")
        Dim tableName As String = Path.First()
        Return Me.ActiveTables.FirstOrDefault(Function(e) e.Name = tableName) 'active link id
    End Function

End Class
