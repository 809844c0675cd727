' Drives the main ribbon window: it switches the visible tab and caption by application mode,
' picks whether the editor's database on the PC or the connected device's database is in use, and
' routes that connection into grid views, a text analysis report and a track check list. Device
' plug and unplug messages from Windows rescan for the Pacemaker and re-enable or disable the
' ribbon buttons that depend on it. The AppMode and SelectedLibrary properties are the hub: most
' button handlers set one of them, and their setters update the ribbon, the tab pages,
' CurrentDBConnection and the retrieve button. Grid views fill their unbound Duration, Added and
' Selected columns on demand from the DBUtils data tables, and a shared dictionary records which
' track ids the user has ticked.
Imports System.Data.SQLite
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class fmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "property Declarations"

    Private m_CurrentDBConnection As String = ""

    ''' <summary>
    ''' Starts in ViewAbout; the value is only changed through the AppMode setter, which also moves
    ''' the ribbon and tab pages to match.
    ''' </summary>
    Private m_ApplicationMode As ApplicationMode = ApplicationMode.ViewAbout
    ''' <summary>
    ''' Set in the Load handler; CheckSourceChanged reads it so that changes to the check items
    ''' before the form has loaded do not start a database query.
    ''' </summary>
    Public FormIsLoaded As Boolean = False
    Private ApplicationName As String = "PMExplorer"
    ''' <summary>
    ''' Passed as the filter to every view and check query in this class, so one filter applies
    ''' across the Cases, Mixes, Tracks and check grids.
    ''' </summary>
    Public CurrentFilterSQL As String = ""
    ' Key: Track Id; Value: IsSelected
    Private selectedTracks As New Dictionary(Of Integer, Boolean)
    ' Constants for WndProc
    Private WM_DEVICECHANGE As Integer = &H219
    ''' <summary>
    ''' Well-known wParam codes of WM_DEVICECHANGE, for a device that has just arrived and one that
    ''' has been fully removed.
    ''' </summary>
    Private Const DBT_DEVICEARRIVAL = &H8000
    Private Const DBT_DEVICEREMOVECOMPLETE = &H8004

#End Region

    ''' <summary>
    ''' Setting a mode sets the ribbon caption, selects the ribbon page and the hidden-header tab
    ''' page for that mode, and shows the track filter only in ExploreDB and CheckAndFix. The getter
    ''' simply returns the stored mode.
    ''' </summary>
    Public Property AppMode() As ApplicationMode
        Get
            Return m_ApplicationMode
        End Get
        Set(ByVal value As ApplicationMode)
            m_ApplicationMode = value
            Select Case m_ApplicationMode
                Case ApplicationMode.ViewAbout
                    MyRibbonControl.ApplicationCaption = "Select An Option"
                    MyRibbonControl.SelectedPage = rpMain
                    tbctrlViews.SelectedTabPage = tabAbout
                    TrackFilter.Visible = False
                Case ApplicationMode.ExploreDB
                    ' The caption depends on SelectedLibrary, so the library must already be
                    ' chosen; for example, with the Pacemaker button down the caption reads
                    ' "Exploring Pacemaker Database".
                    MyRibbonControl.ApplicationCaption = "Exploring " & IIf(SelectedLibrary = LibraryType.Pacemaker, "Pacemaker Database", "Library Database")
                    MyRibbonControl.SelectedPage = rpMain
                    tbctrlViews.SelectedTabPage = tabViewLibrary
                    TrackFilter.Visible = True
                Case ApplicationMode.Analyse
                    MyRibbonControl.ApplicationCaption = "Analysis"
                    MyRibbonControl.SelectedPage = rpMain
                    tbctrlViews.SelectedTabPage = tabAnalyse
                    TrackFilter.Visible = False
                Case ApplicationMode.CheckAndFix
                    MyRibbonControl.ApplicationCaption = "Check & Fix " & IIf(SelectedLibrary = LibraryType.Pacemaker, "Pacemaker Database", "Library Database")
                    MyRibbonControl.SelectedPage = rpCheckNFix
                    tbctrlViews.SelectedTabPage = tabFixes
                    ' Ticking the tracks source matters because QueryTracksForChecking tests
                    ' bciCheckTracks first, so entering this mode defaults the check to the whole
                    ' library.
                    bciCheckTracks.Checked = True
                    TrackFilter.Visible = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The getter holds no field of its own: the library is Pacemaker exactly when the
    ''' bbiSelectPacemaker button is down, and Editor otherwise. The setter points
    ''' CurrentDBConnection at the chosen database, enables the three view buttons by whether that
    ''' database exists, reloads the current view when exploring, and refreshes the caption and the
    ''' retrieve button.
    ''' </summary>
    Public Property SelectedLibrary() As LibraryType
        Get
            If bbiSelectPacemaker.Down Then
                Return LibraryType.Pacemaker
            End If
            Return LibraryType.Editor
        End Get
        Set(ByVal value As LibraryType)
            If value = LibraryType.Pacemaker Then
                ' If the device object is missing or reports no Pacemaker, the choice is refused:
                ' the Editor button is pressed again and the view buttons follow the editor
                ' database, while CurrentDBConnection is left as it was.
                If MyPMDUtils Is Nothing OrElse Not MyPMDUtils.PacemakerInfo.PacemakerPresent Then
                    MsgBox("Your Pacemaker has not been detected!", MsgBoxStyle.Exclamation, "Pacemaker Library Cannot Be Selected")
                    bbiSelectEditor.Down = True
                    bbiViewDBCases.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists
                    bbiViewDBMixes.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists
                    bbiViewDBTracks.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists
                Else
                    bbiViewDBCases.Enabled = MyPMDUtils.PacemakerInfo.MusicDBExists
                    bbiViewDBMixes.Enabled = MyPMDUtils.PacemakerInfo.MusicDBExists
                    bbiViewDBTracks.Enabled = MyPMDUtils.PacemakerInfo.MusicDBExists
                    bbiSelectPacemaker.Down = True
                    CurrentDBConnection = MyPMDUtils.PacemakerInfo.DBConnection
                    ' Only in ExploreDB is there a grid on screen to refresh, so filters are
                    ' reloaded and the current view is requeried against the new connection.
                    If AppMode = ApplicationMode.ExploreDB Then
                        TrackFilter.ReloadFilters()
                        ViewOptionLibrary(CurrentDBConnection, CurrentViewOpt)
                    End If
                End If
            Else
                bbiViewDBCases.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists
                bbiViewDBMixes.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists
                bbiViewDBTracks.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists
                CurrentDBConnection = MyPCUtils.PacemakerInfo.DBConnection
                If AppMode = ApplicationMode.ExploreDB Then
                    TrackFilter.ReloadFilters()
                    ViewOptionLibrary(CurrentDBConnection, CurrentViewOpt)
                End If
            End If

            ' Runs after either branch, and reads SelectedLibrary back from the buttons, so a
            ' refused Pacemaker choice shows the Editor caption.
            Select Case AppMode
                Case ApplicationMode.ExploreDB
                    MyRibbonControl.ApplicationCaption = "Exploring " & IIf(SelectedLibrary = LibraryType.Pacemaker, "Pacemaker Database", "Library Database")
                Case ApplicationMode.CheckAndFix
                    MyRibbonControl.ApplicationCaption = "Check & Fix " & IIf(SelectedLibrary = LibraryType.Pacemaker, "Pacemaker Database", "Library Database")
            End Select
            ' The retrieve button depends on the library just set, so it is recomputed last.
            UpdateCanRetrieveTracks()
        End Set
    End Property

    ''' <summary>
    ''' The order of the steps matters. AppMode is set before any utility object exists, which works
    ''' because the ViewAbout branch uses none of them. UpdateShowOnlyProblemsFilter runs while
    ''' DBUtils is still Nothing, so it sets only the grid filter and skips the progress bar.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Set initial options on views
        tbctrlViews.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
        tbctrlDBExplorer.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
        MyRibbonControl.ShowPageHeadersMode = ShowPageHeadersMode.Show
        AppMode = ApplicationMode.ViewAbout
        MyRibbonControl.SelectedPage = rpMain
        bciScrollTracksChecked.Checked = True
        bciShowOnlyProblems.Checked = False
        UpdateShowOnlyProblemsFilter(bciShowOnlyProblems.Checked)

        ProblemTracks = 0

        ' Initialise the different classes
        DBUtils = New DBUtils
        ' The track filter shares this DBUtils instance, so both query through the same object.
        TrackFilter.DBUtils = DBUtils
        MyPCUtils = New uPCUtils()

        ' Get Pacemaker Info
        MyPMDUtils = New uPMDUtils()
        ' MyPMDUtils must exist before this call, because UpdatePacemakerPresent goes on to
        ' UpdateCanRetrieveTracks, which reads its PacemakerInfo.
        UpdatePacemakerPresent(MyPMDUtils.PacemakerInfo.PacemakerPresent, MyPMDUtils.PacemakerInfo.MusicDBExists)
        bbiSelectEditor.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists
        ' The Pacemaker button can be pressed only if a device was found at start-up; WndProc
        ' changes this later as devices come and go.
        bbiSelectPacemaker.Enabled = MyPMDUtils.PacemakerInfo.PacemakerPresent
        ' The Editor library is the starting selection, so the view buttons follow the editor
        ' database.
        bbiViewDBCases.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists
        bbiViewDBMixes.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists
        bbiViewDBTracks.Enabled = MyPCUtils.PacemakerInfo.MusicDBExists

    End Sub

    ' Flag whether the main form is loaded or not
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormIsLoaded = True
    End Sub

    ''' <summary>
    ''' Device messages are examined before the base handler runs. An arrival rescans only while no
    ''' Pacemaker drive is recorded, and a removal checks again only while one is recorded, so
    ''' unrelated USB activity does not repeat a lookup already in the right state. Either way the
    ''' ribbon is refreshed from the updated PacemakerInfo.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Listen out for devices being plugged in
        If m.Msg = WM_DEVICECHANGE Then
            Select Case m.WParam
                Case DBT_DEVICEARRIVAL
                    ' Pacemaker may have been plugged in
                    If MyPMDUtils.PacemakerInfo.PacemakerDrive = "" Then
                        MyPMDUtils.FindPacemakerDrive()
                        UpdatePacemakerPresent(MyPMDUtils.PacemakerInfo.PacemakerPresent, MyPMDUtils.PacemakerInfo.MusicDBExists)
                    End If
                Case DBT_DEVICEREMOVECOMPLETE
                    ' Pacemaker may have been removed
                    If MyPMDUtils.PacemakerInfo.PacemakerDrive <> "" Then
                        MyPMDUtils.CheckPacemakerDriveStillPresent()
                        UpdatePacemakerPresent(MyPMDUtils.PacemakerInfo.PacemakerPresent, MyPMDUtils.PacemakerInfo.MusicDBExists)
                    End If
            End Select
        End If

        ' Call the default message handler, to ensure no other important Windows messages are lost
        MyBase.WndProc(m)

    End Sub

#Region "Select Libraries"

    ' Flag whether a Pacemaker device is attached/unattached
    Private Sub UpdatePacemakerPresent(ByVal IsPresent As Boolean, ByVal MusicDBIsPresent As Boolean)

        ' Set the available functionality based on whether we want the Editor or the Pacemaker library, and
        ' whether the Pacemaker has been detected
        If SelectedLibrary = LibraryType.Pacemaker Then
            ' This block runs only when the Pacemaker library is selected, so each condition comes
            ' down to IsPresent AndAlso MusicDBIsPresent. With the Editor library selected, the
            ' check items and the view buttons keep the editor database's state.
            bciCheckTracks.Enabled = ((SelectedLibrary <> LibraryType.Pacemaker OrElse IsPresent) AndAlso MusicDBIsPresent)
            bciCheckCases.Enabled = ((SelectedLibrary <> LibraryType.Pacemaker OrElse IsPresent) AndAlso MusicDBIsPresent)
            bciCheckMixes.Enabled = ((SelectedLibrary <> LibraryType.Pacemaker OrElse IsPresent) AndAlso MusicDBIsPresent)
            bbiViewDBCases.Enabled = (IsPresent AndAlso MusicDBIsPresent)
            bbiViewDBMixes.Enabled = (IsPresent AndAlso MusicDBIsPresent)
            bbiViewDBTracks.Enabled = (IsPresent AndAlso MusicDBIsPresent)
        End If

        ' Don't allow the Pacemaker library to be selected if the device isn't connected
        bbiSelectPacemaker.Enabled = IsPresent

        ' Device presence is part of the retrieve condition, so it is rechecked whenever presence
        ' changes.
        UpdateCanRetrieveTracks()
    End Sub

    ' 'Retrieve Tracks from Pacemaker' should only be enabled when viewing the latest Pacemaker library
    Private Sub UpdateCanRetrieveTracks()
        ' All three must hold: for example, exploring the Pacemaker library with the device
        ' connected enables it, while the same library in CheckAndFix mode leaves it disabled.
        bbiRetrieveFromPMD.Enabled = (AppMode = ApplicationMode.ExploreDB AndAlso SelectedLibrary = LibraryType.Pacemaker AndAlso MyPMDUtils.PacemakerInfo.PacemakerPresent)
    End Sub


#End Region

#Region "Analysis Functions"

    ''' <summary>
    ''' The loop runs from 0 to Indents inclusive, so it adds Indents plus one spaces: Indents 4
    ''' gives five leading spaces. Each call appends exactly one line to the memo's inner text box,
    ''' so the report grows line by line in call order.
    ''' </summary>
    Public Sub AppendAnalysisInfo(ByVal Indents As Integer, ByVal Text As String)
        Dim Prefix As String = ""

        ' Add whitespace to the text
        For i = 0 To Indents
            Prefix += " "
        Next

        mmoAnalysis.MaskBox.AppendText(Prefix + Text + vbNewLine)
    End Sub

    ''' <summary>
    ''' Builds a plain-text report in the memo, first for the editor install on the PC and then for
    ''' the connected device, querying each database only when its file exists.
    ''' </summary>
    Public Sub PerformAnalysis()
        AppMode = ApplicationMode.Analyse

        ' Perform analysis scenario
        sbiStatus.Caption = "Analysing..."
        ' Lets the status bar repaint before the database queries hold up the UI thread.
        Application.DoEvents()
        ' Any exception is written into the report instead of being raised, and the status is
        ' cleared and "Analysis complete" appended in every case, so a failing database still
        ' leaves a finished report.
        Try
            mmoAnalysis.EditValue = ""
            AppendAnalysisInfo(0, "Analysing...")

            ' Configure details on pacemaker editor
            If MyPCUtils.PacemakerInfo.PacemakerEditorInstalled Then
                AppendAnalysisInfo(2, "Pacemaker editor is installed")
                AppendAnalysisInfo(4, "Music Folder: " + MyPCUtils.PacemakerInfo.MusicDBFolder)
                AppendAnalysisInfo(4, "Music Database: " + MyPCUtils.PacemakerInfo.MusicDBFilename)
                AppendAnalysisInfo(4, IIf(MyPCUtils.PacemakerInfo.MusicDBExists, "Music Database exists", "Music Database does not exist"))
                If MyPCUtils.PacemakerInfo.MusicDBExists Then
                    ' Query database
                    AnalyseDatabase(MyPCUtils.PacemakerInfo.DBConnection, 6)
                End If
            Else
                AppendAnalysisInfo(2, "Pacemaker editor is not installed")
            End If

            ' Configure details on Pacemaker
            AppendAnalysisInfo(2, IIf(MyPMDUtils.PacemakerInfo.PacemakerPresent, _
                                      String.Format("Pacemaker device is connected on drive {0}", _
                                                    MyPMDUtils.PacemakerInfo.PacemakerDrive), _
                                      "Pacemaker device is not connected"))
            ' The device's folder and database lines are written only when a device is connected;
            ' otherwise the single "not connected" line stands alone.
            If MyPMDUtils.PacemakerInfo.PacemakerPresent Then

                AppendAnalysisInfo(4, "Music Folder: " + MyPMDUtils.PacemakerInfo.MusicDBFolder)
                AppendAnalysisInfo(4, "Music Database: " + MyPMDUtils.PacemakerInfo.MusicDBFilename)
                AppendAnalysisInfo(4, IIf(MyPMDUtils.PacemakerInfo.MusicDBExists, "Music Database exists", "Music Database does not exist"))
                If MyPMDUtils.PacemakerInfo.MusicDBExists Then
                    ' Query database
                    AnalyseDatabase(MyPMDUtils.PacemakerInfo.DBConnection, 6)
                End If
            End If

        Catch ex As Exception
            AppendAnalysisInfo(2, ">>> EXCEPTION RAISED: " + ex.Message + " <<<")
        End Try
        sbiStatus.Caption = ""
        AppendAnalysisInfo(0, "Analysis complete")
    End Sub

    ''' <summary>
    ''' Runs five scalar counts against the given connection and writes them as two summary lines at
    ''' the given indent, then lists each mix name two spaces deeper. The status caption is saved
    ''' and restored, so the caller's "Analysing..." message returns when it finishes.
    ''' </summary>
    Private Sub AnalyseDatabase(ByVal DBConnection As String, ByVal Indentations As Integer)
        Dim NumTracks As Integer
        Dim NumGenres As Integer
        Dim NumMixes As Integer
        Dim NumArtists As Integer
        Dim NumAlbums As Integer
        Dim dtMixNames As DataTable
        Dim OldStatus As String = sbiStatus.Caption

        sbiStatus.Caption = "Analysing database..."
        Application.DoEvents()

        ' Analyse Tracks
        NumTracks = DBUtils.ExecuteScalar(DBConnection, "Select count(*) from Tracks")
        ' The distinct counts follow SQL rules, so a NULL genre, artist or album is not counted as
        ' a value of its own.
        NumGenres = DBUtils.ExecuteScalar(DBConnection, "Select count(distinct genre) from Tracks")
        ' Analyse Mixes
        NumMixes = DBUtils.ExecuteScalar(DBConnection, "Select count(*) from Mixes")
        ' Analyse artists and albums
        NumArtists = DBUtils.ExecuteScalar(DBConnection, "Select count(distinct artist) from Tracks")
        NumAlbums = DBUtils.ExecuteScalar(DBConnection, "Select count(distinct album) from Tracks")

        AppendAnalysisInfo(Indentations, String.Format("You have {0} tracks from {1} albums by {2} artists over {3} genres", _
                                                        NumTracks, NumAlbums, NumArtists, NumGenres))

        AppendAnalysisInfo(Indentations, String.Format("You have {0} mixes", NumMixes))
        ' With no mixes the name query is skipped and only the "You have 0 mixes" line appears.
        If NumMixes > 0 Then
            dtMixNames = DBUtils.GetDataTable(DBConnection, "Select Name from Mixes")
            For Each MixName In dtMixNames.Rows
                ' Each row is typed Object in this loop, so Item(0) is resolved late; it is the
                ' Name column, the only one selected.
                AppendAnalysisInfo(Indentations + 2, String.Format("- ""{0}""", MixName.Item(0)))
            Next
        End If
        sbiStatus.Caption = OldStatus

    End Sub

    Private Sub bbiAnalyse_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAnalyse.ItemClick
        ' Initiate analysis on both databases
        PerformAnalysis()
    End Sub

#End Region

#Region "Database View Event Handlers"

    Private Sub bbiSelectEditor_ItemPress(ByVal Sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSelectEditor.ItemPress
        ' Set library to pacemaker editor
        SelectedLibrary = LibraryType.Editor
    End Sub

    Private Sub bbiSelectPacemaker_ItemPress(ByVal Sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiSelectPacemaker.ItemPress
        ' Set library to pacemaker device
        SelectedLibrary = LibraryType.Pacemaker
    End Sub

    ''' <summary>
    ''' Switches to ExploreDB, selects the tab page for the chosen view, binds its grid to a fresh
    ''' query, and clears the ticked-track selection, so track ids ticked in an earlier grid do not
    ''' carry over. The track count box is visible only for the Tracks view.
    ''' </summary>
    Private Sub ViewOptionLibrary(ByVal ConnStr As String, ByVal ViewOption As DBUtils.DBViewOption)
        AppMode = ApplicationMode.ExploreDB
        sbiStatus.Caption = "Querying database..."
        Application.DoEvents()
        Select Case ViewOption
            Case DBUtils.DBViewOption.Cases
                tbctrlDBExplorer.SelectedTabPage = tabDBCases
                grdDBCases.DataSource = DBUtils.ViewDBCases(ConnStr, CurrentFilterSQL)
                txtNumTracksInView.Visible = False
                txtTracksInViewTitle.Visible = False
                selectedTracks.Clear()
                ShowNumTracksInSelection()

            Case DBUtils.DBViewOption.Mixes
                tbctrlDBExplorer.SelectedTabPage = tabDBMixes
                grdDBMixes.DataSource = DBUtils.ViewDBMixes(ConnStr, CurrentFilterSQL)
                txtNumTracksInView.Visible = False
                txtTracksInViewTitle.Visible = False
                selectedTracks.Clear()
                ShowNumTracksInSelection()

            Case DBUtils.DBViewOption.Tracks
                tbctrlDBExplorer.SelectedTabPage = tabDBTracks
                ' This case reads CurrentDBConnection rather than ConnStr; every caller in this
                ' class passes CurrentDBConnection as ConnStr, so both hold the same value.
                grdDBTracks.DataSource = DBUtils.ViewDBTracks(CurrentDBConnection, CurrentFilterSQL)
                txtNumTracksInView.Visible = True
                ' The count is the number of rows returned after CurrentFilterSQL was applied,
                ' read from the DataTable just bound.
                txtNumTracksInView.Text = CType(grdDBTracks.DataSource, DataTable).Rows.Count.ToString
                txtTracksInViewTitle.Visible = True
                selectedTracks.Clear()
                ShowNumTracksInSelection()

        End Select

        sbiStatus.Caption = ""
    End Sub

    ''' <summary>
    ''' One handler serves all three view buttons: the pressed item sets CurrentViewOpt, which
    ''' SelectedLibrary later reuses to reload the same view after a library switch. A Pacemaker
    ''' view with no device is refused and the Editor button is pressed again, with the grid left
    ''' unchanged.
    ''' </summary>
    Private Sub BrowseOptionPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiViewDBCases.ItemPress, bbiViewDBMixes.ItemPress, bbiViewDBTracks.ItemPress

        ' Set the view option to what is selected
        If e.Item.Equals(bbiViewDBCases) Then
            CurrentViewOpt = DBUtils.DBViewOption.Cases
        ElseIf e.Item.Equals(bbiViewDBMixes) Then
            CurrentViewOpt = DBUtils.DBViewOption.Mixes
        ElseIf e.Item.Equals(bbiViewDBTracks) Then
            CurrentViewOpt = DBUtils.DBViewOption.Tracks
        Else
            ' A press from any other item leaves the current view untouched.
            Exit Sub
        End If

        If SelectedLibrary = LibraryType.Pacemaker Then
            ' Viewing the Pacemaker database - check a Pacemaker has been detected
            If Not MyPMDUtils.PacemakerInfo.PacemakerPresent Then
                MsgBox("Your Pacemaker has not been detected!", MsgBoxStyle.Exclamation, "Cannot View Pacemaker Library")
                bbiSelectEditor.Down = True
                bbiRetrieveFromPMD.Enabled = False
                Exit Sub
            Else
                MyRibbonControl.ApplicationCaption = "Exploring Pacemaker Database"
                CurrentDBConnection = MyPMDUtils.PacemakerInfo.DBConnection
            End If
        Else
            MyRibbonControl.ApplicationCaption = "Exploring Library Database"
            CurrentDBConnection = MyPCUtils.PacemakerInfo.DBConnection
        End If

        ' View the selected library
        ViewOptionLibrary(CurrentDBConnection, CurrentViewOpt)
        UpdateCanRetrieveTracks()
    End Sub

#End Region

#Region "Helper Functions"
    ''' <summary>
    ''' Splits whole seconds into hours, minutes and seconds. For example, 3725 gives 1 hour,
    ''' leaving 125; 125 gives 2 minutes, leaving 5; the result is "1:02:05". Hours are not padded,
    ''' so 45 seconds gives "0:00:45".
    ''' </summary>
    Private Function PlayTimeToDuration(ByVal PlayTimeSecs As Integer) As String
        ' Converts a playtime in seconds to a string
        Dim Duration As String
        ' The "/" operator divides as floating point, so Math.Truncate drops the fraction before
        ' the value is stored as an Integer.
        Dim LengthHours As Integer = Math.Truncate(PlayTimeSecs / 3600)
        Dim LengthMinutes As Integer

        PlayTimeSecs = PlayTimeSecs - LengthHours * 3600
        LengthMinutes = Math.Truncate(PlayTimeSecs / 60)
        PlayTimeSecs = PlayTimeSecs - LengthMinutes * 60
        Duration = String.Format("{0:D}:{1:D2}:{2:D2}", LengthHours, LengthMinutes, PlayTimeSecs)

        Return Duration
    End Function

    ''' <summary>
    ''' A track with no entry in the dictionary counts as not selected.
    ''' </summary>
    Private Function GetIsTrackSelected(ByVal Track As Integer) As Boolean
        Dim IsSelected As Boolean

        If selectedTracks.TryGetValue(Track, IsSelected) Then
            Return IsSelected
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Unticking removes the entry rather than storing False, so the dictionary holds only ticked
    ''' tracks. The selection count is refreshed on every change.
    ''' </summary>
    Private Sub SetIsTrackSelected(ByVal TrackId As Integer, ByVal value As Boolean)
        If value Then
            selectedTracks.Item(TrackId) = value
        Else
            selectedTracks.Remove(TrackId)
        End If
        ShowNumTracksInSelection()
    End Sub

    ''' <summary>
    ''' Shared by the Selected column of the three grids that list tracks. ListSourceRowIndex
    ''' indexes the bound DataTable, so the right row is read even when the grid is sorted or
    ''' filtered. Rows with a null track_id get no value and cannot be ticked.
    ''' </summary>
    Private Sub UnboundSelectedColumnData(ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs, ByVal DBTable As DataTable)
        If IsDBNull(DBTable.Rows(e.ListSourceRowIndex)("track_id")) Then
            Exit Sub
        End If
        Dim TrackId As Integer = DBTable.Rows(e.ListSourceRowIndex)("track_id")
        If e.IsGetData Then
            e.Value = GetIsTrackSelected(TrackId)
        End If
        If e.IsSetData Then
            SetIsTrackSelected(TrackId, e.Value)
        End If
    End Sub


    ''' <summary>
    ''' Only the Duration column is served here, so the column name is not checked; each value is
    ''' computed from play_time_secs when the grid asks for it.
    ''' </summary>
    Private Sub gvCases_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gvCases.CustomUnboundColumnData
        ' Handles any custom columns in the Cases view
        If e.IsGetData Then
            ' Provide the track duration
            e.Value = PlayTimeToDuration(DBUtils.dtCases.Rows(e.ListSourceRowIndex)("play_time_secs"))
        End If
    End Sub

    ''' <summary>
    ''' Duration is computed from play_time_secs; Selected is read from and written to the shared
    ''' track selection.
    ''' </summary>
    Private Sub gvDBCaseTracks_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gvDBCaseTracks.CustomUnboundColumnData
        ' Handles any custom columns in the Case Tracks view
        If e.Column.FieldName = "Duration" Then
            If e.IsGetData Then
                ' Provide the track duration
                e.Value = PlayTimeToDuration(DBUtils.dtCaseTracks.Rows(e.ListSourceRowIndex)("play_time_secs"))
            End If
        ElseIf e.Column.FieldName = "Selected" Then
            UnboundSelectedColumnData(e, DBUtils.dtCaseTracks)
        End If
    End Sub

    Private Sub gvMixes_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gvMixes.CustomUnboundColumnData
        ' Handles any custom columns in the Mixes view
        If e.IsGetData Then
            ' Provide the track duration
            e.Value = PlayTimeToDuration(DBUtils.dtMixes.Rows(e.ListSourceRowIndex)("play_time_secs"))
        End If
    End Sub

    Private Sub gvMixTracks_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gvMixTracks.CustomUnboundColumnData
        ' Handles any custom columns in the Mix Tracks view
        If e.Column.FieldName = "Duration" Then
            If e.IsGetData Then
                ' Provide the track duration
                If Not IsDBNull(DBUtils.dtMixTracks.Rows(e.ListSourceRowIndex)("play_time_secs")) Then
                    e.Value = PlayTimeToDuration(DBUtils.dtMixTracks.Rows(e.ListSourceRowIndex)("play_time_secs"))
                End If
            End If
        ElseIf e.Column.FieldName = "Selected" Then
            UnboundSelectedColumnData(e, DBUtils.dtMixTracks)
        End If
    End Sub

    ''' <summary>
    ''' Besides Duration and Selected, the Added column turns the stored date_added value into a
    ''' displayable date with DBUtils.ConvertFromJuceTimestamp.
    ''' </summary>
    Private Sub gvTracks_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles gvTracks.CustomUnboundColumnData
        ' Handles any custom columns in the Tracks view
        If e.Column.FieldName = "Duration" Then
            If e.IsGetData Then
                ' Provide the track duration
                e.Value = PlayTimeToDuration(DBUtils.dtTracks.Rows(e.ListSourceRowIndex)("play_time_secs"))
            End If
        ElseIf e.Column.FieldName = "Added" Then
            If e.IsGetData Then
                ' Provide the date the track was added
                e.Value = DBUtils.ConvertFromJuceTimestamp(DBUtils.dtTracks.Rows(e.ListSourceRowIndex)("date_added"))
            End If
        ElseIf e.Column.FieldName = "Selected" Then
            UnboundSelectedColumnData(e, DBUtils.dtTracks)
        End If
    End Sub

#End Region

#Region "Using Pacemaker Database - Check and Fix"

    ''' <summary>
    ''' Entering CheckAndFix ticks the tracks source before the query runs, so the first check list
    ''' covers the whole library.
    ''' </summary>
    Private Sub bbiCheckAndFix_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCheckAndFix.ItemClick
        AppMode = ApplicationMode.CheckAndFix
        QueryTracksForChecking()
    End Sub
    ''' <summary>
    ''' Returns to the About page and its ribbon caption.
    ''' </summary>
    Private Sub bbiDoneFixing_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiDoneFixing.ItemClick
        AppMode = ApplicationMode.ViewAbout
    End Sub

    ''' <summary>
    ''' The filter string is always installed and only its enabled flag changes, so a row counts as
    ''' a problem when TrackPresent is null or False. The progress bar maximum is set from the full
    ''' check table, not the filtered row count, and only once DBUtils exists.
    ''' </summary>
    Private Sub UpdateShowOnlyProblemsFilter(ByVal WantEnabled As Boolean)
        gvTrackChecks.ActiveFilterString = "(TrackPresent is null) or (TrackPresent=False)"
        gvTrackChecks.ActiveFilterEnabled = WantEnabled
        If Not DBUtils Is Nothing Then
            CheckProgressBar.Maximum = DBUtils.dtTracksToCheck.Rows.Count()
        End If
    End Sub

    Private Sub bciShowOnlyProblems_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciShowOnlyProblems.CheckedChanged
        UpdateShowOnlyProblemsFilter(bciShowOnlyProblems.Checked)

        ' Need to update the 'Fix This Problem' button manually, as it's not updated when the filtering is changed
        If gvTrackChecks.FocusedRowHandle <> Integer.MinValue Then
            Dim dr As DataRow = gvTrackChecks.GetDataRow(gvTrackChecks.FocusedRowHandle)
            bbiFixProblem.Enabled = Not dr("TrackPresent") Is Nothing AndAlso dr("TrackPresent").Equals(False)
        End If

    End Sub

    ''' <summary>
    ''' One handler for the three check-source items; it requeries only after the form has loaded.
    ''' </summary>
    Private Sub CheckSourceChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bciCheckTracks.CheckedChanged, bciCheckCases.CheckedChanged, bciCheckMixes.CheckedChanged
        ' db source to check has changed
        If FormIsLoaded Then
            QueryTracksForChecking()
        End If
    End Sub

    ''' <summary>
    ''' Ticking ShowOnlyProblems first means the grid shows only problem rows as the check results
    ''' come in. CheckTracks uses the PMDCheck flag and check table set by QueryTracksForChecking,
    ''' so that query must already have run, as entering CheckAndFix ensures.
    ''' </summary>
    Private Sub bbiCheckForProblems_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCheckForProblems.ItemClick
        ' Tick the ShowOnlyProblems item so that the user can see all the problems detected
        bciShowOnlyProblems.Checked = True
        CheckTracks(PMDCheck, DBUtils.dtTracksToCheck, gvTrackChecks)
    End Sub

    ''' <summary>
    ''' Picks the check source, points CurrentDBConnection at the selected library, records in
    ''' PMDCheck whether the device database is being checked, and rebinds the check grid to a fresh
    ''' query.
    ''' </summary>
    Private Sub QueryTracksForChecking()
        Dim CheckOption As DBUtils.DBCheckOption

        ' Sources are tested in a fixed order, Tracks, then Mixes, then Cases, so the first one
        ' ticked wins.
        If bciCheckTracks.Checked Then
            CheckOption = DBUtils.DBCheckOption.Library
        ElseIf bciCheckMixes.Checked Then
            CheckOption = DBUtils.DBCheckOption.Mixes
        ElseIf bciCheckCases.Checked Then
            CheckOption = DBUtils.DBCheckOption.Cases
        End If

        ' Set the database connection to use depending on whether we are checking the Pacemaker library
        ' or the editor library
        If SelectedLibrary = LibraryType.Pacemaker Then
            CurrentDBConnection = MyPMDUtils.PacemakerInfo.DBConnection
        Else
            CurrentDBConnection = MyPCUtils.PacemakerInfo.DBConnection
        End If
        ' The first "=" assigns and the second compares, so PMDCheck becomes True only for the
        ' Pacemaker library.
        PMDCheck = SelectedLibrary = LibraryType.Pacemaker

        sbiStatus.Caption = "Querying tracks available..."
        Application.DoEvents()

        grdTrackChecks.DataSource = DBUtils.QueryTracksToCheck(CurrentDBConnection, CheckOption, CurrentFilterSQL)

        ' Only show the mix columns if we are checking mixes, likewise for cases
        colChkMix.Visible = CheckOption = DBUtils.DBCheckOption.Mixes
        colChkCase.Visible = CheckOption = DBUtils.DBCheckOption.Cases

        ' Columns are resized to the new rows, since each source returns different data.
        gvTrackChecks.BestFitColumns()
        sbiStatus.Caption = ""

    End Sub

#End Region

End Class
