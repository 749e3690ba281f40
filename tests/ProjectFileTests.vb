Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Tests in the xUnit collection "Program" never run in parallel with each other. That matters here
''' because each test drives the shared ProgramHost and sets its static DialogHandler and Answers.
''' </summary>
<Collection("Program")>
Public Class ProjectFileTests
    ''' <summary>A new project on a fresh shop database: the SQLite file is not copied, and a loaded project is disconnected.</summary>
    Private Shared Function StartProject(kind As String) As FormHome
        Return ProgramHost.NewProject(kind, TestDatabases.CreateShop(kind))
    End Function

    ''' <summary>Runs action on the UI thread; the dialog of the named type that it opens is filled by fill, other dialogs get the usual answers.</summary>
    Private Shared Sub WithDialog(typeName As String, fill As Action(Of Form), action As Action)
        ' An exception from fill is stored here instead of escaping the handler. It is rethrown
        ' once action has returned, so the test still fails with fill's message.
        Dim failure As Exception = Nothing
        ProgramHost.DialogHandler = Function(f)
                                        ' Dialogs are matched by runtime type name only, so every
                                        ' dialog of that type opened during action goes through
                                        ' fill, not just the first.
                                        If f.GetType().Name <> typeName Then Return False
                                        Try
                                            fill(f)
                                        Catch ex As Exception
                                            failure = ex
                                            ' Setting DialogResult on a modal form closes it, so
                                            ' action can return even though fill failed part-way.
                                            f.DialogResult = DialogResult.Cancel
                                        End Try
                                        Return True
                                    End Function
        Try
            ProgramHost.OnUi(action)
        Finally
            ' Clearing the handler in Finally keeps a throwing action from leaving this test's
            ' handler in place for the next test.
            ProgramHost.DialogHandler = Nothing
        End Try
        ' Wrapping keeps fill's message as the failure text, with the original exception and its
        ' stack as InnerException.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Changes a property as the grid's editor does: writes the value, then raises PropertyValueChanged.</summary>
    Friend Shared Sub EditInGrid(grid As PropertyGrid, label As String, value As Object)
        ' Walking up from the selected item reaches the grid's root, so Items searches every
        ' category and property and not only the selected item's siblings.
        Dim root = grid.SelectedGridItem
        While root.Parent IsNot Nothing
            root = root.Parent
        End While
        ' First returns the first item with that label in depth-first order, and throws
        ' InvalidOperationException if no item has that label.
        Dim item = Items(root).First(Function(i) i.Label = label)
        Dim old = item.Value
        ' The value is set as given, with no conversion from text, so it must already have the
        ' property's type, e.g. the Integer 9 for QueryLimit.
        item.PropertyDescriptor.SetValue(grid.SelectedObject, value)
        ' OnPropertyValueChanged is protected, so it is reached by reflection. Raising it after
        ' the write hands the handlers the item and the old value, as a user's edit would.
        GetType(PropertyGrid).GetMethod("OnPropertyValueChanged", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New PropertyValueChangedEventArgs(item, old)})
    End Sub

    ''' <summary>
    ''' Yields depth-first, each item before its children, so a category comes before the properties
    ''' inside it.
    ''' </summary>
    Private Shared Iterator Function Items(parent As GridItem) As IEnumerable(Of GridItem)
        For Each i As GridItem In parent.GridItems
            Yield i
            For Each c In Items(i)
                Yield c
            Next
        Next
    End Function

    ''' <summary>Presses the Save/Open button of the program's file dialog, which holds the FileName the test gave it.</summary>
    Private Shared Sub AcceptFileDialog(dialog As Form)
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
    End Sub

    <Fact>
    Public Sub SavedProjectOpensAgainWithTablesPageSettingAndDatabase()
        ' Eight hex digits of a new Guid give a name such as vr-1a2b3c4d.ppm, so separate runs do
        ' not collide.
        Dim file = Path.Combine(Path.GetTempPath(), "vr-" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".ppm")
        Dim home = StartProject("MYSQL")
        ' settings is a lambda so it can be read twice, after the save and after the open, and
        ' compared as one joined string. Both calls run on the UI thread: inside action and inside
        ' OnUi.
        Dim settings = Function() String.Join("|", home.ProjectDatabaseServer, home.ProjectDatabasePort, home.ProjectDatabaseUser, home.ProjectDatabaseUserPassword, home.ProjectDatabaseName, home.SystemConfig.DatabaseType, home.SystemConfig.ConnectionString)
        Dim saved As String = Nothing
        WithDialog("DialogForm", AddressOf AcceptFileDialog, Sub()
                                                                    ' RecordLimit is set to 7, not its default, so the
                                                                    ' check after opening shows that page settings
                                                                    ' travel through the file.
                                                                    home.ActiveTables.First(Function(t) t.Name = "products").ActionPages.First(Function(p) p.Type = "list").ListPageProperty.RecordLimit = 7
                                                                    ' FileName is set before the button is pressed, so
                                                                    ' the file dialog that AcceptFileDialog accepts
                                                                    ' already holds the path.
                                                                    home.DailogSaveProject.FileName = file
                                                                    home.ToolStripButton1.PerformClick()
                                                                    saved = settings()
                                                                End Sub)
        Assert.True(IO.File.Exists(file))

        ' The window this call returns is ignored; the checks below go on through home.
        StartProject("SQLITE")
        ProgramHost.Answers.Enqueue(DialogResult.Yes) ' disconnect the SQLite project
        ProgramHost.Answers.Enqueue(DialogResult.No)  ' without saving it
        WithDialog("DialogForm", AddressOf AcceptFileDialog, Sub()
                                                                    home.DailogOpenProject.FileName = file
                                                                    ' Opening uses the two queued answers for the SQLite
                                                                    ' project and the file dialog for the path.
                                                                    home.ToolStripButton5.PerformClick()
                                                                End Sub)
        ProgramHost.OnUi(Sub()
                             Assert.Equal(saved, settings())
                             ' The names are sorted, so the check does not depend on the order in
                             ' which tables are loaded.
                             Assert.Equal({"categories", "product_list", "products"}, home.ActiveTables.Select(Function(t) t.Name).OrderBy(Function(n) n).ToArray())
                             Assert.Equal(7, home.ActiveTables.First(Function(t) t.Name = "products").ActionPages.First(Function(p) p.Type = "list").ListPageProperty.RecordLimit)
                             Assert.Equal(file, home.ProjectObjectFilePath)
                         End Sub)
    End Sub

    <Fact>
    Public Sub ThemeChosenInThemeDialogBecomesProjectTheme()
        Dim home = StartProject("SQLITE")
        Dim chosen As TemplateDirInfo = Nothing
        ' TemplateInfo is first replaced with a new object, so Assert.Same below holds only if the
        ' dialog stores the listed entry itself.
        ProgramHost.OnUi(Sub() home.SystemConfig.TemplateInfo = New TemplateDirInfo("other", "other\themes\other.css"))
        WithDialog("FormProjectTheme", Sub(d)
                                            Dim f = DirectCast(d, FormProjectTheme)
                                            f.ComboBoxThemeSelect.SelectedIndex = 0
                                            ' chosen is the list's own object; the final assert
                                            ' requires that very instance, not an equal copy.
                                            chosen = f.ThemeList(0)
                                            f.Button1.PerformClick()
                                        End Sub, Sub() home.ToolStripButton11.PerformClick())
        Assert.Same(chosen, ProgramHost.OnUi(Function() home.SystemConfig.TemplateInfo))
    End Sub

    <Fact>
    Public Sub SettingsDialogsChangeAppSettingsAndProjectSettings()
        Dim home = StartProject("SQLITE")
        ' The current QueryLimit is kept and restored in Finally, because the dialog writes the
        ' new value to the file at AppSettingPath.
        Dim limit = ProgramHost.OnUi(Function() home.AppSettings.QueryLimit)
        Try
            WithDialog("FormGeneralSettings", Sub(d)
                                                   Dim f = DirectCast(d, FormGeneralSettings)
                                                   ' TxtApply is ticked before the edit; the check that
                                                   ' every page has a RecordLimit of 9 relies on the
                                                   ' new limit being applied to the project's pages
                                                   ' too.
                                                   f.TxtApply.Checked = True
                                                   EditInGrid(f.PropertyGrid1, "QueryLimit", 9)
                                                   f.Button1.PerformClick()
                                               End Sub, Sub() home.ToolStripMenuItem2.PerformClick())
            WithDialog("FormProjectSettings", Sub(d)
                                                   Dim f = DirectCast(d, FormProjectSettings)
                                                   EditInGrid(f.PropertyGrid1, "SiteName", "My Shop")
                                                   f.Button1.PerformClick()
                                               End Sub, Sub() home.ToolStripButton3.PerformClick())
            ProgramHost.OnUi(Sub()
                                 Assert.Equal(9, home.AppSettings.QueryLimit)
                                 Assert.All(home.ActiveTables.SelectMany(Function(t) t.ActionPages), Sub(p) Assert.Equal(9, p.ListPageProperty.RecordLimit))
                                 Using s = IO.File.OpenRead(home.AppSettingPath)
                                     ' Reading the file back with BinaryFormatter checks what was
                                     ' written to disk, not just the object in memory.
                                     Assert.Equal(9, DirectCast(New BinaryFormatter().Deserialize(s), SystemDefaultSettings).QueryLimit)
                                 End Using
                                 Assert.Equal("My Shop", home.SystemConfig.SiteName)
                             End Sub)
        Finally
            ' This runs even when an assert above failed, and SaveAppSettings writes the restored
            ' value back to the file.
            ProgramHost.OnUi(Sub()
                                 home.AppSettings.QueryLimit = limit
                                 home.SaveAppSettings()
                             End Sub)
        End Try
    End Sub
End Class
