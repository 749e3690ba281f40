''' <summary>
''' Every test that drives the program's forms belongs to this collection, so they run one after
''' another on ProgramHost's UI thread; at the end the program's forms are disposed while the
''' display is still there.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class

Public Class ProgramFixture
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramHost.Shutdown()
    End Sub
End Class
