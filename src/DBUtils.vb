' Loads music library data from a SQLite database into DataTables and converts millisecond
' timestamps to and from DateTime. GetDataTable, ExecuteNonQuery and ExecuteScalar each open a new
' connection from the given string, run one SQL text and close it. The View and Query methods
' build their SELECT text, append any caller filter as a WHERE clause and load it through
' GetDataTable. Each such call replaces the matching public table fields. ViewDBCases and
' ViewDBMixes also link a parent and child table in a private DataSet through a DataRelation.
Imports System.Text
Imports System.Data.SQLite
Public Class DBUtils
    ''' <summary>
    ''' Each DataSet holds one parent/child pair and the relation between them, and is rebuilt by
    ''' ViewDBMixes or ViewDBCases.
    ''' </summary>
    Private dsMixes As DataSet
    Private dsCases As DataSet
    ''' <summary>
    ''' These tables are replaced by the View and Query methods, so a caller holding an earlier
    ''' reference keeps the earlier results.
    ''' </summary>
    Public dtCases As DataTable
    Public dtCaseTracks As DataTable
    Public dtMixes As DataTable
    Public dtMixTracks As DataTable
    Public dtTracks As DataTable
    Public dtTracksToCheck As DataTable

    Public Enum DBViewOption As Integer
        Tracks = 1
        Mixes = 2
        Cases = 3
    End Enum

    Public Enum DBCheckOption As Integer
        Library = 1
        Mixes = 2
        Cases = 3
    End Enum

    Public Function ConvertFromJuceTimestamp(ByVal strJuceTime As String) As DateTime
        ' The millisecond count is divided by 1000 and added as seconds to 1970-01-01, so "60000"
        ' gives 1970-01-01 00:01:00; Val gives 0 for text that doesn't start with a number, giving
        ' the epoch itself.
        Dim retDateTime As DateTime = DateAdd(DateInterval.Second, Val(strJuceTime) / 1000, New DateTime(1970, 1, 1))
        ' Whether the result is in daylight saving time is judged by the local time zone's rules.
        If retDateTime.IsDaylightSavingTime Then
            retDateTime = DateAdd(DateInterval.Hour, 1, retDateTime)
        End If
        Return retDateTime
    End Function

    Public Function ConvertToJuceTimestamp(ByVal SrcDate As DateTime) As Long
        ' Milliseconds since the epoch, so one second after it gives 1000. The Double is rounded
        ' into the Long. The hour that ConvertFromJuceTimestamp adds in daylight saving time is
        ' taken off again.
        If SrcDate.IsDaylightSavingTime Then
            SrcDate = DateAdd(DateInterval.Hour, -1, SrcDate)
        End If
        Return SrcDate.Subtract(New DateTime(1970, 1, 1)).TotalMilliseconds
    End Function

    Public Function GetDataTable(ByVal DBConnStr As String, ByVal sql As String) As DataTable
        Dim dt As New DataTable

        ' Any exception while opening, querying or loading is swallowed, so the caller always gets
        ' a table back, empty or as far as it was filled, never an error.
        Try
            Using conn As New SQLiteConnection(DBConnStr)
                conn.Open()
                Dim command As New SQLiteCommand(conn)
                command.CommandText = sql
                Dim dr As SQLiteDataReader = command.ExecuteReader()
                ' Load takes the reader's column names as the table schema, so the View methods
                ' can look up columns such as Case_Id by name afterwards.
                dt.Load(dr)
                dr.Close()
                conn.Close()
            End Using
        Catch
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Unlike GetDataTable, exceptions here reach the caller; the result is the count of rows the
    ''' statement affected.
    ''' </summary>
    Public Function ExecuteNonQuery(ByVal DBConnStr As String, ByVal sql As String) As Integer
        Using conn As New SQLiteConnection(DBConnStr)
            conn.Open()
            Dim command As New SQLiteCommand(conn)
            command.CommandText = sql
            Dim retVal As Integer = command.ExecuteNonQuery
            conn.Close()
            Return retVal
        End Using
    End Function

    Public Function ExecuteScalar(ByVal DBConnStr As String, ByVal sql As String) As Integer
        Dim scalar
        Using conn As New SQLiteConnection(DBConnStr)
            conn.Open()
            Dim command As New SQLiteCommand(conn)
            command.CommandText = sql
            scalar = command.ExecuteScalar()
            conn.Close()
        End Using
        ' A query with no row gives Nothing and a SQL NULL gives DBNull, both returned as 0, so a
        ' MAX() over an empty table returns 0.
        If scalar IsNot Nothing AndAlso Not IsDBNull(scalar) Then
            Return scalar
        Else
            Return 0
        End If
    End Function

    Public Function ViewDBCases(ByVal DBConnectionStr As String, ByVal FilterSQL As String)
        Dim relation As DataRelation
        Dim caseSQL As New StringBuilder
        ' Every case is loaded; FilterSQL narrows only the case-track rows, never dtCases.
        dtCases = GetDataTable(DBConnectionStr, "Select * from Cases")
        dtCases.TableName = "Cases"
        caseSQL.Append("Select CT.Case_Id, T.Title, T.Artist, T.Genre, T.Year, T.Play_Time_Secs, T.Bpm, t.track_id, t.location, T.album, T.format ")
        caseSQL.Append("  from CaseTracks CT")
        caseSQL.Append("  left outer join Tracks T on (T.Track_Id=CT.Track_Id)")
        If FilterSQL <> "" Then
            caseSQL.Append(" where " & FilterSQL)
        End If
        dtCaseTracks = GetDataTable(DBConnectionStr, caseSQL.ToString)
        dtCaseTracks.TableName = "CaseTracks"

        ' A new DataSet and new tables are made on each call, since a DataTable can belong to only
        ' one DataSet at a time.
        dsCases = New DataSet()
        dsCases.Tables.Add(dtCases)
        dsCases.Tables.Add(dtCaseTracks)
        ' With default constraints, adding the relation requires unique Case_Id values in dtCases
        ' and every non-null child Case_Id to exist there, otherwise Relations.Add throws.
        relation = New DataRelation("CasesAndTracks", dtCases.Columns("Case_Id"), dtCaseTracks.Columns("Case_Id"))
        dsCases.Relations.Add(relation)
        Return dtCases
    End Function

    Public Function ViewDBMixes(ByVal DBConnectionStr As String, ByVal FilterSQL As String)
        Dim relation As DataRelation
        Dim mixSQL As New StringBuilder
        ' The left outer join keeps mixes with no MixImages row, with MixImage left NULL.
        dtMixes = GetDataTable(DBConnectionStr, "Select M.*, MI.Data as MixImage from Mixes M left outer join MixImages MI on MI.Id=M.Mix_Id")
        dtMixes.TableName = "Mixes"
        mixSQL.Append("Select MT.Mix_Id, T.Title, T.Artist, T.Genre, T.Year, T.Play_Time_Secs, T.Bpm, T.track_id, T.location, T.album, T.format ")
        mixSQL.Append("  from MixTracks MT")
        mixSQL.Append("  left outer join Tracks T on (T.Track_Id=MT.Track_Id)")
        If FilterSQL <> "" Then
            mixSQL.Append(" where " & FilterSQL)
        End If
        dtMixTracks = GetDataTable(DBConnectionStr, mixSQL.ToString)
        dtMixTracks.TableName = "MixTracks"

        dsMixes = New DataSet()
        dsMixes.Tables.Add(dtMixes)
        dsMixes.Tables.Add(dtMixTracks)
        ' Column lookup by name falls back to a case-insensitive match, so "mix_id" finds the
        ' column whatever its case in the database.
        relation = New DataRelation("MixesAndTracks", dsMixes.Tables("Mixes").Columns("mix_id"), dsMixes.Tables("MixTracks").Columns("mix_id"))
        dsMixes.Relations.Add(relation)
        Return dtMixes
    End Function

    ''' <summary>
    ''' FilterSQL can name Tracks columns directly, since this query has no join or alias.
    ''' </summary>
    Public Function ViewDBTracks(ByVal DBConnectionStr As String, ByVal filterSQL As String)
        Dim tracksSQL As New StringBuilder
        tracksSQL.Append("Select * from Tracks")
        If filterSQL <> "" Then
            tracksSQL.Append(" where " & filterSQL)
        End If
        dtTracks = GetDataTable(DBConnectionStr, tracksSQL.ToString)
        dtTracks.TableName = "Tracks"
        Return dtTracks
    End Function

    Public Function QueryTracksToCheck(ByVal ConnStr As String, ByVal CheckOption As DBCheckOption, ByVal FilterSQL As String) As DataTable
        Dim SQL As New StringBuilder
        ' All three branches return the same eight columns, with MixName or CaseName '' where it
        ' doesn't apply and TrackPresent always NULL, so callers can treat the results alike.
        Select Case CheckOption
            Case DBCheckOption.Library
                SQL.Append("Select '' as MixName, '' as CaseName, T.track_id, T.title, T.artist, T.location, T.global_id, NULL as TrackPresent")
                SQL.Append(" from Tracks T")
            Case DBCheckOption.Mixes
                SQL.Append("Select M.name as MixName, '' as CaseName, MT.track_id, T.title, T.artist, T.location, T.global_id, NULL as TrackPresent")
                SQL.Append(" from Mixes M")
                ' Inner joins drop mixes with no tracks and track ids absent from Tracks; a track
                ' listed in several mixes appears once per MixTracks row.
                SQL.Append(" inner join MixTracks MT on MT.mix_id = M.mix_id")
                SQL.Append(" inner join Tracks T on T.track_id = MT.track_id")
            Case DBCheckOption.Cases
                SQL.Append("Select '' as MixName, C.name as CaseName, CT.track_id, T.title, T.artist, T.location, T.global_id, NULL as TrackPresent")
                SQL.Append(" from Cases C")
                SQL.Append(" inner join CaseTracks CT on CT.case_id = C.case_id")
                SQL.Append(" inner join Tracks T on T.track_id = CT.track_id")
        End Select
        ' FilterSQL must use the chosen branch's aliases: T for Library, M, MT and T for Mixes, C,
        ' CT and T for Cases. Any other CheckOption leaves the SELECT empty, so GetDataTable fails
        ' and returns an empty table.
        If FilterSQL <> "" Then
            SQL.Append(" where " & FilterSQL)
        End If
        dtTracksToCheck = GetDataTable(ConnStr, SQL.ToString)
        Return dtTracksToCheck
    End Function

End Class
