Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Newtonsoft.Json.Linq

''' <summary>Publishing a project the way its user does, and serving the result with php -S.</summary>
Public Module Publishing
    ''' <summary>
    ''' Publishes as the user does: the Publish button, the listed files whose path ends with one of
    ''' switchOff unticked in FormProjectPublish, then its Publish; the UI runs until the publish ends.
    ''' </summary>
    Public Sub Publish(home As FormHome, ParamArray switchOff As String())
        ' listed collects the path of every row of the dialog. It is checked afterwards so that a
        ' switchOff suffix matching no file fails the test instead of switching nothing off.
        Dim listed As New List(Of String)
        ProgramHost.DialogHandler = Function(f)
                                        Dim d = TryCast(f, FormProjectPublish)
                                        If d Is Nothing Then Return False
                                        For i = 0 To d.PublishFilesListBox.Items.Count - 1
                                            ' Row i is paired with PublishProjectFilesList(i), so
                                            ' this relies on the list box holding the files in
                                            ' that list's order.
                                            Dim p = home.SystemConfig.PublishProjectFilesList(i).Path
                                            listed.Add(p)
                                            ' A suffix such as "ProductsController.php" matches
                                            ' app\controllers\ProductsController.php. A suffix
                                            ' that matches several rows unticks each of them.
                                            If switchOff.Any(Function(s) p.EndsWith(s)) Then d.PublishFilesListBox.SetItemChecked(i, False)
                                        Next
                                        d.Button1.PerformClick()
                                        Return True
                                    End Function
        Try
            ProgramHost.OnUi(Sub()
                                 home.ToolStripButton2.PerformClick()
                                 ' The publish runs on BackgroundWorkerPublish. Pumping messages
                                 ' lets the callbacks it posts to the UI thread run while this
                                 ' loop holds that thread, and the loop checks IsBusy every 20 ms.
                                 While home.BackgroundWorkerPublish.IsBusy
                                     Application.DoEvents()
                                     Thread.Sleep(20)
                                 End While
                             End Sub)
        Finally
            ' Clearing the handler in Finally keeps a failed publish from leaving it set for later
            ' tests.
            ProgramHost.DialogHandler = Nothing
        End Try
        For Each s In switchOff
            Assert.Contains(listed, Function(p) p.EndsWith(s))
        Next
        ' The second argument is the failure message, so a failed publish reports its PublishLogs.
        Assert.True(ProgramHost.OnUi(Function() home.IsProjectPublished), ProgramHost.OnUi(Function() home.PublishLogs))
        Assert.Contains(ProgramHost.TakeShown(), Function(s) s.StartsWith("FormPublishCompleted:"))
    End Sub
End Module

''' <summary>The project folder served by php -S on a free loopback port, with one cookie session.</summary>
Public Class PublishedSite
    Implements IDisposable
    Private ReadOnly Php As Process
    Private ReadOnly Url As String
    Private ReadOnly Cookies As New CookieContainer
    Private ReadOnly Log As New Text.StringBuilder

    Sub New(dir As String)
        ' Port 0 lets the OS choose a free loopback port. The listener is only used to learn that
        ' number, so it is stopped before php binds it.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Url = "http://127.0.0.1:" & port & "/"
        ' With WorkingDirectory set to the project folder and no -t option, php -S serves that
        ' folder as its document root.
        Php = New Process With {.StartInfo = New ProcessStartInfo("php", "-S 127.0.0.1:" & port) With {
            .WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True}}
        ' Both of php's streams are gathered in Log, which Json adds to its failure message.
        AddHandler Php.ErrorDataReceived, AddressOf Received
        AddHandler Php.OutputDataReceived, AddressOf Received
        Php.Start()
        Php.BeginErrorReadLine()
        Php.BeginOutputReadLine()
        ' The loop tries to connect up to 100 times, 50 ms apart, which is about five seconds,
        ' until php accepts connections. If php never does, the loop simply ends and the first
        ' request fails.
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
        ' The data events arrive on other threads while Json reads Log from the test thread, so
        ' both sides lock it.
        SyncLock Log
            Log.AppendLine(e.Data)
        End SyncLock
    End Sub

    ''' <summary>Sends the request (a POST body of the given type) in the session; returns the status and the answer's text.</summary>
    Function Send(method As String, page As String, Optional body As Byte() = Nothing, Optional type As String = "application/x-www-form-urlencoded") As (Status As Integer, Text As String)
        Dim req = CType(WebRequest.Create(Url & page), HttpWebRequest)
        req.Method = method
        req.Proxy = Nothing
        ' The shared CookieContainer keeps the PHP session across calls, so the login in
        ' RegisterAndLogin holds for later requests.
        req.CookieContainer = Cookies
        If method = "POST" Then
            req.ContentType = type
            ' The request stream is opened even when there is no body, so a call such as Form with
            ' "" sends an empty POST.
            Using s = req.GetRequestStream()
                If body IsNot Nothing Then s.Write(body, 0, body.Length)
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

    Function Form(page As String, fields As String) As (Status As Integer, Text As String)
        Return Send("POST", page, Text.Encoding.UTF8.GetBytes(fields))
    End Function

    ''' <summary>Posts the file in the multipart form field "file".</summary>
    Function Upload(page As String, fileName As String, content As String) As (Status As Integer, Text As String)
        ' A new Guid in the boundary keeps it from appearing in the file's content.
        Dim b = "----vr" & Guid.NewGuid().ToString("N")
        Dim body = "--" & b & vbCrLf & "Content-Disposition: form-data; name=""file""; filename=""" & fileName & """" & vbCrLf &
            "Content-Type: application/octet-stream" & vbCrLf & vbCrLf & content & vbCrLf & "--" & b & "--" & vbCrLf
        Return Send("POST", page, Text.Encoding.UTF8.GetBytes(body), "multipart/form-data; boundary=" & b)
    End Function

    ''' <summary>Sends the request, checks that it answered 200 and returns its JSON.</summary>
    Function Json(a As (Status As Integer, Text As String)) As JObject
        ' On any status other than 200, the assert fails with the status, the body and php's log.
        If a.Status <> 200 Then
            SyncLock Log
                Assert.True(False, a.Status & " " & a.Text & vbLf & Log.ToString())
            End SyncLock
        End If
        ' JObject.Parse throws if the body is not a JSON object.
        Return JObject.Parse(a.Text)
    End Function

    ''' <summary>Registers the user (role User) through index/register, then logs in through index/login.</summary>
    Sub RegisterAndLogin(name As String)
        Dim reg As New JObject From {{"username", name}, {"email", name & "@shop.test"}, {"password", "pw1234"}, {"confirm_password", "pw1234"}, {"role", "User"}}
        Assert.True(CBool(Json(Send("POST", "index/register", Text.Encoding.UTF8.GetBytes(reg.ToString()), "application/json"))("success")))
        Assert.Equal(200, Form("index/login", "username=" & name & "&password=pw1234").Status)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is killed only if it is still running, and WaitForExit lets it end before
        ' the Process is disposed.
        If Not Php.HasExited Then Php.Kill()
        Php.WaitForExit()
        Php.Dispose()
    End Sub
End Class
