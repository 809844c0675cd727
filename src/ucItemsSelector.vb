''' <summary>
''' A user control that moves items between an available list and an ordered selected list, and
''' turns the selection into a folder-path pattern. Moving an item either way, reordering the
''' selected list or setting RootFolder rebuilds the pattern through BuildFolderExample, which
''' stores it for FolderStructure and raises OnStructureChanged. Selection changes in either list
''' recompute which move and reorder buttons are enabled.
''' </summary>
Public Class ucItemsSelector

    Private mFolderStructure As String
    Private mRootFolder As String
    Public Event OnStructureChanged()

    Public Property RootFolder() As String
        Get
            Return mRootFolder
        End Get
        Set(ByVal value As String)
            ' The field is assigned before the rebuild because BuildFolderExample reads
            ' RootFolder.
            mRootFolder = value
            BuildFolderExample()
        End Set
    End Property

    ''' <summary>
    ''' Set only by BuildFolderExample, so it stays Nothing until RootFolder is set or an item is
    ''' moved.
    ''' </summary>
    Public ReadOnly Property FolderStructure() As String
        Get
            Return mFolderStructure
        End Get
    End Property

    ''' <summary>
    ''' Double-clicking also selects; with nothing selected the index is -1, which SelectItem
    ''' ignores.
    ''' </summary>
    Private Sub btnSelectTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectTrack.Click, lbxAvailableFields.DoubleClick
        SelectItem(lbxAvailableFields.SelectedIndex)
    End Sub

    Private Sub btnUnSelectTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectTrack.Click, lbxSelectedFields.DoubleClick
        UnSelectItem(lbxSelectedFields.SelectedIndex)
    End Sub

    Private Sub UpdateButtonStates()
        btnSelectTrack.Enabled = lbxAvailableFields.ItemCount > 0 AndAlso lbxAvailableFields.SelectedIndex <> -1
        btnUnSelectTrack.Enabled = lbxSelectedFields.ItemCount > 0 AndAlso lbxSelectedFields.SelectedIndex <> -1

        UpdateUpDownButtonStates()
    End Sub

    Private Sub UpdateUpDownButtonStates()
        btnTrackUp.Enabled = lbxSelectedFields.SelectedIndex > 0
        ' Down is enabled only when the selection is not the last item: with 3 items, index 2
        ' disables it.
        btnTrackDn.Enabled = lbxSelectedFields.SelectedIndex <> -1 AndAlso (lbxSelectedFields.SelectedIndex < (lbxSelectedFields.ItemCount - 1))
    End Sub

    Public Sub SelectItem(ByVal Index As Integer)
        If (Index = -1) Then Return
        If (Index >= lbxAvailableFields.ItemCount) Then Return

        Dim lastItem As Integer = lbxSelectedFields.Items.Count
        ' Inserting at Count appends, so the moved item goes to the end of the selected order.
        lbxSelectedFields.Items.Insert(lastItem, lbxAvailableFields.Items(Index))
        lbxAvailableFields.Items.RemoveAt(Index)
        UpdateButtonStates()
        BuildFolderExample()
    End Sub

    Public Sub UnSelectItem(ByVal Index As Integer)
        If (Index = -1) Then Return
        If (Index >= lbxSelectedFields.ItemCount) Then Return

        Dim lastItem As Integer = lbxAvailableFields.Items.Count
        lbxAvailableFields.Items.Insert(lastItem, lbxSelectedFields.Items(Index))
        lbxSelectedFields.Items.RemoveAt(Index)
        UpdateButtonStates()
        BuildFolderExample()
    End Sub

    Public Sub UnSelectAll()
        ' Each UnSelectItem call rebuilds the pattern and raises OnStructureChanged, so clearing 3
        ' items raises the event 3 times.
        While (lbxSelectedFields.ItemCount > 0)
            UnSelectItem(0)
        End While
    End Sub
    Private Sub btnTrackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrackUp.Click
        Dim currentIndex As Integer = lbxSelectedFields.SelectedIndex
        If (currentIndex <= 0) Then Return

        ' A copy goes above and the original shifts down one, hence removal at currentIndex + 1:
        ' A,B,C with C selected becomes A,C,B,C then A,C,B.
        lbxSelectedFields.Items.Insert(currentIndex - 1, lbxSelectedFields.Items(currentIndex))
        lbxSelectedFields.Items.RemoveAt(currentIndex + 1)
        lbxSelectedFields.SelectedIndex = currentIndex - 1
        UpdateUpDownButtonStates()
        BuildFolderExample()
    End Sub

    Private Sub btnTrackDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrackDn.Click
        Dim currentIndex As Integer = lbxSelectedFields.SelectedIndex

        If (currentIndex >= (lbxSelectedFields.ItemCount - 1)) Then Return

        ' Inserting at currentIndex + 2 places the copy after the next item, and the original
        ' still sits at currentIndex: A,B,C with A selected becomes A,B,A,C then B,A,C.
        lbxSelectedFields.Items.Insert(currentIndex + 2, lbxSelectedFields.Items(currentIndex))
        lbxSelectedFields.Items.RemoveAt(currentIndex)
        lbxSelectedFields.SelectedIndex = currentIndex + 1
        UpdateUpDownButtonStates()
        BuildFolderExample()
    End Sub

    Private Sub lbxSelectedFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxSelectedFields.SelectedIndexChanged, lbxAvailableFields.SelectedIndexChanged
        UpdateButtonStates()
    End Sub

    Private Sub BuildFolderExample()
        Dim sb As New Text.StringBuilder
        ' With root C:\Music and selected Artist, Album the result is
        ' C:\Music\<Artist>\<Album>\<Title>.
        sb.Append(RootFolder & "\")
        Dim o As Object
        For Each o In lbxSelectedFields.Items
            sb.Append("<" & o.ToString & ">\")
        Next

        sb.Append("<Title>")
        Me.mFolderStructure = sb.ToString
        ' Raised on every rebuild, even when the pattern text is unchanged.
        RaiseEvent OnStructureChanged()
    End Sub

End Class
