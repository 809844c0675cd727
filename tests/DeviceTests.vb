Imports PMExplorer

''' <summary>
''' The device's library, on a folder laid out like the device (it cannot be detected under Mono).
''' </summary>
Public Class DeviceTests
    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so each test gets its own device
    ''' folder and cannot see files another test changed or copied.
    ''' </summary>
    Private ReadOnly Folder As String = SampleDevice()

    ''' <summary>
    ''' Body runs with the device attached and its library already selected; the window is disposed
    ''' after Body returns, and any failure is rethrown on the test thread by OnUiThread.
    ''' </summary>
    Private Sub WithDevice(ByVal Body As Action(Of fmMain))
        OnUiThread(Sub()
                       ' The config folder is new and empty, so no editor library is found there
                       ' and the device holds the only library.
                       Using Main = OpenMain(NewFolder())
                           ' Attach must come before the Pacemaker button is clicked: with no
                           ' device the click only warns and keeps the editor library selected.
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
                       ' Before any check is run, the check grid lists every track of the device
                       ' library, all 10 of them.
                       Assert.Equal(10, Main.gvTrackChecks.DataRowCount)
                       Dim Messages = Answering(Sub() Main.bbiCheckForProblems.PerformClick())
                       Assert.Equal(2, Main.ProblemTracks)
                       ' After the check, only the problem rows remain, in this order.
                       Assert.Equal({"Low Tide", "Echo Chamber"}, Enumerable.Range(0, Main.gvTrackChecks.DataRowCount).Select(Function(i) Main.gvTrackChecks.GetRowCellValue(i, "title")))
                   End Sub)
    End Sub

    <Fact>
    Public Sub RetrieveHandsOnTheCaseTracksTicked()
        WithDevice(Sub(Main)
                       Main.bbiViewDBCases.PerformClick()
                       Assert.True(Main.bbiRetrieveFromPMD.Enabled)
                       ' Grids gives the main view's grid first and the detail grid second, so
                       ' index 1 holds the ticks for the focused case's tracks.
                       Dim Detail = Grids(Main.grdDBCases)(1)
                       Detail.Rows(0).Cells(0).Value = True
                       Detail.Rows(1).Cells(0).Value = True
                       ' Starts at -1 so that an options form that never appears fails the assert
                       ' instead of passing by chance.
                       Dim TrackCount As Integer = -1
                       Answering(Sub() Main.bbiRetrieveFromPMD.PerformClick(),
                                 Sub(Options)
                                     ' The count is read from the options form, then the form is
                                     ' closed without OK being pressed.
                                     TrackCount = CType(Options, fmRetrievalOptions).TrackCount
                                     Options.Close()
                                 End Sub)
                       Assert.Equal(2, TrackCount)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RetrieveCopiesTheTickedTracksIntoTheChosenFoldersThenSkips()
        ' Made outside WithDevice so the folder can still be listed after the window has been
        ' disposed.
        Dim Out As String = NewFolder()
        WithDevice(Sub(Main)
                       Main.bbiViewDBTracks.PerformClick()
                       Dim Grid = Grids(Main.grdDBTracks)(0)
                       ' Low Tide's file is missing on the device, so it is skipped.
                       Dim LowTide As Integer = Enumerable.Range(0, 10).First(Function(i) Main.gvTracks.GetRowCellValue(i, "title") = "Low Tide")
                       ' Four tracks are ticked. Run 1 copies 3 and skips Low Tide, whose file is
                       ' missing; run 2 copies 0 and skips all 4, since the three copies already
                       ' exist in Out.
                       For Each i In {0, 2, 5, LowTide}
                           Grid.Rows(i).Cells(0).Value = True
                       Next
                       For Each Run In {1, 2}
                           Dim Retrieval As fmRetrieval = Nothing
                           ' The answer is called again at each timer tick while a modal form
                           ' stays open, so each branch must be harmless when it is repeated.
                           Answering(Sub() Main.bbiRetrieveFromPMD.PerformClick(),
                                     Sub(Shown)
                                         If TypeOf Shown Is fmRetrievalOptions Then
                                             With CType(Shown, fmRetrievalOptions)
                                                 .txtRootFolder.Text = Out
                                                 ' Adds Artist to the template, so files land under
                                                 ' genre, then artist, as the final paths show.
                                                 .ItemsSelector.SelectItem(1)
                                                 .btnOK.PerformClick()
                                             End With
                                         Else
                                             Retrieval = Shown
                                             ' Until the Close button shows, the handler does
                                             ' nothing and is tried again at the next tick.
                                             If Retrieval.btnClose.Visible Then Retrieval.btnClose.PerformClick()
                                         End If
                                     End Sub)
                           ' Retrieval holds the last progress form the handler saw.
                           Assert.Equal("Retrieval complete", Retrieval.ProgressPanel1.Description)
                           Assert.Equal(If(Run = 1, 3, 0), Retrieval.TracksRetrieved)
                           Assert.Equal(If(Run = 1, 1, 4), Retrieval.TracksSkipped)
                       Next
                   End Sub)
        ' Only three files exist after two runs: Low Tide was never copied, and the second run
        ' added no duplicates.
        Assert.Equal({Out & "/Deep House/Kid Meridian/Deep Blue.mp3", Out & "/House/Aurora Lane/Morning Drive.mp3", Out & "/Techno/Static Hearts/Night Shift.wav"},
                     Directory.GetFiles(Out, "*", SearchOption.AllDirectories).OrderBy(Function(f) f))
    End Sub

    <Fact>
    Public Sub RetrieveStopsCopyingWhenCancelled()
        Dim Out As String = NewFolder()
        WithDevice(Sub(Main)
                       Main.bbiViewDBTracks.PerformClick()
                       ' The first track's file is a pipe, so its copy waits, as on a slow device,
                       ' until the pipe is opened for writing.
                       Dim Held As String = Folder & "/.Pacemaker/Music" & CStr(Main.gvTracks.GetRowCellValue(0, "location")).Substring("/pmdb_tracks".Length)
                       File.Delete(Held)
                       ' mkfifo makes a named pipe in place of the file; reading it blocks until a
                       ' writer opens it. WaitForExit makes sure the pipe exists before the
                       ' retrieval starts.
                       Process.Start("mkfifo", """" & Held & """").WaitForExit()
                       Dim Grid = Grids(Main.grdDBTracks)(0)
                       ' Row 0's copy blocks, so Cancel is pressed before either ticked track is
                       ' written.
                       Grid.Rows(0).Cells(0).Value = True
                       Grid.Rows(2).Cells(0).Value = True
                       Dim Retrieval As fmRetrieval = Nothing
                       Answering(Sub() Main.bbiRetrieveFromPMD.PerformClick(),
                                 Sub(Shown)
                                     If TypeOf Shown Is fmRetrievalOptions Then
                                         CType(Shown, fmRetrievalOptions).txtRootFolder.Text = Out
                                         CType(Shown, fmRetrievalOptions).btnOK.PerformClick()
                                         Return
                                     End If
                                     Retrieval = Shown
                                     ' Cancel is pressed whenever it shows; the handler then
                                     ' waits, tick after tick, for the Close button.
                                     If Retrieval.btnCancel.Visible Then Retrieval.btnCancel.PerformClick()
                                     If Not Retrieval.btnClose.Visible Then Return
                                     ' A copy still waiting is let go, and the test waits for the worker to end.
                                     Dim Worker As Threading.Thread = Member(Retrieval, "WorkerThread")
                                     If Worker.IsAlive Then
                                         ' Opening the pipe for writing and closing it again ends
                                         ' the blocked read with nothing to read, so the worker
                                         ' can finish; Join waits for it before the form is
                                         ' closed.
                                         File.OpenWrite(Held).Dispose()
                                         Worker.Join()
                                     End If
                                     Retrieval.btnClose.PerformClick()
                                 End Sub)
                       Assert.Equal("Cancelled by user", Retrieval.ProgressPanel1.Description)
                   End Sub)
        ' Not even an empty file for the held track remains, and the second track was never
        ' copied.
        Assert.Empty(Directory.GetFiles(Out, "*", SearchOption.AllDirectories))
    End Sub
End Class
