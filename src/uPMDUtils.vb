' Detects a removable drive whose volume label matches DeviceVolumeLabel and derives the database
' and music paths on it. PMDPacemakerInfo scans drives in its constructor and on each
' FindPacemakerDrive call, filling its public fields from the first match. uPMDUtils wraps it,
' clearing the presence fields when a rescan finds nothing, and maps database track locations onto
' the drive's music folder.
Imports System.IO

Public Class uPMDUtils
    Public PacemakerInfo As New PMDPacemakerInfo

    Public Function FindPacemakerDrive() As Boolean
        Return PacemakerInfo.FindPacemakerDrive
    End Function

    Public Function CheckPacemakerDriveStillPresent() As Boolean
        ' When the rescan fails, FindPacemakerDrive clears only PacemakerDrive, so the other
        ' presence fields are cleared here; MusicFolder, MusicDBFilename and DBConnection keep
        ' their last values.
        Dim Present As Boolean = PacemakerInfo.FindPacemakerDrive
        If Not Present Then
            PacemakerInfo.PacemakerDrive = ""
            PacemakerInfo.PacemakerPresent = False
            PacemakerInfo.MusicDBFolder = ""
            PacemakerInfo.MusicDBExists = False
        End If
        Return PacemakerInfo.PacemakerPresent
    End Function

    Public Function TrackFileExists(ByVal DBFileLocation As String) As Boolean
        ' Every "/pmdb_tracks" is replaced, so "/pmdb_tracks/a.mp3" with MusicFolder
        ' "E:\.Pacemaker\Music" becomes "E:\.Pacemaker\Music/a.mp3", which File.Exists accepts.
        Dim TrackFilename As String = DBFileLocation.Replace("/pmdb_tracks", PacemakerInfo.MusicFolder)
        Return File.Exists(TrackFilename)
    End Function
End Class

Public Class PMDPacemakerInfo
    Private MusicSubFolder As String = "Music"
    Private MusicDBSubFolder As String = ".Pacemaker"
    Private DatabaseFilename As String = "Music.DB"
    Private DeviceVolumeLabel As String = "PACEMAKER"

    Public MusicDBFolder As String = ""
    Public MusicDBFilename As String = ""
    Public MusicDBExists As Boolean = False
    Public MusicFolder As String = ""
    Public DBConnection As String = ""
    Public PacemakerDrive As String = ""
    Public PacemakerPresent As Boolean = False

    Public Sub New()
        FindPacemakerDrive()
    End Sub

    Public Function FindPacemakerDrive() As Boolean
        For Each FoundDrive As DriveInfo In DriveInfo.GetDrives
            ' IsReady is checked first because reading VolumeLabel on a drive that isn't ready
            ' throws; ToUpper makes the label match ignore case.
            If FoundDrive.DriveType = DriveType.Removable AndAlso FoundDrive.IsReady AndAlso
                FoundDrive.VolumeLabel.ToUpper = DeviceVolumeLabel Then
                ' Drive names end in a backslash, such as "E:\", so none is added before the
                ' subfolder; only the first matching drive is used.
                PacemakerDrive = FoundDrive.Name
                PacemakerPresent = True
                MusicDBFolder = String.Format("{0}{1}", PacemakerDrive, MusicDBSubFolder)
                MusicDBFilename = String.Format("{0}\{1}", MusicDBFolder, DatabaseFilename)
                MusicDBExists = File.Exists(MusicDBFilename)
                MusicFolder = String.Format("{0}{1}\{2}", PacemakerDrive, MusicDBSubFolder, MusicSubFolder)
                If MusicDBExists Then
                    DBConnection = "Data Source=" & MusicDBFilename
                End If
                Return True
            End If
        Next
        PacemakerDrive = ""
        Return False
    End Function
End Class
