<Collection("Program")>
Public Class StartTests
    <Fact>
    Public Sub StartsWithDataFolderAndShowsTrialNotice()
        Dim home = ProgramHost.OnUi(Function()
                                        Dim f = VueRad.My.MyProject.Forms.FormHome
                                        f.Show()
                                        Return f
                                    End Function)
        Dim shown = ProgramHost.TakeShown()
        Assert.Contains(shown, Function(s) s.StartsWith("FormTrialExpired"))
        Assert.False(ProgramHost.OnUi(Function() home.CloseApp))
        Assert.True(ProgramHost.OnUi(Function() home.Visible))
    End Sub
End Class
