Imports System.Net
Imports System.Net.Sockets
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
    ''' the program offers it. Returns the database (for SQLite, the copy the site uses).
    ''' </summary>
    Private Shared Function StartProject(kind As String, dir As String) As String
        Dim db = TestDatabases.CreateShop(kind)
        ProgramHost.NewProject(kind, db, dir, copySqlite:=True)
        Assert.True(ProgramHost.Answers.IsEmpty)
        ProgramHost.TakeShown()
        Return If(kind = "SQLITE", Path.Combine(dir, "db", Path.GetFileName(db)), db)
    End Function

    Private Shared Function NewDir() As String
        Return Path.Combine(Path.GetTempPath(), "vr-publish-" & Guid.NewGuid().ToString("N").Substring(0, 8))
    End Function

    ''' <summary>
    ''' Publishes as the user does: the Publish button, the listed files whose path ends with one of
    ''' switchOff unticked in FormProjectPublish, then its Publish; the UI runs until the publish ends.
    ''' </summary>
    Private Shared Sub Publish(home As FormHome, ParamArray switchOff As String())
        Dim listed As New List(Of String)
        ProgramHost.DialogHandler = Function(f)
                                        Dim d = TryCast(f, FormProjectPublish)
                                        If d Is Nothing Then Return False
                                        For i = 0 To d.PublishFilesListBox.Items.Count - 1
                                            Dim p = home.SystemConfig.PublishProjectFilesList(i).Path
                                            listed.Add(p)
                                            If switchOff.Any(Function(s) p.EndsWith(s)) Then d.PublishFilesListBox.SetItemChecked(i, False)
                                        Next
                                        d.Button1.PerformClick()
                                        Return True
                                    End Function
        Try
            ProgramHost.OnUi(Sub()
                                 home.ToolStripButton2.PerformClick()
                                 While home.BackgroundWorkerPublish.IsBusy
                                     Application.DoEvents()
                                     Thread.Sleep(20)
                                 End While
                             End Sub)
        Finally
            ProgramHost.DialogHandler = Nothing
        End Try
        For Each s In switchOff
            Assert.Contains(listed, Function(p) p.EndsWith(s))
        Next
        Assert.True(ProgramHost.OnUi(Function() home.IsProjectPublished), ProgramHost.OnUi(Function() home.PublishLogs))
        Assert.Contains(ProgramHost.TakeShown(), Function(s) s.StartsWith("FormPublishCompleted:"))
    End Sub

    ''' <summary>The project folder served by php -S on a free loopback port while it lives.</summary>
    Private Class Site
        Implements IDisposable
        Private ReadOnly Php As Process
        Private ReadOnly Url As String
        Private ReadOnly Log As New Text.StringBuilder

        Sub New(dir As String)
            Dim l As New TcpListener(IPAddress.Loopback, 0)
            l.Start()
            Dim port = CType(l.LocalEndpoint, IPEndPoint).Port
            l.Stop()
            Url = "http://127.0.0.1:" & port & "/"
            Php = New Process With {.StartInfo = New ProcessStartInfo("php", "-S 127.0.0.1:" & port) With {
                .WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True}}
            AddHandler Php.ErrorDataReceived, AddressOf Received
            AddHandler Php.OutputDataReceived, AddressOf Received
            Php.Start()
            Php.BeginErrorReadLine()
            Php.BeginOutputReadLine()
            For i = 1 To 100
                Try
                    Using c As New TcpClient("127.0.0.1", port)
                    End Using
                    Exit For
                Catch ex As SocketException
                    Thread.Sleep(50)
                End Try
            Next
        End Sub

        Private Sub Received(sender As Object, e As DataReceivedEventArgs)
            SyncLock Log
                Log.AppendLine(e.Data)
            End SyncLock
        End Sub

        ''' <summary>Sends the request (form: a form-encoded body); returns the status and the answer's text.</summary>
        Function Send(method As String, page As String, Optional form As String = Nothing) As (Status As Integer, Text As String)
            Dim req = CType(WebRequest.Create(Url & page), HttpWebRequest)
            req.Method = method
            req.Proxy = Nothing
            If method = "POST" Then
                req.ContentType = "application/x-www-form-urlencoded"
                Dim body = Text.Encoding.UTF8.GetBytes(If(form, ""))
                Using s = req.GetRequestStream()
                    s.Write(body, 0, body.Length)
                End Using
            End If
            Dim resp As HttpWebResponse
            Try
                resp = CType(req.GetResponse(), HttpWebResponse)
            Catch ex As WebException When ex.Response IsNot Nothing
                resp = CType(ex.Response, HttpWebResponse)
            End Try
            Using r As New StreamReader(resp.GetResponseStream())
                Return (CInt(resp.StatusCode), r.ReadToEnd())
            End Using
        End Function

        ''' <summary>Sends the request, checks that it answered 200 and returns its JSON.</summary>
        Function Json(method As String, page As String, Optional form As String = Nothing) As JObject
            Dim a = Send(method, page, form)
            If a.Status <> 200 Then
                SyncLock Log
                    Assert.True(False, method & " " & page & ": " & a.Status & " " & a.Text & vbLf & Log.ToString())
                End SyncLock
            End If
            Return JObject.Parse(a.Text)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If Not Php.HasExited Then Php.Kill()
            Php.WaitForExit()
            Php.Dispose()
        End Sub
    End Class

    <Theory>
    <InlineData("MYSQL")>
    <InlineData("POSTGRE")>
    <InlineData("SQLITE")>
    Public Sub PublishedSiteListsAddsEditsViewsAndDeletesRows(kind As String)
        Dim dir = NewDir()
        Dim db = StartProject(kind, dir)
        Publish(ProgramHost.Home())
        Dim rows = Function(sql As String) TestDatabases.Query(kind, db, sql)
        Using site As New Site(dir)
            Dim home = site.Send("GET", "")
            Assert.Equal(200, home.Status)
            Assert.Contains("<div id=""app"">", home.Text)

            Dim list = site.Json("GET", "products/list")
            Assert.Equal(2, CInt(list("total_records")))
            Assert.Equal({"Atlas", "Chess"}, list("records").Select(Function(r) CStr(r("title"))).OrderBy(Function(t) t).ToArray())

            Dim added = site.Json("POST", "products/add", "title=Dice&price=3.5&category_id=2")
            Assert.True(CBool(added("success")))
            Dim id = CStr(added("id"))
            Assert.Equal({"Dice"}, rows("SELECT title FROM products WHERE id = " & id))
            Assert.Equal("Dice", CStr(site.Json("GET", "products/view/" & id)("title")))
            Assert.Equal("Dice", CStr(site.Json("GET", "products/edit/" & id)("title")))

            Assert.True(CBool(site.Json("POST", "products/edit/" & id, "title=Domino&price=4&category_id=2")("success")))
            Assert.Equal({"Domino"}, rows("SELECT title FROM products WHERE id = " & id))

            Assert.Equal(1, CInt(site.Json("POST", "products/delete/" & id)("deleted")))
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
        Using site As New Site(dir)
            Assert.Equal(404, site.Send("GET", "categories/list").Status)
            Assert.Equal(2, CInt(site.Json("GET", "products/list")("total_records")))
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
