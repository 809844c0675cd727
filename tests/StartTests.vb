''' <summary>
''' Checks that the main form ties its editor-selection and database view buttons to the folder it
''' is opened with: enabled, with the About tab shown, for the sample library's config folder, and
''' all disabled for a freshly made folder.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub LibraryAndBrowseButtonsFollowTheEditorLibrary()
        Dim Library As String = SampleLibrary()
        OnUiThread(Sub()
                       Using Main = OpenMain(Library & "/config")
                           Assert.True(Main.bbiSelectEditor.Enabled)
                           Assert.True(Main.bbiViewDBTracks.Enabled AndAlso Main.bbiViewDBMixes.Enabled AndAlso Main.bbiViewDBCases.Enabled)
                           Assert.Same(Main.tabAbout, Main.tbctrlViews.SelectedTabPage)
                       End Using
                       Using Main = OpenMain(NewFolder())
                           Assert.False(Main.bbiSelectEditor.Enabled)
                           ' With OrElse, any single enabled button among tracks, mixes and cases
                           ' fails the test.
                           Assert.False(Main.bbiViewDBTracks.Enabled OrElse Main.bbiViewDBMixes.Enabled OrElse Main.bbiViewDBCases.Enabled)
                       End Using
                   End Sub)
    End Sub
End Class
