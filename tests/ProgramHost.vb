Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs the program's own forms on one UI thread, as the program does, and answers the modal
''' dialogs and message boxes that its code opens: each one is recorded in Shown and closed with
''' the next answer from Answers (OK when none is queued).
''' </summary>
Public Module ProgramHost
    Public ReadOnly Shown As New ConcurrentQueue(Of String)
    Public ReadOnly Answers As New ConcurrentQueue(Of DialogResult)
    Public DialogHandler As Func(Of Form, Boolean)
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private Started As Boolean = False

    Private Sub Start()
        If Started Then Return
        Started = True
        Dim ready As New ManualResetEventSlim(False)
        UiThread = New Thread(Sub()
                                  Dim closer As New Windows.Forms.Timer With {.Interval = 150}
                                  AddHandler closer.Tick, AddressOf CloseDialogs
                                  closer.Start()
                                  ready.Set()
                                  For Each a In Work.GetConsumingEnumerable()
                                      a()
                                  Next
                              End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        ready.Wait()
    End Sub

    Private Sub CloseDialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible Then
                Dim texts = String.Join(" | ", AllTexts(f).Where(Function(t) t <> ""))
                Shown.Enqueue(f.GetType().Name & ": " & f.Text & " | " & texts)
                If DialogHandler IsNot Nothing AndAlso DialogHandler(f) Then Continue For
                Dim answer As DialogResult = DialogResult.OK
                If Not Answers.TryDequeue(answer) Then answer = DialogResult.OK
                f.DialogResult = answer
            End If
        Next
    End Sub

    Private Iterator Function AllTexts(c As Control) As IEnumerable(Of String)
        For Each child As Control In c.Controls
            Yield child.Text
            For Each t In AllTexts(child)
                Yield t
            Next
        Next
    End Function

    ''' <summary>Runs the action on the UI thread and waits for it; its exception is thrown here.</summary>
    Public Sub OnUi(action As Action)
        Start()
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim(False)
            Work.Add(Sub()
                         Try
                             action()
                             Application.DoEvents()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI action did not finish: " & String.Join(" / ", Shown))
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Function OnUi(Of T)(f As Func(Of T)) As T
        Dim result As T
        OnUi(Sub() result = f())
        Return result
    End Function

    ''' <summary>
    ''' Clicks open a modal dialog of type T and fills it with fill, run from the dialog's own
    ''' message loop (so the message boxes it opens are answered); fill ends with the dialog's OK.
    ''' </summary>
    Public Sub InDialog(Of T As Form)(open As Action, fill As Action(Of T))
        Dim state = 0
        Dim failure As Exception = Nothing
        ProgramHost.DialogHandler = Function(f)
                                        Dim d = TryCast(f, T)
                                        If d Is Nothing Then Return False
                                        If state = 0 Then
                                            state = 1
                                            d.BeginInvoke(New MethodInvoker(Sub()
                                                                                Try
                                                                                    fill(d)
                                                                                Catch ex As Exception
                                                                                    failure = ex
                                                                                End Try
                                                                                state = 2
                                                                            End Sub))
                                        ElseIf state = 2 Then
                                            d.DialogResult = DialogResult.Cancel
                                        End If
                                        Return True
                                    End Function
        Try
            ProgramHost.OnUi(open)
        Finally
            ProgramHost.DialogHandler = Nothing
        End Try
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Empties the record of shown dialogs and returns what it held.</summary>
    Public Function TakeShown() As List(Of String)
        Dim list As New List(Of String)
        Dim s As String = Nothing
        While Shown.TryDequeue(s)
            list.Add(s)
        End While
        Return list
    End Function

    ''' <summary>The main window, started once the way the program starts it (its trial notice answered).</summary>
    Public Function Home() As VueRad.FormHome
        Return OnUi(Function()
                        Dim f = VueRad.My.MyProject.Forms.FormHome
                        If Not f.Visible Then f.Show()
                        Return f
                    End Function)
    End Function

    ''' <summary>
    ''' Makes a new project through the new-project dialog, as a user fills it in: kind is MYSQL,
    ''' POSTGRE or SQLITE; database is the database name, or the SQLite file's path. The program's
    ''' questions are answered as a user would: a SQLite file outside the project folder is copied
    ''' into it only when copySqlite is set, and a project already open is let go. On a database with no
    ''' tables the schema editor it opens is filled with manageDb. Returns the main window.
    ''' </summary>
    Public Function NewProject(kind As String, database As String, Optional projectDir As String = Nothing, Optional copySqlite As Boolean = False, Optional manageDb As Action(Of VueRad.FormManageDb) = Nothing) As VueRad.FormHome
        Dim main = Home()
        If kind = "SQLITE" Then Answers.Enqueue(If(copySqlite, DialogResult.Yes, DialogResult.No))
        If OnUi(Function() main.ActiveTables.Count) > 0 Then Answers.Enqueue(DialogResult.Yes)
        If projectDir Is Nothing Then projectDir = Path.Combine(Path.GetTempPath(), "vr-project-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        OnUi(Sub()
                 Dim f = VueRad.My.MyProject.Forms.FormNewProject
                 f.Show()
                 Select Case kind
                     Case "MYSQL" : f.OptionMysql.Checked = True
                     Case "POSTGRE" : f.Optionpostgre.Checked = True
                     Case Else : f.OptionSqlite.Checked = True
                 End Select
                 f.TxtProjectName.Text = "shop"
                 f.TxtProjectLocation.Text = projectDir
                 If kind = "SQLITE" Then
                     f.TxtSqliteFile.Text = database
                 Else
                     Dim server = If(kind = "MYSQL", TestDatabases.MySqlServer, TestDatabases.PostgreServer)
                     Dim parts = server.Split(";"c).Where(Function(p) p.Contains("=")).ToDictionary(Function(p) p.Split("="c)(0).ToLower(), Function(p) p.Split("="c)(1))
                     f.TxtDBServer.Text = parts("server")
                     f.TxtPort.Text = parts("port")
                     f.TxtDbUsername.Text = If(parts.ContainsKey("uid"), parts("uid"), parts("user id"))
                     f.TxtDbPaasword.Text = If(parts.ContainsKey("pwd"), parts("pwd"), parts("password"))
                     f.TxtDatabaseName.Text = database
                 End If
                 If manageDb Is Nothing Then f.Button1.PerformClick()
             End Sub)
        If manageDb IsNot Nothing Then InDialog(Sub() VueRad.My.MyProject.Forms.FormNewProject.Button1.PerformClick(), manageDb)
        Return main
    End Function

    ''' <summary>Disposes every form the program made, then runs the finalizers while the display is there.</summary>
    Public Sub Shutdown()
        OnUi(Sub()
                 Dim forms = VueRad.My.MyProject.Forms
                 For Each field In forms.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
                     Dim f = TryCast(field.GetValue(forms), Form)
                     If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Dispose()
                 Next
                 For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                     f.Dispose()
                 Next
                 GC.Collect()
                 GC.WaitForPendingFinalizers()
             End Sub)
    End Sub
    ''' <summary>Every node of a tree, depth first.</summary>
    Public Iterator Function AllNodes(nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each n As TreeNode In nodes
            Yield n
            For Each c In AllNodes(n.Nodes)
                Yield c
            Next
        Next
    End Function
End Module
