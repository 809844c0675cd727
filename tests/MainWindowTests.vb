Imports PMExplorer

''' <summary>The main window's jobs on the sample editor library, driven as a user does.</summary>
Public Class MainWindowTests
    ''' <summary>
    ''' A new sample library for each test, since several of these tests write to the editor
    ''' database.
    ''' </summary>
    Private ReadOnly Library As String = SampleLibrary()

    Private Sub WithMain(ByVal Body As Action(Of fmMain))
        OnUiThread(Sub()
                       ' XDG_CONFIG_HOME is set to the library's config folder, where the window
                       ' finds the editor database.
                       Using Main = OpenMain(Library & "/config")
                           Body(Main)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub SelectLibrary()
        WithMain(Sub(Main)
                     Main.bbiSelectEditor.PerformClick()
                     Assert.Contains(Library, Main.CurrentDBConnection)
                     Assert.True(Main.bbiViewDBTracks.Enabled)
                     ' No device: a click on the Pacemaker library warns and leaves the editor selected.
                     Main.bbiSelectPacemaker.Enabled = True
                     Dim Messages = Answering(Sub() Main.bbiSelectPacemaker.PerformClick())
                     Assert.Equal({"Your Pacemaker has not been detected!"}, Messages)
                     ' The editor button is still held down, and the selection has not moved to
                     ' the Pacemaker library.
                     Assert.True(Main.bbiSelectEditor.Down)
                     Assert.Equal(LibraryType.Editor, Main.SelectedLibrary)
                 End Sub)
    End Sub

    <Fact>
    Public Sub DeviceComesAndGoesWhileTheEditorLibraryIsSelected()
        WithMain(Sub(Main)
                     ' An empty folder is enough here: Attach only fills in the device info and
                     ' tells the window a device is present.
                     Device.Attach(Main, NewFolder())
                     Assert.True(Main.bbiSelectPacemaker.Enabled)
                     Device.Remove(Main)
                     ' Removal disables the Pacemaker button but keeps the editor selection and
                     ' its view buttons working.
                     Assert.False(Main.bbiSelectPacemaker.Enabled)
                     Assert.Equal(LibraryType.Editor, Main.SelectedLibrary)
                     Assert.True(Main.bbiViewDBTracks.Enabled AndAlso Main.bbiViewDBMixes.Enabled AndAlso Main.bbiViewDBCases.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Public Sub BrowseTracks()
        WithMain(Sub(Main)
                     Main.bbiViewDBTracks.PerformClick()
                     ' The view button also switches the explorer to the tracks tab.
                     Assert.Same(Main.tabDBTracks, Main.tbctrlDBExplorer.SelectedTabPage)
                     Assert.Equal(10, Main.gvTracks.DataRowCount)
                     ' The count box agrees with the grid's 10 rows.
                     Assert.Equal("10", Main.txtNumTracksInView.Text)
                     Dim LowTide As Integer = Enumerable.Range(0, 10).First(Function(i) Main.gvTracks.GetRowCellValue(i, "title") = "Low Tide")
                     ' Durations are shown as h:mm:ss: 1:02:05 is one hour, two minutes and five
                     ' seconds.
                     Assert.Equal("1:02:05", Main.gvTracks.GetRowCellValue(LowTide, "Duration"))
                     ' Only the date part is compared, so the time of day stored for the track
                     ' makes no difference.
                     Assert.Equal(New Date(2012, 5, 15), CDate(Main.gvTracks.GetRowCellValue(LowTide, "Added")).Date)
                 End Sub)
    End Sub

    <Fact>
    Public Sub BrowseMixesWithTheirTracksAndDuration()
        WithMain(Sub(Main)
                     Main.bbiViewDBMixes.PerformClick()
                     Assert.Equal(2, Main.gvMixes.DataRowCount)
                     Assert.Equal("0:13:10", Main.gvMixes.GetRowCellValue(0, "Duration"))
                     ' Low Tide alone takes 1:02:05 of this second mix's 1:11:20.
                     Assert.Equal("1:11:20", Main.gvMixes.GetRowCellValue(1, "Duration"))
                     ' The second mix is focused before its detail view is read, so the detail
                     ' shows that mix's tracks.
                     Main.gvMixes.FocusedRowHandle = 1
                     Dim Detail = Main.gvMixes.GetDetailView(1, 0)
                     Assert.Same(Main.gvMixTracks, Detail)
                     Assert.Equal({"Breakline", "Night Shift", "Low Tide"}, Enumerable.Range(0, 3).Select(Function(i) Main.gvMixTracks.GetRowCellValue(i, "title")))
                     Assert.Equal(3, Main.gvMixTracks.DataRowCount)
                     Assert.Equal("1:02:05", Main.gvMixTracks.GetRowCellValue(2, "Duration"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub BrowseCasesWithTheirTracks()
        WithMain(Sub(Main)
                     Main.bbiViewDBCases.PerformClick()
                     Assert.Equal(2, Main.gvCases.DataRowCount)
                     ' The case's play duration uses the same h:mm:ss form, under the column name
                     ' PLAYDURATION.
                     Assert.Equal("1:08:07", Main.gvCases.GetRowCellValue(0, "PLAYDURATION"))
                     Assert.Same(Main.gvDBCaseTracks, Main.gvCases.GetDetailView(0, 0))
                     Assert.Equal({"Deep Blue", "Low Tide"}, Enumerable.Range(0, Main.gvDBCaseTracks.DataRowCount).Select(Function(i) Main.gvDBCaseTracks.GetRowCellValue(i, "title")))
                     ' Moving the focus refills the same detail view with the second case's
                     ' tracks.
                     Main.gvCases.FocusedRowHandle = 1
                     Assert.Equal({"Sunset Strip", "Glitter Ball"}, Enumerable.Range(0, Main.gvDBCaseTracks.DataRowCount).Select(Function(i) Main.gvDBCaseTracks.GetRowCellValue(i, "title")))
                 End Sub)
    End Sub

    <Fact>
    Public Sub TrackFilterNarrowsTheViewsAndClears()
        WithMain(Sub(Main)
                     Dim Filter = Main.TrackFilter
                     Main.bbiViewDBTracks.PerformClick()
                     Filter.leArtistFilter.EditValue = "Kid Meridian"
                     ' Kid Meridian has 2 of the 10 tracks.
                     Assert.Equal(2, Main.gvTracks.DataRowCount)
                     ' The lookup's second button clears the filter, as the count back at 10
                     ' shows.
                     Filter.leArtistFilter.PerformClick(Filter.leArtistFilter.Properties.Buttons(1))
                     Assert.Equal(10, Main.gvTracks.DataRowCount)
                     ' The date row is found by its description, the short date in the current
                     ' culture, so the match holds whatever culture runs the test; EditValue takes
                     ' the row's date_added key.
                     Dim Day = CType(Filter.leAddedFilter.Properties.DataSource, DataTable).Rows.Cast(Of DataRow).First(Function(r) r("AddedDesc") = New Date(2012, 3, 1).ToShortDateString)
                     Filter.leAddedFilter.EditValue = Day("date_added")
                     Assert.Equal({"Morning Drive", "City Pulse", "Deep Blue"}, Enumerable.Range(0, Main.gvTracks.DataRowCount).Select(Function(i) Main.gvTracks.GetRowCellValue(i, "title")))
                     ' Filters combine: the date filter leaves 3 tracks, and Deep House narrows
                     ' them to Deep Blue alone.
                     Filter.leGenresFilter.EditValue = "Deep House"
                     Assert.Equal(1, Main.gvTracks.DataRowCount)
                     ' One click clears every filter at once.
                     Filter.btnClearFilters.PerformClick()
                     Assert.Equal(10, Main.gvTracks.DataRowCount)
                     ' The year is chosen by its position in the lookup's data source rather than
                     ' by EditValue.
                     Filter.leYearFilter.ItemIndex = CType(Filter.leYearFilter.Properties.DataSource, DataTable).Rows.Cast(Of DataRow).ToList().FindIndex(Function(r) r("YearDesc") = "2009")
                     Assert.Equal({"Nova Coast", "Nova Coast"}, Enumerable.Range(0, Main.gvTracks.DataRowCount).Select(Function(i) Main.gvTracks.GetRowCellValue(i, "artist")))
                     Filter.leYearFilter.PerformClick(Filter.leYearFilter.Properties.Buttons(1))
                     Filter.leFormatFilter.EditValue = "wav"
                     ' The format filter also narrows the check grid, to the 2 wav tracks.
                     Main.bbiCheckAndFix.PerformClick()
                     Assert.Equal(2, Main.gvTrackChecks.DataRowCount)
                 End Sub)
    End Sub

    <Fact>
    Public Sub SelectTracksAndTheGridMenu()
        WithMain(Sub(Main)
                     Main.bbiViewDBTracks.PerformClick()
                     Dim Grid = Grids(Main.grdDBTracks)(0)
                     ' Ticks go in the first column of the main grid; the count box follows each
                     ' tick.
                     Grid.Rows(0).Cells(0).Value = True
                     Grid.Rows(1).Cells(0).Value = True
                     Assert.Equal("2", Main.txtNumTracksSelected.Text)
                     Assert.Equal(True, Grid.Rows(1).Cells(0).Value)
                     ' Select All ticks all 10 tracks and Clear All unticks them.
                     Main.mnuSelectAll.PerformClick()
                     Assert.Equal("10", Main.txtNumTracksSelected.Text)
                     Main.mnuClearAllSelectedTracks.PerformClick()
                     Assert.Equal("0", Main.txtNumTracksSelected.Text)
                     Grid.ClearSelection()
                     ' Include and Exclude act on selected rows rather than ticks: three selected
                     ' rows give 3 ticks, and excluding one of them leaves 2.
                     For Each i In {2, 3, 4}
                         Grid.Rows(i).Selected = True
                     Next
                     Main.mnuIncludeTracks.PerformClick()
                     Assert.Equal("3", Main.txtNumTracksSelected.Text)
                     Grid.ClearSelection()
                     Grid.Rows(3).Selected = True
                     Main.mnuExcludeTracks.PerformClick()
                     Assert.Equal("2", Main.txtNumTracksSelected.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub AnalyseLibrary()
        WithMain(Sub(Main)
                     Main.bbiAnalyse.PerformClick()
                     Dim Text As String = Main.mmoAnalysis.Text
                     Assert.Contains("Pacemaker editor is installed", Text)
                     ' The program joins its backslash path onto the config folder it was given,
                     ' so one path mixes both separators.
                     Assert.Contains("Music Database: " & Library & "/config\Tonium\Pacemaker\Music.DB", Text)
                     Assert.Contains("You have 10 tracks from 5 albums by 5 artists over 4 genres", Text)
                     Assert.Contains("You have 2 mixes", Text)
                     Assert.Contains("""Peak Time""", Text)
                     Assert.Contains("Analysis complete", Text)
                 End Sub)
        ' A second window on an empty config folder finds no editor library.
        OnUiThread(Sub()
                       Using Main = OpenMain(NewFolder())
                           Main.bbiAnalyse.PerformClick()
                           Assert.Contains("Pacemaker editor is not installed", Main.mmoAnalysis.Text)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub CheckForProblemsAndFix()
        WithMain(Sub(Main)
                     Main.bbiCheckAndFix.PerformClick()
                     ' Check and Fix switches both the views tab and the ribbon page.
                     Assert.Same(Main.tabFixes, Main.tbctrlViews.SelectedTabPage)
                     Assert.Same(Main.rpCheckNFix, Main.MyRibbonControl.SelectedPage)
                     Assert.Equal(10, Main.gvTrackChecks.DataRowCount)
                     ' The visible grid shows as many rows as the view reports.
                     Assert.Equal(10, Grids(Main.grdTrackChecks)(0).RowCount)
                     Dim Messages = Answering(Sub() Main.bbiCheckForProblems.PerformClick())
                     ' The check reports its count in a message box and keeps only the problem
                     ' rows.
                     Assert.Equal({"You have 2 problem tracks"}, Messages)
                     Assert.Equal({"Low Tide", "Echo Chamber"}, Enumerable.Range(0, Main.gvTrackChecks.DataRowCount).Select(Function(i) Main.gvTrackChecks.GetRowCellValue(i, "title")))

                     ' Fix This Track: the picker is answered with an existing file.
                     Main.gvTrackChecks.FocusedRowHandle = 0
                     Assert.True(Main.bbiFixProblem.Enabled)
                     ' Closing the picker without choosing a file changes nothing: both problems
                     ' remain.
                     Answering(Sub() Main.bbiFixProblem.PerformClick(), Sub(Picker) Picker.Close())
                     Assert.Equal(2, Main.ProblemTracks)
                     Dim Replacement As String = Library & "/music/Aurora Lane - City Pulse.mp3"
                     ' An existing file is chosen, so Low Tide's location is rewritten to it and
                     ' drops out of the problem list; the label uses the singular for one track.
                     Answering(Sub() Main.bbiFixProblem.PerformClick(), Sub(Picker) AnswerPicker(Picker, Replacement))
                     Assert.Equal(1, Main.ProblemTracks)
                     Assert.Equal("You have 1 problem track", Main.lblCheckAndFixInfo.Text)
                     Dim DB As New DBUtils
                     Assert.Equal(Replacement, DB.GetDataTable(EditorDB(Library), "Select location from Tracks where title='Low Tide'").Rows(0)(0))
                     Assert.Equal({"Echo Chamber"}, Enumerable.Range(0, Main.gvTrackChecks.DataRowCount).Select(Function(i) Main.gvTrackChecks.GetRowCellValue(i, "title")))

                     ' Turning off Show Only Problems lists all 10 tracks again.
                     Main.bciShowOnlyProblems.PerformClick()
                     Assert.Equal(10, Main.gvTrackChecks.DataRowCount)
                     ' Checking mixes lists their tracks, one row per track in a mix, with the mix
                     ' name column shown.
                     Main.bciCheckMixes.PerformClick()
                     Assert.Equal(6, Main.gvTrackChecks.DataRowCount)
                     Assert.Equal(6, Grids(Main.grdTrackChecks)(0).RowCount)
                     Assert.Equal("Warm Up", Main.gvTrackChecks.GetRowCellValue(0, "MixName"))
                     Assert.True(Main.colChkMix.Visible)
                     ' Checking cases lists the tracks of each case under its name, two for each
                     ' of the two cases.
                     Main.bciCheckCases.PerformClick()
                     Assert.Equal({"Deep Cuts", "Deep Cuts", "Disco Box", "Disco Box"}, Enumerable.Range(0, 4).Select(Function(i) Main.gvTrackChecks.GetRowCellValue(i, "CaseName")))
                     ' With Low Tide fixed, no listed track has a problem, and the label shows the
                     ' same count as the message.
                     Assert.Equal({"You have 0 problem tracks"}, Answering(Sub() Main.bbiCheckForProblems.PerformClick()))
                     Assert.Equal("You have 0 problem tracks", Main.lblCheckAndFixInfo.Text)
                     ' Done returns the views to the About tab.
                     Main.bbiDoneFixing.PerformClick()
                     Assert.Same(Main.tabAbout, Main.tbctrlViews.SelectedTabPage)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Goes to the file's folder in the open file dialog (it may start in a Desktop folder that
    ''' does not exist), then types the file name; each time its Open button is pressed.
    ''' </summary>
    Private Sub AnswerPicker(ByVal Picker As Form, ByVal FileName As String)
        ' All is re-enumerated at each First, so after the dialog changes folder the search walks
        ' its current controls.
        Dim All = AllControls(Picker)
        ' The folder is entered first, then the full file name, pressing Open each time.
        For Each Typed As String In {Path.GetDirectoryName(FileName), FileName}
            All.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Typed
            ' Ampersands are removed because the button's text can carry a mnemonic mark before
            ' "Open".
            All.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
        Next
    End Sub
End Class
