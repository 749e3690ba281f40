Imports System.Runtime.CompilerServices

<Collection("Program")>
Public Class StartTests
    <Fact>
    Public Sub StartsWithDataFolderAndShowsTrialNotice()
        If RunsInChild() Then Return
        Dim home = StartInChild()
        Dim shown = ProgramHost.TakeShown()
        Assert.Contains(shown, Function(s) s.StartsWith("FormTrialExpired") AndAlso s.Contains("30 of 30"))
        Assert.False(ProgramHost.OnUi(Function() home.CloseApp))
        Assert.True(ProgramHost.OnUi(Function() home.Visible))
        ' The trial start is stored, so that it can run out.
        Dim machine = AppFunc.md5(Environment.MachineName)
        Dim stored = AppFunc.AES_Decrypt(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\" & machine, machine, Nothing), "TRIAL_KEY_PLACEHOLDER")
        Assert.InRange(Date.Now - Date.Parse(stored), TimeSpan.Zero, TimeSpan.FromMinutes(5))
        MarkChildRan()
    End Sub

    ''' <summary>
    ''' A start that closes the program would close this run's shared main window, so the calling
    ''' test runs again in a child test run under the same display, with its own HOME (so its own
    ''' registry), from this folder or from a copy of it without Components. Here it returns True
    ''' once the child passed; in the child it returns False for the case asked for (which then
    ''' runs and leaves a mark) and True for any other.
    ''' </summary>
    Private Shared Function RunsInChild(Optional key As String = "", Optional withoutComponents As Boolean = False, <CallerMemberName> Optional test As String = Nothing) As Boolean
        Dim asked = Environment.GetEnvironmentVariable("VUERAD_START_CHILD")
        If asked IsNot Nothing Then Return asked <> test & key
        Dim temp = Path.Combine(Path.GetTempPath(), "vr-start-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim bin = Path.GetDirectoryName(GetType(StartTests).Assembly.Location)
        Directory.CreateDirectory(Path.Combine(temp, "home"))
        If withoutComponents Then
            For Each f In Directory.GetFiles(bin)
                File.Copy(f, Path.Combine(temp, Path.GetFileName(f)))
            Next
            bin = temp
        End If
        Try
            Dim run As New ProcessStartInfo("mono", "xunit.console.exe VueRad.Tests.dll -noappdomain -parallel none -noshadow -method VueRad.Tests.StartTests." & test) With {
                .WorkingDirectory = bin, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            run.EnvironmentVariables("HOME") = Path.Combine(temp, "home")
            run.EnvironmentVariables("VUERAD_START_CHILD") = test & key
            Using p = Process.Start(run)
                Dim output = p.StandardOutput.ReadToEndAsync()
                Dim errors = p.StandardError.ReadToEndAsync()
                If Not p.WaitForExit(180000) Then p.Kill()
                p.WaitForExit()
                Assert.True(p.ExitCode = 0 AndAlso File.Exists(Path.Combine(temp, "home", "ran")), output.Result & errors.Result)
            End Using
        Finally
            Directory.Delete(temp, True)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Starts the main window in the child run, as ProgramHost.Home does. A window that closes
    ''' itself while loading is disposed before Show ends, and Mono's Show then throws.
    ''' </summary>
    Private Shared Function StartInChild() As FormHome
        Return ProgramHost.OnUi(Function()
                                    Dim f = VueRad.My.MyProject.Forms.FormHome
                                    Try
                                        f.Show()
                                    Catch ex As ObjectDisposedException
                                    End Try
                                    Return f
                                End Function)
    End Function

    Private Shared Sub MarkChildRan()
        File.WriteAllText(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "ran"), "")
    End Sub

    <Theory>
    <InlineData(DialogResult.OK)>
    <InlineData(DialogResult.Cancel)>
    Public Sub ExpiredTrialClosesTheProgramHoweverTheNoticeIsClosed(answer As DialogResult)
        If RunsInChild(answer.ToString()) Then Return
        ' The trial start date as CheckTrialPeriod stores it, older than TrialMaxPeriod (30 days).
        Dim machine = AppFunc.md5(Environment.MachineName)
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\" & machine, machine, AppFunc.AES_Encrypt(Date.Now.AddDays(-31).ToString(), "TRIAL_KEY_PLACEHOLDER"))
        ProgramHost.Answers.Enqueue(answer)
        Dim home = StartInChild()
        Dim shown = ProgramHost.TakeShown()
        Assert.Contains(shown, Function(s) s.StartsWith("FormTrialExpired") AndAlso s.Contains("has expired"))
        Assert.True(ProgramHost.OnUi(Function() home.CloseApp))
        Assert.True(ProgramHost.OnUi(Function() home.IsDisposed))
        MarkChildRan()
    End Sub

    <Fact>
    Public Sub UnreadableTrialStartClosesTheProgram()
        If RunsInChild() Then Return
        Dim machine = AppFunc.md5(Environment.MachineName)
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\" & machine, machine, "edited")
        Dim home = StartInChild()
        Assert.Contains(ProgramHost.TakeShown(), Function(s) s.StartsWith("MessageBoxForm: Trial Software Failed to Start"))
        Assert.True(ProgramHost.OnUi(Function() home.IsDisposed))
        MarkChildRan()
    End Sub

    <Fact>
    Public Sub StartWithoutComponentsSaysSoAndCloses()
        If RunsInChild(withoutComponents:=True) Then Return
        Dim home = StartInChild()
        Dim shown = ProgramHost.TakeShown()
        Assert.Equal(1, shown.Count)
        Assert.StartsWith("MessageBoxForm: Missing Dependencies", shown(0))
        Assert.True(ProgramHost.OnUi(Function() home.IsDisposed))
        MarkChildRan()
    End Sub
End Class
