' Shows a progress dialog while a RetrievalWorker processes a set of track rows on one background
' thread, and a second monitor thread polls it and pushes its progress onto the form.
' RetrieveTracks must run first: it builds the worker, sizes the progress bar and shows the form
' modally, and the Shown handler then starts both threads. Cancel only sets a flag, which the
' monitor copies to the worker before aborting the worker thread. When the monitor loop ends, it
' pushes a last update and swaps Cancel for Close.
Imports System.Threading


Public Class fmRetrieval

    ''' <summary>
    ''' These are passed unchanged to the RetrievalWorker constructor along with FilenameTemplate,
    ''' so changing them only has an effect before RetrieveTracks is called.
    ''' </summary>
    Public ARTIST_TAG As String = "<ARTIST>"
    Public GENRE_TAG As String = "<GENRE>"
    Public ALBUM_TAG As String = "<ALBUM>"
    Public TITLE_TAG As String = "<TITLE>"

    Private m_FilenameTemplate As String = ""
    Private m_TracksRemaining As Integer
    Private m_TracksRetrieved As Integer
    Private m_TracksSkipped As Integer          ' Number of files skipped because they already exist or are missing
    Private m_DestTrackFilename As String
    Private m_SourceTrackFilename As String
    Private m_CurrentTrack As String
    ''' <summary>
    ''' Written on the UI thread by btnCancel_Click and read by the monitor thread without locking;
    ''' nothing sets it back to False.
    ''' </summary>
    Private m_CancelPressed As Boolean = False

    ''' <summary>
    ''' Worker is created in RetrieveTracks and both threads in fmRetrieval_Shown, so Monitor can't
    ''' run before both exist.
    ''' </summary>
    Private WorkerThread As Threading.Thread
    Private MonitorThread As Threading.Thread
    Private Worker As RetrievalWorker

    Public Property FilenameTemplate() As String
        Get
            Return m_FilenameTemplate
        End Get
        Set(ByVal value As String)
            m_FilenameTemplate = value
        End Set
    End Property

    Private Property DestTrackFilename() As String
        Get
            Return m_DestTrackFilename
        End Get
        Set(ByVal value As String)
            ' The textbox is written only when the value changes, so repeated identical updates
            ' from the monitor leave it untouched; these setters touch controls and must only run
            ' on the UI thread.
            If m_DestTrackFilename <> value Then
                m_DestTrackFilename = value
                txtDestFilename.Text = m_DestTrackFilename
            End If
        End Set
    End Property

    Private Property SourceTrackFilename() As String
        Get
            Return m_SourceTrackFilename
        End Get
        Set(ByVal value As String)
            If m_SourceTrackFilename <> value Then
                m_SourceTrackFilename = value
                txtSourceFilename.Text = m_SourceTrackFilename
            End If
        End Set
    End Property

    Private Property CurrentTrack() As String
        Get
            Return m_CurrentTrack
        End Get
        Set(ByVal value As String)
            If m_CurrentTrack <> value Then
                m_CurrentTrack = value
                txtTrack.Text = m_CurrentTrack
            End If
        End Set
    End Property

    Public Property TracksRemaining() As Integer
        Get
            Return m_TracksRemaining
        End Get
        Set(ByVal value As Integer)
            If m_TracksRemaining <> value Then
                m_TracksRemaining = value
                txtRemaining.Text = m_TracksRemaining.ToString
            End If
        End Set
    End Property

    Public Property TracksRetrieved() As Integer
        Get
            Return m_TracksRetrieved
        End Get
        Set(ByVal value As Integer)
            If m_TracksRetrieved <> value Then
                m_TracksRetrieved = value
                txtRetrieved.Text = m_TracksRetrieved.ToString
            End If
        End Set
    End Property

    Public Property TracksSkipped() As Integer
        Get
            Return m_TracksSkipped
        End Get
        Set(ByVal value As Integer)
            If m_TracksSkipped <> value Then
                m_TracksSkipped = value
                txtSkipped.Text = m_TracksSkipped.ToString
            End If
        End Set
    End Property

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        m_CancelPressed = True
    End Sub

    Private Sub Monitor()
        Dim bCancel As Boolean
        bCancel = False
        While WorkerThread.ThreadState <> Threading.ThreadState.Stopped And Not Worker.CancelledByUser
            UpdateUI(Worker.CurrentTrack, Worker.SourceTrackFilename, Worker.DestTrackFilename, Worker.TracksRemaining, Worker.TracksRetrieved, Worker.TracksSkipped, bCancel)
            ' Runs off the UI thread and polls the worker every 250 ms until the worker thread
            ' stops or has been told of Cancel and aborted. All control updates therefore go
            ' through UpdateUI and WorkerDone.
            If Worker.CancelledByUser <> m_CancelPressed Then
                ' Because m_CancelPressed only goes from False to True, this branch runs at most
                ' once, and setting CancelledByUser also ends the loop at its next check.
                Worker.CancelledByUser = m_CancelPressed
                If Worker.CancelledByUser Then
                    WorkerThread.Abort()
                    ' Waits at most 5000 ms for the aborted thread to stop, blocking only the
                    ' monitor thread, not the form.
                    WorkerThread.Join(5000)
                End If
            End If
            Threading.Thread.Sleep(250)
        End While
        ' This final update shows the worker's last counts, which may have changed after the
        ' previous poll, before WorkerDone shows the closing message.
        UpdateUI(Worker.CurrentTrack, Worker.SourceTrackFilename, Worker.DestTrackFilename, Worker.TracksRemaining, Worker.TracksRetrieved, Worker.TracksSkipped, bCancel)
        WorkerDone()

    End Sub

    Private Delegate Sub UpdateUIDelegate(ByVal TrackTitle As String, ByVal SourceFilename As String, ByVal DestFilename As String, ByVal TracksRemaining As Integer, ByVal TracksRetrieved As Integer, ByVal TracksSkipped As Integer, ByRef UserHasCancelled As Boolean)

    Private Sub UpdateUI(ByVal TrackTitle As String, ByVal SourceFilename As String, ByVal DestFilename As String, ByVal Remaining As Integer, ByVal Retrieved As Integer, ByVal Skipped As Integer, ByRef UserHasCancelled As Boolean)
        If Me.InvokeRequired Then
            Try
                Dim d As New UpdateUIDelegate(AddressOf UpdateUI)
                ' Invoke blocks the monitor until the UI thread has run UpdateUI, where
                ' InvokeRequired is False; any exception from the call is swallowed, and that
                ' poll's update is simply skipped.
                Me.Invoke(d, New Object() {TrackTitle, SourceFilename, DestFilename, Remaining, Retrieved, Skipped, UserHasCancelled})
            Catch
                ' Ignore error caused by cancelling during invoke
            End Try
        Else
            CurrentTrack = TrackTitle
            SourceTrackFilename = SourceFilename
            DestTrackFilename = DestFilename
            TracksRemaining = Remaining
            TracksRetrieved = Retrieved
            TracksSkipped = Skipped
            ' The bar counts finished tracks: with Maximum 10 and 3 remaining, the position is 7.
            MyProgressBar.Position = MyProgressBar.Properties.Maximum - Remaining
            UserHasCancelled = m_CancelPressed
        End If
    End Sub

    Private Delegate Sub WorkerDoneDelegate()

    Private Sub WorkerDone()
        If Me.InvokeRequired Then
            Dim d As New WorkerDoneDelegate(AddressOf WorkerDone)
            Me.Invoke(d)
        Else
            ' The message is chosen from the button flag, not the worker, so a Cancel click that
            ' lands after the worker finished but before this runs still shows the cancelled
            ' message.
            If m_CancelPressed Then
                ProgressPanel1.Description = "Cancelled by user"
            Else
                ProgressPanel1.Description = "Retrieval complete"
            End If
            ' Switch Cancel/Close buttons
            btnCancel.Visible = False
            btnClose.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the dialog and copies the tracks' files from the device's music folder into the folders
    ''' that FilenameTemplate builds. The worker and its monitor start once the dialog is shown.
    ''' </summary>
    Public Sub RetrieveTracks(ByVal Tracks As DataRow(), ByVal MusicFolder As String)
        Worker = New RetrievalWorker(Tracks, MusicFolder, FilenameTemplate, ARTIST_TAG, GENRE_TAG, ALBUM_TAG, TITLE_TAG)
        ' This is set before ShowDialog so the first update already has the right maximum;
        ' ShowDialog then blocks until the form closes.
        MyProgressBar.Properties.Maximum = Tracks.Length
        Me.ShowDialog()
    End Sub

    Private Sub fmRetrieval_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The threads start here rather than in RetrieveTracks because ShowDialog blocks that
        ' method, and because Invoke from the monitor needs the form's window to exist, which it
        ' does once Shown fires.
        WorkerThread = New Threading.Thread(AddressOf Worker.Run)
        MonitorThread = New Threading.Thread(AddressOf Monitor)
        WorkerThread.Start()
        MonitorThread.Start()
    End Sub

    ''' <summary>
    ''' Close becomes visible only after WorkerDone, so closing here ends ShowDialog and lets
    ''' RetrieveTracks return.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' All done, close down!
        Me.Close()
    End Sub

End Class
