Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Copies tracks from the device on a thread of its own. fmRetrieval.Monitor reads its fields from
''' another thread, and sets CancelledByUser to stop it between files.
''' </summary>
Public Class RetrievalWorker
    Public CurrentTrack As String = ""
    Public SourceTrackFilename As String = ""
    Public DestTrackFilename As String = ""
    Public TracksRemaining As Integer
    Public TracksRetrieved As Integer
    Public TracksSkipped As Integer
    Public CancelledByUser As Boolean = False

    Private Tracks As DataRow()
    Private MusicFolder As String
    Private FilenameTemplate As String
    ' Key: tag in the template; Value: the track's column that replaces it
    Private Tags As New Dictionary(Of String, String)

    Public Sub New(ByVal Tracks As DataRow(), ByVal MusicFolder As String, ByVal FilenameTemplate As String,
                   ByVal ArtistTag As String, ByVal GenreTag As String, ByVal AlbumTag As String, ByVal TitleTag As String)
        Me.Tracks = Tracks
        Me.MusicFolder = MusicFolder
        Me.FilenameTemplate = FilenameTemplate
        Tags(ArtistTag) = "artist"
        Tags(GenreTag) = "genre"
        Tags(AlbumTag) = "album"
        Tags(TitleTag) = "title"
        TracksRemaining = Tracks.Length
    End Sub

    ''' <summary>
    ''' The source is the track's location with "/pmdb_tracks" swapped for the music folder. The
    ''' destination is the template with its tags (in any case) replaced by the track's fields, plus
    ''' the source's extension. A destination that exists already, or a source that is missing, is
    ''' skipped.
    ''' </summary>
    Public Sub Run()
        For Each Track As DataRow In Tracks
            If CancelledByUser Then Exit For
            CurrentTrack = Convert.ToString(Track("title"))
            SourceTrackFilename = Convert.ToString(Track("location")).Replace("/pmdb_tracks", MusicFolder)
            Dim Dest As String = FilenameTemplate
            For Each Tag In Tags
                Dim Value As String = Convert.ToString(Track(Tag.Value))
                Dest = Regex.Replace(Dest, Regex.Escape(Tag.Key), Function(m) Value, RegexOptions.IgnoreCase)
            Next
            DestTrackFilename = Dest & Path.GetExtension(SourceTrackFilename)
            If File.Exists(DestTrackFilename) OrElse Not File.Exists(SourceTrackFilename) Then
                TracksSkipped += 1
            Else
                Directory.CreateDirectory(DestTrackFilename.Substring(0, DestTrackFilename.LastIndexOfAny({"\"c, "/"c})))
                File.Copy(SourceTrackFilename, DestTrackFilename)
                TracksRetrieved += 1
            End If
            TracksRemaining -= 1
        Next
    End Sub
End Class
