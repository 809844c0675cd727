' Locates the music database under the user's roaming application data folder and lets the user
' repoint a track to another file. PCPacemakerInfo works out the paths and connection string once,
' in its constructor; uPCUtils passes that connection string to DBUtils.ExecuteNonQuery when a
' track's location changes.
Imports System.Data.SQLite
Imports System.IO

Public Class uPCUtils
    Public PacemakerInfo As New PCPacemakerInfo

    Public Function TrackFileExists(ByVal FileLocation As String) As Boolean
        Return File.Exists(FileLocation)
    End Function

    ''' <summary>
    ''' On OK, Location receives the chosen path and True is returned when the update changed at
    ''' least one row; cancelling returns False and leaves Location unchanged.
    ''' </summary>
    Public Function FixTrack(ByVal TrackDataRow As DataRow, ByVal DBUtils As DBUtils, ByRef Location As String) As Boolean
        Dim BrowseForFile As New OpenFileDialog
        BrowseForFile.CheckFileExists = True
        BrowseForFile.Filter = "MP3 Files|*.mp3|Wav Files|*.wav|All Files|*.*"
        BrowseForFile.Title = "Browse For Track - " & TrackDataRow("title")
        BrowseForFile.FileName = Path.GetFileName(TrackDataRow("location"))
        If BrowseForFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Location = BrowseForFile.FileName
            ' Double quotes in the path are doubled, so a"b is written as a""b and stays inside
            ' the quoted value.
            Dim SQL As String = String.Format("Update tracks set location = ""{0}"" where track_id={1}", BrowseForFile.FileName.Replace("""", """"""), TrackDataRow("track_id"))
            Return DBUtils.ExecuteNonQuery(PacemakerInfo.DBConnection, SQL) <> 0
        End If
    End Function
End Class

Public Class PCPacemakerInfo
    Private RoamingToniumSubFolder As String = "\Tonium\Pacemaker"
    Private DatabaseFilename As String = "Music.DB"
    Public PacemakerEditorInstalled As Boolean = False
    Public MusicDBFolder As String = ""
    Public MusicDBFilename As String = ""
    Public MusicDBExists As Boolean = False
    Public DBConnection As String = ""

    Public Sub New()
        MusicDBFolder = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & RoamingToniumSubFolder
        ' Each later field is set only when the earlier check holds, so DBConnection stays ""
        ' unless both the folder and the database file exist.
        PacemakerEditorInstalled = MusicDBFolder <> "" AndAlso Directory.Exists(MusicDBFolder)
        If PacemakerEditorInstalled Then
            MusicDBFilename = MusicDBFolder & "\" & DatabaseFilename
            MusicDBExists = File.Exists(MusicDBFilename)
            If MusicDBExists Then
                DBConnection = "Data Source=" & MusicDBFilename
            End If
        End If
    End Sub
End Class
