Imports PMExplorer

''' <summary>The dialogs the main window opens: Relocate Tracks and About.</summary>
Public Class DialogTests
    Private ReadOnly Library As String = SampleLibrary()

    Private Function Locations() As String()
        ' Reads the editor database file directly rather than the window's grids, so each assert
        ' checks what Relocate actually wrote.
        Return New DBUtils().GetDataTable(EditorDB(Library), "Select location from Tracks").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
    End Function

    ''' <summary>
    ''' When Artist is given, the track view is opened and the artist filter set first, so only that
    ''' artist's tracks are rewritten; returns the texts of the message boxes shown.
    ''' </summary>
    Private Function Relocate(ByVal OriginalPath As String, ByVal NewPath As String, Optional ByVal Artist As String = Nothing) As List(Of String)
        Dim Messages As List(Of String) = Nothing
        OnUiThread(Sub()
                       ' The sample library keeps its editor database under config, so pointing
                       ' the window there selects that library.
                       Using Main = OpenMain(Library & "/config")
                           If Artist IsNot Nothing Then
                               Main.bbiViewDBTracks.PerformClick()
                               Main.TrackFilter.leArtistFilter.EditValue = Artist
                           End If
                           ' The answer fills both paths and presses OK; the result shows up only
                           ' as a message box, whose text is collected.
                           Messages = Answering(Sub() Main.bbiRelocateLibrary.PerformClick(),
                                                Sub(Dialog)
                                                    With CType(Dialog, fmRelocateDialog)
                                                        .txtOriginalPath.Text = OriginalPath
                                                        .txtNewPath.Text = NewPath
                                                        .btnOK.PerformClick()
                                                    End With
                                                End Sub)
                       End Using
                   End Sub)
        Return Messages
    End Function

    <Fact>
    Public Sub RelocateRewritesTheLocationsThatHoldThePath()
        ' Each of the 10 locations began with Library & "/music", and that prefix is replaced by
        ' the new path.
        Assert.Equal({"10 Track(s) updated"}, Relocate(Library & "/music", "/media/usb/music"))
        Assert.All(Locations(), Sub(l) Assert.StartsWith("/media/usb/music/", l))
    End Sub

    <Fact>
    Public Sub RelocateKeepsToTheTrackFilter()
        ' Of the 10 tracks, the filter leaves Nova Coast's 2, which move; the other 8 keep the old
        ' path, and 2 plus 8 gives 10.
        Assert.Equal({"2 Track(s) updated"}, Relocate(Library & "/music", "/media/usb/music", "Nova Coast"))
        Assert.Equal(2, Locations().Count(Function(l) l.StartsWith("/media/usb/music/Nova Coast - ")))
        Assert.Equal(8, Locations().Count(Function(l) l.StartsWith(Library & "/music/")))
    End Sub

    <Fact>
    Public Sub RelocateRefusesAnEmptyOriginalPath()
        Dim Before As String() = Locations()
        ' An empty original path is refused with a message, and the rows stay exactly as they
        ' were.
        Assert.Equal({"Original path was not specified"}, Relocate("", "/media/usb/music"))
        Assert.Equal(Before, Locations())
    End Sub

    <Fact>
    Public Sub ApplicationButtonOpensAbout()
        OnUiThread(Sub()
                       Using Main = OpenMain(Library & "/config")
                           Dim Shown As Form = Nothing
                           ' The application button is found by its text among all the controls of
                           ' the ribbon.
                           Answering(Sub() AllControls(Main.MyRibbonControl).OfType(Of Button).First(Function(b) b.Text = "Pacemaker Explorer").PerformClick(),
                                     Sub(Dialog)
                                         Shown = Dialog
                                         Dialog.Close()
                                     End Sub)
                           Assert.IsType(Of fmAbout)(Shown)
                           ' Checks that About shows the product name, not the window's title.
                           Assert.Equal("PMExplorer", CType(Shown, fmAbout).lblProduct.Text)
                       End Using
                   End Sub)
    End Sub
End Class

''' <summary>
''' The options form is used on its own here, with no main window or library.
''' </summary>
Public Class RetrievalOptionsTests
    <Fact>
    Public Sub TheChosenFieldsInTheirOrderMakeTheTemplate()
        OnUiThread(Sub()
                       Using Options As New fmRetrievalOptions
                           Options.Show()
                           Options.txtRootFolder.Text = "/music"
                           ' The fields are joined with backslashes even though the root folder
                           ' uses a forward slash.
                           Assert.Equal("/music\<Genre>\<Title>", Options.FilenameTemplate)
                           ' Takes item 1 of the available list into the template; the field moved
                           ' up from index 1 next turns out to be Artist.
                           Options.ItemsSelector.SelectItem(1)
                           ' A click on a field in either list enables its arrow.
                           Options.ItemsSelector.lbxAvailableFields.SelectedIndex = 0
                           Assert.True(Options.ItemsSelector.btnSelectTrack.Enabled)
                           Options.ItemsSelector.lbxSelectedFields.SelectedIndex = 0
                           Assert.True(Options.ItemsSelector.btnUnSelectTrack.Enabled)
                           Options.ItemsSelector.lbxSelectedFields.SelectedIndex = 1
                           ' Artist moves from second to first, giving Artist, Genre, Title.
                           Options.ItemsSelector.btnTrackUp.PerformClick()
                           Assert.Equal("/music\<Artist>\<Genre>\<Title>", Options.FilenameTemplate)
                           Options.ItemsSelector.btnTrackDn.PerformClick()
                           ' Moving Artist down first puts it back at index 1, which UnSelectItem
                           ' then removes, restoring the default template and returning Artist to
                           ' the available list.
                           Options.ItemsSelector.UnSelectItem(1)
                           Assert.Equal("/music\<Genre>\<Title>", Options.FilenameTemplate)
                           Assert.Equal({"Album", "Artist"}, Options.ItemsSelector.lbxAvailableFields.Items.Cast(Of String))
                       End Using
                   End Sub)
    End Sub
End Class
