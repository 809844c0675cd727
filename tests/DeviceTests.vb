Imports PMExplorer

''' <summary>
''' The device's library, on a folder laid out like the device (it cannot be detected under Mono).
''' </summary>
Public Class DeviceTests
    Private ReadOnly Folder As String = SampleDevice()

    Private Sub WithDevice(ByVal Body As Action(Of fmMain))
        OnUiThread(Sub()
                       Using Main = OpenMain(NewFolder())
                           Device.Attach(Main, Folder)
                           Main.bbiSelectPacemaker.PerformClick()
                           Assert.Equal(LibraryType.Pacemaker, Main.SelectedLibrary)
                           Body(Main)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub CheckForProblemsLooksOnTheDevice()
        WithDevice(Sub(Main)
                       Main.bbiCheckAndFix.PerformClick()
                       Assert.Equal(10, Main.gvTrackChecks.DataRowCount)
                       Dim Messages = Answering(Sub() Main.bbiCheckForProblems.PerformClick())
                       Assert.Equal(2, Main.ProblemTracks)
                       Assert.Equal({"Low Tide", "Echo Chamber"}, Enumerable.Range(0, Main.gvTrackChecks.DataRowCount).Select(Function(i) Main.gvTrackChecks.GetRowCellValue(i, "title")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub RetrieveHandsOnTheCaseTracksTicked()
        WithDevice(Sub(Main)
                       Main.bbiViewDBCases.PerformClick()
                       Assert.True(Main.bbiRetrieveFromPMD.Enabled)
                       Dim Detail = Grids(Main.grdDBCases)(1)
                       Detail.Rows(0).Cells(0).Value = True
                       Detail.Rows(1).Cells(0).Value = True
                       Dim TrackCount As Integer = -1
                       Answering(Sub() Main.bbiRetrieveFromPMD.PerformClick(),
                                 Sub(Options)
                                     TrackCount = CType(Options, fmRetrievalOptions).TrackCount
                                     Options.Close()
                                 End Sub)
                       Assert.Equal(2, TrackCount)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RetrieveCopiesIntoTheTemplatesFoldersThenSkips()
        Dim Out As String = NewFolder()
        Dim Rows As DataRow() = New DBUtils().ViewDBTracks("Data Source=" & Folder & "/.Pacemaker/Music.DB", "title not in ('Low Tide', 'Echo Chamber')").Select()
        For Each Run In {1, 2}
            OnUiThread(Sub()
                           Dim Retrieval As New fmRetrieval With {.FilenameTemplate = Out & "\<Genre>\<Artist>\<Title>"}
                           Answering(Sub() Retrieval.RetrieveTracks(Rows, Folder & "\.Pacemaker\Music"),
                                     Sub(Shown) If Retrieval.btnClose.Visible Then Retrieval.btnClose.PerformClick())
                               Assert.Equal("Retrieval complete", Retrieval.ProgressPanel1.Description)
                           Assert.Equal(If(Run = 1, 8, 0), Retrieval.TracksRetrieved)
                           Assert.Equal(If(Run = 1, 0, 8), Retrieval.TracksSkipped)
                           Assert.Equal(0, Retrieval.TracksRemaining)
                       End Sub)
        Next
        Assert.True(File.Exists(Out & "/Deep House/Kid Meridian/Deep Blue.mp3"))
        Assert.True(File.Exists(Out & "/Techno/Static Hearts/Night Shift.wav"))
        Assert.Equal(8, Directory.GetFiles(Out, "*", SearchOption.AllDirectories).Length)
    End Sub
End Class
