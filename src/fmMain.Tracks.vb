' Checks that track files exist and fixes missing ones, keeps a per-track selection across the
' case, mix and track grids, retrieves the selected tracks, and rewrites library paths in bulk.
' CheckTracks walks a DataTable and asks CheckTrackExists about each row. It stores the answer in
' the TrackPresent column and counts failures in ProblemTracks, and the fix button and its handler
' read that column. The shared selectedTracks dictionary is filled or pruned by the popup-menu
' handlers and emptied whenever the focused case or mix changes. GetCurrentGridView and
' RefreshCurrentGrid both choose their grid from CurrentViewOpt, so the two must map view options
' to grids in the same way.
Option Explicit On

Imports System.Text
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class fmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Numbering starts at 1, so a mode left at 0 matches no case in TrackFilter_OnFilterChanged,
    ''' and a filter change then only stores the filter SQL.
    ''' </summary>
    Public Enum ApplicationMode
        ViewAbout = 1
        ExploreDB
        Analyse
        CheckAndFix
    End Enum

    ''' <summary>
    ''' Codes carried in the wParam of a Windows device-change message, named after that message's
    ''' constants.
    ''' </summary>
    Public Enum WM_DEVICECHANGE_WPPARAMS
        DBT_CONFIGCHANGECANCELED = &H19
        DBT_CONFIGCHANGED = &H18
        DBT_CUSTOMEVENT = &H8006
        DBT_DEVICEARRIVAL = &H8000
        DBT_DEVICEQUERYREMOVE = &H8001
        DBT_DEVICEQUERYREMOVEFAILED = &H8002
        DBT_DEVICEREMOVECOMPLETE = &H8004
        DBT_DEVICEREMOVEPENDING = &H8003
        DBT_DEVICETYPESPECIFIC = &H8005
        DBT_DEVNODES_CHANGED = &H7
        DBT_QUERYCHANGECONFIG = &H17
        DBT_USERDEFINED = &HFFFF
    End Enum
    ''' <summary>
    ''' A Nothing table does nothing at all, and an empty table exits after zeroing ProblemTracks
    ''' without showing progress or a message box.
    ''' </summary>
    Private Sub CheckTracks(IsPMDCheck As Boolean, dtTracks As DataTable, Grid As GridView)
        Dim TrackIndex As Integer
        ProblemTracks = 0
        If Not (dtTracks Is Nothing) Then
            If dtTracks.Rows.Count = 0 Then Exit Sub

            For TrackIndex = 0 To dtTracks.Rows.Count - 1
                ' Clearing every result first means the grid, which repaints during the DoEvents
                ' calls below, never shows an answer left over from an earlier run.
                dtTracks.Rows(TrackIndex).Item("TrackPresent") = Nothing
            Next
            lblCheckAndFixInfo.Text = String.Format("Checking {0} files, please wait...", dtTracks.Rows.Count)
            CheckProgressBar.Minimum = 0
            ' The maximum equals the row count and EditValue grows by one per row, so a 250-row
            ' check ends at exactly 250.
            CheckProgressBar.Maximum = dtTracks.Rows.Count
            beiCheckProgress.EditValue = 0
            rpgCheckProgress.Visible = True
            ' Lets the label and progress group paint before the loop; the per-row DoEvents calls
            ' keep the form responsive, but they also let other handlers run part-way through a
            ' check.
            Application.DoEvents()
            For TrackIndex = 0 To dtTracks.Rows.Count - 1
                If bciScrollTracksChecked.Checked Then
                    Grid.FocusedRowHandle = TrackIndex
                    Application.DoEvents()
                End If
                ' A False answer counts as a problem, so ProblemTracks ends as the number of rows
                ' whose file was not found.
                dtTracks.Rows(TrackIndex).Item("TrackPresent") = CheckTrackExists(IsPMDCheck, dtTracks.Rows(TrackIndex).Item("location"), dtTracks.Rows(TrackIndex).Item("global_id"))
                If Not dtTracks.Rows(TrackIndex).Item("TrackPresent") Then
                    ProblemTracks += 1
                End If
                beiCheckProgress.EditValue += 1
                Application.DoEvents()
            Next
            ' Writes the count to the label again, also when no problem replaced the "Checking" text.
            ProblemTracks = ProblemTracks
            ' Int32.MinValue means no row is focused. The button is re-evaluated here because
            ' TrackPresent has just changed under the focused row, and the focus handler only runs
            ' when focus moves.
            If gvTrackChecks.FocusedRowHandle <> Int32.MinValue Then
                Dim drw As DataRow = gvTrackChecks.GetDataRow(gvTrackChecks.FocusedRowHandle)

                ' Only a row whose TrackPresent is exactly False enables the fix, so rows that are
                ' unchecked or present leave it disabled.
                bbiFixProblem.Enabled = (Not drw Is Nothing) AndAlso
                                        Not drw("TrackPresent") Is Nothing AndAlso drw("TrackPresent").Equals(False)
            End If
            rpgCheckProgress.Visible = False
            ' By now the label holds the final problem count rather than the "Checking" text.
            MessageBox.Show(lblCheckAndFixInfo.Text, "Check For Problems", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Only FileLocation reaches either checker; IsPMDCheck alone chooses between the MyPMDUtils
    ''' and MyPCUtils existence tests.
    ''' </summary>
    Private Function CheckTrackExists(IsPMDCheck As Boolean, FileLocation As String, GlobalId As String) As Boolean
        If IsPMDCheck Then
            Return MyPMDUtils.TrackFileExists(FileLocation)
        End If
        Return MyPCUtils.TrackFileExists(FileLocation)
    End Function

    Private Sub gvTrackChecks_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gvTrackChecks.FocusedRowChanged

        With CType(sender, GridView)
            ' Applies the same enabling rule as the end of CheckTracks, so moving between rows
            ' keeps the button in step with each row's result.
            If e.FocusedRowHandle <> Int32.MinValue Then
                Dim drw As DataRow = .GetDataRow(e.FocusedRowHandle)
                bbiFixProblem.Enabled = (Not drw Is Nothing) AndAlso
                                        Not drw("TrackPresent") Is Nothing AndAlso drw("TrackPresent").Equals(False)
            End If
        End With
    End Sub

    Private Sub bbiFixProblem_ItemClick(sender As Object, e As ItemClickEventArgs) Handles bbiFixProblem.ItemClick
        Dim NewLocation As String = ""

        If gvTrackChecks.FocusedRowHandle <> Int32.MinValue Then
            Dim drw As DataRow = gvTrackChecks.GetDataRow(gvTrackChecks.FocusedRowHandle)

            ' On success the row is marked present and the problem count drops by one, floored at
            ' zero so it cannot go negative.
            If MyPCUtils.FixTrack(drw, Me.DBUtils, NewLocation) Then
                drw("TrackPresent") = True
                If ProblemTracks > 0 Then
                    ProblemTracks -= 1
                End If
            End If
        End If
    End Sub

    Private Sub TrackFilter_OnFilterChanged() Handles TrackFilter.OnFilterChanged
        ' Storing the filter SQL lets the relocate action later limit its UPDATE to the same
        ' tracks; the mode decides which view reloads.
        CurrentFilterSQL = TrackFilter.FilterSQL()
        Select Case AppMode
            Case ApplicationMode.ExploreDB
                ViewOptionLibrary(CurrentDBConnection, CurrentViewOpt)
            Case ApplicationMode.CheckAndFix
                QueryTracksForChecking()
        End Select
    End Sub

    Private Sub TrackFilter_OnProgress(Msg As String) Handles TrackFilter.OnProgress
        sbiStatus.Caption = Msg
        ' Repaints the status caption while the filter is still working.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Joins the keys whose value is True, so entries {3:True, 5:False, 7:True} give "3,7"; with
    ''' nothing marked True the result is an empty string.
    ''' </summary>
    Private Function CommaListOfSelectedTracks() As String
        With New StringBuilder
            Dim TrackRow As KeyValuePair(Of Integer, Boolean)

            For Each TrackRow In selectedTracks
                If TrackRow.Value Then
                    If .Length > 0 Then
                        .Append("," & TrackRow.Key)
                    Else
                        .Append(TrackRow.Key)
                    End If
                End If
            Next

            Return .ToString
        End With
    End Function

    ''' <summary>
    ''' For cases, the view is the expanded detail of the focused case (level 0). It can be Nothing
    ''' when no detail is open, which callers check.
    ''' </summary>
    Private Function GetCurrentGridView() As GridView
        Dim grd As GridView

        Select Case CurrentViewOpt
            Case DBUtils.DBViewOption.Cases
                ' Level 0 is the first detail relation of the focused case, and there is no view
                ' while that detail is collapsed.
                grd = DirectCast(gvCases.GetDetailView(gvCases.FocusedRowHandle, 0), GridView)
            Case DBUtils.DBViewOption.Mixes
                grd = gvMixTracks
            Case Else
                grd = gvTracks
        End Select

        Return grd
    End Function

    Private Sub bbiRetrieveFromPMD_ItemClick(sender As Object, e As ItemClickEventArgs) Handles bbiRetrieveFromPMD.ItemClick
        Dim Grid As GridView = GetCurrentGridView

        If Grid Is Nothing Then Exit Sub

        ' Commits any edit still pending in the grid before the selection is counted and read.
        Grid.PostEditor()
        Grid.UpdateCurrentRow()
        ShowNumTracksInSelection()
        If selectedTracks.Count = 0 Then
            MsgBox("You have not selected any tracks to be retrieved!",
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly,
                   "Retrieve Pacemaker Tracks")
            Exit Sub
        End If

        Dim drws() As DataRow
        Dim CommaListOfTracks As String = CommaListOfSelectedTracks()

        ' The list becomes a DataTable filter such as "track_id in (3,7)", applied to the table
        ' behind the current view option rather than to the grid.
        Select Case CurrentViewOpt
            Case PMExplorer.DBUtils.DBViewOption.Cases
                drws = DBUtils.dtCaseTracks.Select("track_id in (" & CommaListOfTracks & ")")
            Case PMExplorer.DBUtils.DBViewOption.Mixes
                drws = DBUtils.dtMixTracks.Select("track_id in (" & CommaListOfTracks & ")")
            Case PMExplorer.DBUtils.DBViewOption.Tracks
                drws = DBUtils.dtTracks.Select("track_id in (" & CommaListOfTracks & ")")
            Case Else
                Exit Sub
        End Select

        With New fmRetrievalOptions()
            ' This is the number of matching rows, which is smaller than the selection when some
            ' ids are absent from the table.
            .TrackCount = drws.Count
            If .ShowDialog = DialogResult.OK Then
                .Hide()
                Dim Retrieval As New fmRetrieval()
                ' The options dialog is hidden first, then its filename template and the music
                ' folder from MyPMDUtils.PacemakerInfo are handed to the retrieval.
                Retrieval.FilenameTemplate = .FilenameTemplate
                Retrieval.RetrieveTracks(drws,
                                         MyPMDUtils.PacemakerInfo.MusicFolder)
            End If
        End With
    End Sub

    Private Sub MyRibbonControl_ApplicationButtonClick(sender As Object, e As EventArgs) Handles MyRibbonControl.ApplicationButtonClick
        With New fmAbout
            .ShowDialog()
        End With
    End Sub

    Private Sub grdDBTracks_Click(sender As Object, e As EventArgs) Handles grdDBTracks.Click
    End Sub

    Private Sub bbiRelocateLibrary_ItemClick(sender As Object, e As ItemClickEventArgs) Handles bbiRelocateLibrary.ItemClick
        With New fmRelocateDialog
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim ident As String = .OriginalPath
                Dim repl As String = .NewPath

                If ident = "" Then
                    MessageBox.Show("Original path was not specified")
                Else
                    If repl = "" Then
                        MessageBox.Show("New path was not specified")
                    Else
                        ' SQL replace swaps every occurrence of the original text, not only a
                        ' leading one: "C:\Music\A.mp3" with "C:\Music" → "D:\Songs" becomes
                        ' "D:\Songs\A.mp3". Doubled quotes keep apostrophes in a path from ending
                        ' the literal.
                        Dim SQL As String = String.Format("UPDATE Tracks SET Location = replace( Location, '{0}', '{1}')", ident.Replace("'", "''"), repl.Replace("'", "''"))
                        Dim RowsUpdated As Integer

                        ' With no filter the UPDATE touches every track; otherwise only the tracks
                        ' the current filter shows.
                        If CurrentFilterSQL.Length > 0 Then
                            SQL &= " WHERE " & CurrentFilterSQL
                        End If
                        RowsUpdated = DBUtils.ExecuteNonQuery(MyPCUtils.PacemakerInfo.DBConnection, SQL)
                        ' Zero rows gets a warning icon, and one row gets singular wording.
                        Select Case RowsUpdated
                            Case 0
                                MessageBox.Show(String.Format("{0} Tracks updated", RowsUpdated),
                                                "Relocate Tracks",
                                                MessageBoxButtons.OK,
                                                MessageBoxIcon.Exclamation)
                            Case 1
                                MessageBox.Show(String.Format("1 Track updated"),
                                                "Relocate Tracks",
                                                MessageBoxButtons.OK,
                                                MessageBoxIcon.Information)
                            Case Else
                                MessageBox.Show(String.Format("{0} Track(s) updated", RowsUpdated),
                                                "Relocate Tracks",
                                                MessageBoxButtons.OK,
                                                MessageBoxIcon.Information)
                        End Select
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub gvCases_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gvCases.FocusedRowChanged
        ' Moving to another case or mix empties the selection, so tracks picked under one are
        ' never carried into the next.
        selectedTracks.Clear()
        ShowNumTracksInSelection()
    End Sub

    Private Sub gvMixes_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles gvMixes.FocusedRowChanged
        selectedTracks.Clear()
        ShowNumTracksInSelection()
    End Sub

    Private Sub gvCases_GroupRowExpanding(sender As Object, e As RowAllowEventArgs) Handles gvCases.GroupRowExpanding
        selectedTracks.Clear()
        ShowNumTracksInSelection()
    End Sub

    Private Sub gvMixes_MasterRowExpanding(sender As Object, e As MasterRowCanExpandEventArgs) Handles gvMixes.MasterRowExpanding
        selectedTracks.Clear()
        ShowNumTracksInSelection()
    End Sub

    Private Sub ShowNumTracksInSelection()
        txtNumTracksSelected.Text = selectedTracks.Count.ToString
    End Sub

    Private Sub gvTracks_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles gvTracks.PopupMenuShowing
        ' Shows the form's own popup menu at the mouse position whenever the grid asks for a menu.
        MyGridPopupMenu.ShowPopup(MousePosition)
    End Sub

    Private Sub mnuClearAllSelectedTracks_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuClearAllSelectedTracks.ItemClick
        selectedTracks.Clear()
        ShowNumTracksInSelection()
        RefreshCurrentGrid()
        MyGridPopupMenu.HidePopup()
    End Sub

    Private Sub RefreshCurrentGrid()
        Dim Grid As GridControl

        Select Case CurrentViewOpt
            Case PMExplorer.DBUtils.DBViewOption.Cases
                Grid = grdDBCases
            Case PMExplorer.DBUtils.DBViewOption.Mixes
                Grid = grdDBMixes
            Case Else
                Grid = grdDBTracks
        End Select
        ' Redrawing from the data source makes the grid show the selection as selectedTracks now
        ' holds it.
        Grid.RefreshDataSource()
    End Sub

    Private Sub mnuSelectAll_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuSelectAll.ItemClick
        Dim Grid As GridView = GetCurrentGridView()

        If Grid Is Nothing Then Exit Sub

        ' Handles 0 to DataRowCount-1 are the data rows that pass the grid's filter, so group rows
        ' are not visited.
        For Row = 0 To Grid.DataRowCount - 1
            Dim drwTrackID As String = Grid.GetRowCellValue(Row, "track_id")

            selectedTracks(drwTrackID) = True
        Next
        ShowNumTracksInSelection()
        RefreshCurrentGrid()
        MyGridPopupMenu.HidePopup()
    End Sub

    Private Sub mnuIncludeTracks_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuIncludeTracks.ItemClick
        Dim CurrentRowHandle As Integer
        Dim Grid As GridView = GetCurrentGridView()

        If Grid Is Nothing Then Exit Sub

        For SelectedRow = 0 To Grid.SelectedRowsCount - 1
            CurrentRowHandle = Grid.GetSelectedRows(SelectedRow)
            ' Negative handles are group rows, which carry no track_id.
            If CurrentRowHandle >= 0 Then
                Dim drwTrackID As String = Grid.GetRowCellValue(CurrentRowHandle, "track_id")

                selectedTracks(drwTrackID) = True
            End If
        Next
        ShowNumTracksInSelection()
        RefreshCurrentGrid()
        MyGridPopupMenu.HidePopup()
    End Sub

    Private Sub mnuExcludeTracks_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuExcludeTracks.ItemClick
        Dim CurrentRowHandle As Integer
        Dim Grid As GridView = GetCurrentGridView()

        If Grid Is Nothing Then Exit Sub

        For SelectedRow = 0 To Grid.SelectedRowsCount - 1
            CurrentRowHandle = Grid.GetSelectedRows(SelectedRow)
            If CurrentRowHandle >= 0 Then
                Dim drwTrackID As String = Grid.GetRowCellValue(CurrentRowHandle, "track_id")

                ' Excluding removes the entry rather than setting it False, so the displayed count
                ' drops.
                selectedTracks.Remove(drwTrackID)
            End If
        Next
        ShowNumTracksInSelection()
        RefreshCurrentGrid()
        MyGridPopupMenu.HidePopup()
    End Sub

End Class
