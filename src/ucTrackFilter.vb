' Fills six lookup editors (artist, genre, album, year, date added and format) from the Tracks
' table and turns the user's choices into a SQL condition. Setting DBConnection reloads every list
' through the Get methods and then resets each editor to its "All" entry. Editor changes and
' clear-button presses all go through FilterChanged, which raises OnFilterChanged unless
' ResetFilters has set the inhibit flag. A listener can then call FilterSQL to get the combined
' condition. OnProgress reports each query and is raised again with an empty string when that
' query returns.
Imports DevExpress.XtraEditors
Imports System.Text

Public Class ucTrackFilter

#Region "Events"

    Public Event OnFilterChanged()
    Public Event OnProgress(ByVal Msg As String)

#End Region

#Region "Member variables"

    Private m_DBConnection As String
    Private m_DBUtils As DBUtils

#End Region

#Region "Properties"

    ''' <summary>
    ''' Assigning an unchanged value does nothing. Because the Get methods read m_DBUtils, DBUtils
    ''' must be assigned before this property, or every list is bound to Nothing.
    ''' </summary>
    Public Property DBConnection() As String
        Get
            Return m_DBConnection
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing and "" as equal, so switching between them does
            ' not trigger a reload.
            If (m_DBConnection <> Value) Then
                m_DBConnection = Value


                ' An empty string still passes this check, so the Get methods then run and clear
                ' each data source.
                If Not m_DBConnection Is Nothing Then
                    ReloadFilters()
                    ResetFilters()
                End If
            End If
        End Set
    End Property

    Public Property DBUtils() As DBUtils
        Get
            Return m_DBUtils
        End Get
        Set(ByVal Value As DBUtils)
            m_DBUtils = Value
        End Set
    End Property

#End Region


#Region "Member variables"

    ''' <summary>
    ''' Each caption is both the display text and the value of the first row in its list.
    ''' ResetFilters assigns these values, and FilterSQL compares the genre editor against its
    ''' caption.
    ''' </summary>
    Private ALL_ARTISTS_STR As String = "All Artists"
    Private ALL_GENRES_STR As String = "All Genres"
    Private ALL_ALBUMS_STR As String = "All Albums"
    Private ALL_YEARS_STR As String = "All Years"
    Private ALL_ADDED_STR As String = "All Dates Added"
    Private ALL_FORMATS_STR As String = "All Formats"

    ''' <summary>
    ''' These tables are kept as the bound data sources of the editors and are replaced on every
    ''' reload.
    ''' </summary>
    Private dtArtists As DataTable
    Private dtGenres As DataTable
    Private dtAlbums As DataTable
    Private dtYears As DataTable
    Private dtAdded As DataTable
    Private dtFormats As DataTable

    ''' <summary>
    ''' This flag is set only while ResetFilters assigns all six editors, so the reset produces one
    ''' change notification instead of one per editor.
    ''' </summary>
    Private InhibitFilterChangeEvents As Boolean = False

#End Region


#Region "Filter control behaviour"

    ''' <summary>
    ''' All six editors share this handler, so any selection change raises the same notification.
    ''' </summary>
    Private Sub FilterControlChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles leArtistFilter.EditValueChanged, leGenresFilter.EditValueChanged, leAlbumFilter.EditValueChanged, leYearFilter.EditValueChanged, leAddedFilter.EditValueChanged, leFormatFilter.EditValueChanged
        FilterChanged()
    End Sub

    ''' <summary>
    ''' The second button of the editor (index 1) acts as a clear button. It selects row 0, which
    ''' every query places as the "All" row.
    ''' </summary>
    Private Sub leArtistFilter_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles leArtistFilter.ButtonPressed
        Dim ed As DevExpress.XtraEditors.ButtonEdit = sender
        If (ed.Properties.Buttons.IndexOf(e.Button) = 1) Then
            leArtistFilter.ItemIndex = 0
            FilterChanged()
        End If
    End Sub

    Private Sub leGenresFilter_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles leGenresFilter.ButtonPressed
        Dim ed As DevExpress.XtraEditors.ButtonEdit = sender
        If (ed.Properties.Buttons.IndexOf(e.Button) = 1) Then
            leGenresFilter.ItemIndex = 0
            FilterChanged()
        End If
    End Sub

    Private Sub leAlbumFilter_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles leAlbumFilter.ButtonPressed
        Dim ed As DevExpress.XtraEditors.ButtonEdit = sender
        If (ed.Properties.Buttons.IndexOf(e.Button) = 1) Then
            leAlbumFilter.ItemIndex = 0
            FilterChanged()
        End If
    End Sub

    Private Sub leYearFilter_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles leYearFilter.ButtonPressed
        Dim ed As DevExpress.XtraEditors.ButtonEdit = sender
        If (ed.Properties.Buttons.IndexOf(e.Button) = 1) Then
            leYearFilter.ItemIndex = 0
            FilterChanged()
        End If
    End Sub

    Private Sub leAddedFilter_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles leAddedFilter.ButtonPressed
        Dim ed As DevExpress.XtraEditors.ButtonEdit = sender
        If (ed.Properties.Buttons.IndexOf(e.Button) = 1) Then
            leAddedFilter.ItemIndex = 0
            FilterChanged()
        End If
    End Sub

    Private Sub leFormatFilter_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles leFormatFilter.ButtonPressed
        Dim ed As DevExpress.XtraEditors.ButtonEdit = sender
        If (ed.Properties.Buttons.IndexOf(e.Button) = 1) Then
            leFormatFilter.ItemIndex = 0
            FilterChanged()
        End If
    End Sub

#End Region


#Region "Populate filters"

    Private Sub GetArtists()
        ' Without a DBUtils instance or a connection string, the list is emptied rather than
        ' queried.
        If (m_DBUtils Is Nothing) OrElse (m_DBConnection = "") Then
            leArtistFilter.Properties.DataSource = Nothing
        Else
            RaiseEvent OnProgress("Querying artists for track filter")

            Dim sb As New StringBuilder

            ' The real values get ListPos 1, and the unioned caption row gets ListPos 0. Ordering
            ' by ListPos first therefore keeps the caption at item index 0, and FilterSQL relies
            ' on that.
            sb.Append("Select distinct artist, 1 as ListPos from Tracks where (artist is not NULL) and (artist <> '') ")
            sb.Append(String.Format(" Union Select '{0}',0", ALL_ARTISTS_STR))
            sb.Append(" order by ListPos,artist")

            dtArtists = m_DBUtils.GetDataTable(m_DBConnection, sb.ToString)

            RaiseEvent OnProgress("")

            'Setup our lookup edit control
            leArtistFilter.Properties.DisplayMember = "artist"
            leArtistFilter.Properties.ValueMember = "artist"
            leArtistFilter.Properties.DataSource = dtArtists
        End If
    End Sub

    Private Sub GetGenres()
        If (m_DBUtils Is Nothing) OrElse (m_DBConnection = "") Then
            leGenresFilter.Properties.DataSource = Nothing
        Else
            RaiseEvent OnProgress("Querying genres for track filter")
            Dim sb As New StringBuilder

            sb.Append("Select distinct genre, 1 as ListPos from Tracks where (genre is not NULL) and (genre <> '')")
            sb.Append(String.Format(" Union Select '{0}',0", ALL_GENRES_STR))
            sb.Append(" order by ListPos,genre")

            dtGenres = m_DBUtils.GetDataTable(m_DBConnection, sb.ToString)
            RaiseEvent OnProgress("")

            'Setup our lookup edit control
            leGenresFilter.Properties.DisplayMember = "genre"
            leGenresFilter.Properties.ValueMember = "genre"
            leGenresFilter.Properties.DataSource = dtGenres
        End If
    End Sub

    Private Sub GetAlbums()
        If (m_DBUtils Is Nothing) OrElse (m_DBConnection = "") Then
            leAlbumFilter.Properties.DataSource = Nothing
        Else
            RaiseEvent OnProgress("Querying albums for track filter")
            Dim sb As New StringBuilder

            sb.Append("Select distinct album, 1 as ListPos from Tracks where (album is not NULL) and (album <> '')")
            sb.Append(String.Format(" Union Select '{0}',0", ALL_ALBUMS_STR))
            sb.Append(" order by ListPos,album")

            dtAlbums = m_DBUtils.GetDataTable(m_DBConnection, sb.ToString)
            RaiseEvent OnProgress("")

            'Setup our lookup edit control
            leAlbumFilter.Properties.DisplayMember = "album"
            leAlbumFilter.Properties.ValueMember = "album"
            leAlbumFilter.Properties.DataSource = dtAlbums
        End If
    End Sub

    Private Sub GetYears()
        If (m_DBUtils Is Nothing) OrElse (m_DBConnection = "") Then
            leYearFilter.Properties.DataSource = Nothing
        Else
            RaiseEvent OnProgress("Querying years for track filter")
            Dim sb As New StringBuilder

            ' The year list excludes year 0, so the caption row's value 0 cannot clash with a real
            ' year. The years sort newest first after the caption.
            sb.Append("Select distinct year, cast(year as String) as YearDesc, 1 as ListPos from Tracks where (year is not NULL) and (year is not 0)")
            sb.Append(String.Format(" Union Select 0,'{0}',0", ALL_YEARS_STR))
            sb.Append(" order by ListPos,year desc")

            dtYears = m_DBUtils.GetDataTable(m_DBConnection, sb.ToString)
            RaiseEvent OnProgress("")

            'Setup our lookup edit control
            leYearFilter.Properties.DisplayMember = "YearDesc"
            ' The editor shows the text column but stores the numeric year. ResetFilters therefore
            ' sets the value 0 to select the caption row.
            leYearFilter.Properties.ValueMember = "year"
            leYearFilter.Properties.DataSource = dtYears
        End If
    End Sub

    Private Sub GetAdded()
        If (m_DBUtils Is Nothing) OrElse (m_DBConnection = "") Then
            leAddedFilter.Properties.DataSource = Nothing
        Else
            RaiseEvent OnProgress("Querying dates tracks were added for track filter")

            Dim sb As New StringBuilder

            ' This query yields one row per distinct raw timestamp. Its caption row sorts first,
            ' and the timestamps then follow in ascending order.
            sb.Append("Select distinct date_added, cast(date_added as String) as AddedDesc, 1 as ListPos from Tracks where (date_added is not NULL) and (date_added is not 0)")
            sb.Append(String.Format(" Union Select 0,'{0}',0", ALL_ADDED_STR))
            sb.Append(" order by ListPos,date_added")

            Dim dtDateAdded As DataTable = m_DBUtils.GetDataTable(m_DBConnection, sb.ToString)

            RaiseEvent OnProgress("")

            ' This table receives only the column layout of the query, unless some track has
            ' date_added equal to -1. Its rows are filled in by hand below.
            dtAdded = m_DBUtils.GetDataTable(m_DBConnection, "Select date_added, cast(date_added as String) as AddedDesc, 1 as ListPos from Tracks where date_added=-1")

            ' The caption row is added first so that it sits at item index 0, matching the other
            ' lists.
            Dim newRow As DataRow = dtAdded.NewRow
            newRow("date_added") = 0
            newRow("AddedDesc") = ALL_ADDED_STR
            newRow("ListPos") = 0
            dtAdded.Rows.Add(newRow)

            'We need to remove duplicates based on the date string only, so that, for instance,
            'two dates added in different years but the same month/day will only show up once
            Dim al As New List(Of String)
            ' The loop starts at 1 to skip the caption row of the first query. Because the rows
            ' ascend, the first timestamp seen for each calendar day is the one kept. For example,
            ' tracks added at 09:00 and 17:00 on the same day give a single entry that carries the
            ' 09:00 timestamp.
            For i As Integer = 1 To dtDateAdded.Rows.Count - 1
                Dim d As Date = m_DBUtils.ConvertFromJuceTimestamp(dtDateAdded.Rows(i)("AddedDesc"))
                Dim ds As String = d.Date.ToShortDateString

                ' The list of day strings already added is what removes the duplicate days.
                If al.IndexOf(ds) = -1 Then
                    'Add the item to the list
                    newRow = dtAdded.NewRow
                    newRow("date_added") = dtDateAdded.Rows(i)("date_added")
                    newRow("AddedDesc") = ds
                    dtAdded.Rows.Add(newRow)
                    al.Add(ds)
                End If
            Next

            'Setup our lookup edit control
            leAddedFilter.Properties.DisplayMember = "AddedDesc"
            ' The value is a raw timestamp, not a day, so FilterSQL widens it to the whole day.
            leAddedFilter.Properties.ValueMember = "date_added"
            leAddedFilter.Properties.DataSource = dtAdded
        End If
    End Sub

    Private Sub GetFormats()
        If (m_DBUtils Is Nothing) OrElse (m_DBConnection = "") Then
            leFormatFilter.Properties.DataSource = Nothing
        Else
            RaiseEvent OnProgress("Querying tracks formats for track filter")
            Dim sb As New StringBuilder

            sb.Append("Select distinct format, 1 as ListPos from Tracks where (format is not NULL) and (format <> '')")
            sb.Append(String.Format(" Union Select '{0}',0", ALL_FORMATS_STR))
            sb.Append(" order by ListPos,format")

            dtFormats = m_DBUtils.GetDataTable(m_DBConnection, sb.ToString)
            RaiseEvent OnProgress("")

            'Setup our lookup edit control
            leFormatFilter.Properties.DisplayMember = "format"
            leFormatFilter.Properties.ValueMember = "format"
            leFormatFilter.Properties.DataSource = dtFormats
        End If
    End Sub

#End Region

#Region "Filter SQL"

    ''' <summary>
    ''' Every path that reports a change comes here, so the inhibit flag covers them all.
    ''' </summary>
    Private Sub FilterChanged()
        If Not InhibitFilterChangeEvents Then
            RaiseEvent OnFilterChanged()
        End If

    End Sub

    'Doubles single quotes so a value can be placed inside a SQL string literal
    Private Function SqlText(ByVal Value As Object) As String
        ' Convert.ToString turns Nothing into an empty string, so an empty editor produces an
        ' empty literal instead of failing.
        Return Convert.ToString(Value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' The result is a set of conditions joined with " and ", with no WHERE keyword. It is an empty
    ''' string when every editor is on its caption row or has no selection, because each check
    ''' requires an item index above 0.
    ''' </summary>
    Public Function FilterSQL() As String
        Dim sb As New StringBuilder

        'Add up all the filter selections
        'Start by collecting all the filter conditions
        If (leArtistFilter.ItemIndex > 0) Then
            sb.Append("(artist='" & SqlText(leArtistFilter.EditValue) & "')")
        End If
        ' Genre is tested differently: any selected row counts unless its value equals the caption
        ' text. Both sides of And are evaluated, since VB's And does not short-circuit.
        If (Not leGenresFilter.ItemIndex = -1) And (leGenresFilter.EditValue <> ALL_GENRES_STR) Then
            If (sb.Length > 0) Then
                sb.Append(" and ")
            End If
            sb.Append("(genre='" & SqlText(leGenresFilter.EditValue) & "')")
        End If
        If (leAlbumFilter.ItemIndex > 0) Then
            If (sb.Length > 0) Then
                sb.Append(" and ")
            End If
            sb.Append("(album='" & SqlText(leAlbumFilter.EditValue) & "')")
        End If
        If (leYearFilter.ItemIndex > 0) Then
            If (sb.Length > 0) Then
                sb.Append(" and ")
            End If
            ' The year value comes from the numeric year column and is not passed through SqlText.
            sb.Append("(year='" & leYearFilter.EditValue & "')")
        End If
        If (leAddedFilter.ItemIndex > 0) Then
            If (sb.Length > 0) Then
                sb.Append(" and ")
            End If

            ' The stored timestamp is converted to a date and cut to midnight. The next day's
            ' midnight then gives a half-open range. For example, a chosen entry stamped 14:30 on
            ' some day matches every track added from 00:00 that day up to, but not including,
            ' 00:00 the following day.
            Dim d1 As Date = m_DBUtils.ConvertFromJuceTimestamp(leAddedFilter.EditValue).Date

            Dim j1 As Long = m_DBUtils.ConvertToJuceTimestamp(d1)
            Dim j2 As Long = m_DBUtils.ConvertToJuceTimestamp(d1.AddDays(1))

            sb.Append(String.Format("((date_added>={0}) and (date_added<{1}))", j1, j2))
        End If
        If (leFormatFilter.ItemIndex > 0) Then
            If (sb.Length > 0) Then
                sb.Append(" and ")
            End If
            sb.Append("(format='" & SqlText(leFormatFilter.EditValue) & "')")
        End If

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Each list is queried in turn, and the date list needs two queries. A caller normally follows
    ''' this with ResetFilters so that each editor points at a valid row of its new data source.
    ''' </summary>
    Public Sub ReloadFilters()
        GetArtists()
        GetGenres()
        GetAlbums()
        GetYears()
        GetAdded()
        GetFormats()
    End Sub

    Public Sub ResetFilters()
        ' The flag is cleared in Finally, so a failed assignment still restores normal
        ' notifications and raises exactly one OnFilterChanged.
        InhibitFilterChangeEvents = True
        Try
            leArtistFilter.EditValue = ALL_ARTISTS_STR
            leGenresFilter.EditValue = ALL_GENRES_STR
            leAlbumFilter.EditValue = ALL_ALBUMS_STR
            ' The year and date-added lists store 0 as the value of their caption rows, while the
            ' other lists store the caption text itself.
            leYearFilter.EditValue = 0
            leAddedFilter.EditValue = 0
            leFormatFilter.EditValue = ALL_FORMATS_STR
        Finally
            InhibitFilterChangeEvents = False
            FilterChanged()
        End Try
    End Sub

    Private Sub btnClearFilters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFilters.Click
        ResetFilters()
    End Sub

#End Region

End Class
