''' <summary>
''' Collects the options for a retrieval and shows how many tracks it covers. On load the root
''' folder box is filled with the user's My Music folder. Every change to that box, whether typed or
''' picked with Browse, is passed to ItemsSelector. ItemsSelector's structure-change event refreshes
''' the template label, and FilenameTemplate reads the same FolderStructure value for the caller
''' once the dialog closes.
''' </summary>
Public Class fmRetrievalOptions

    Private m_TrackCount As Integer

    ''' <summary>
    ''' The number of tracks to retrieve, shown to the user.
    ''' </summary>
    Public Property TrackCount() As Integer
        Get
            Return m_TrackCount
        End Get
        Set(ByVal value As Integer)
            m_TrackCount = value
            lblTrackCount.Text = String.Format("{0} track(s) to retrieve", m_TrackCount)
        End Set
    End Property

    ''' <summary>
    ''' The root folder, then one folder for each selected field, then the title, e.g.
    ''' "C:\Music\&lt;Genre&gt;\&lt;Artist&gt;\&lt;Title&gt;".
    ''' </summary>
    Public ReadOnly Property FilenameTemplate() As String
        Get
            Return ItemsSelector.FolderStructure
        End Get
    End Property

    Private Sub fmRetrievalOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Text raises TextChanged, so ItemsSelector receives this root before the form is
        ' first shown.
        txtRootFolder.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
    End Sub

    Private Sub txtRootFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRootFolder.TextChanged
        ItemsSelector.RootFolder = txtRootFolder.Text
    End Sub

    Private Sub ItemsSelector_OnStructureChanged() Handles ItemsSelector.OnStructureChanged
        lblTemplate.Text = ItemsSelector.FolderStructure
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Using BrowseForFolder As New FolderBrowserDialog
            BrowseForFolder.SelectedPath = txtRootFolder.Text
            If BrowseForFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Assigning Text raises TextChanged, which hands the chosen folder to
                ' ItemsSelector; cancelling keeps the previous folder.
                txtRootFolder.Text = BrowseForFolder.SelectedPath
            End If
        End Using
    End Sub

End Class
