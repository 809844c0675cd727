Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Lays out sample libraries, opens the main window on a UI thread of its own, and answers the
''' modal dialogs the program shows.
''' </summary>
Public Module Helpers
    Public ReadOnly Root As String = FindRoot()

    Private Function FindRoot() As String
        Dim Dir As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(Dir, "stubs"))
            Dir = Path.GetDirectoryName(Dir.TrimEnd("/"c))
        End While
        Return Dir
    End Function

    Public Function NewFolder() As String
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "pmx-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        Return Dir
    End Function

    ''' <summary>The sample editor library, laid out by the stand-in's script; returns its folder.</summary>
    Public Function SampleLibrary() As String
        Dim Dir As String = NewFolder()
        Using P As Process = Process.Start(New ProcessStartInfo("bash", String.Format("""{0}"" ""{1}""", Path.Combine(Root, "stubs/sample-library/make-library.sh"), Dir)) With {.UseShellExecute = False})
            P.WaitForExit()
            Assert.Equal(0, P.ExitCode)
        End Using
        Return Dir
    End Function

    Public Function EditorDB(ByVal Library As String) As String
        Return "Data Source=" & Library & "/config/Tonium/Pacemaker/Music.DB"
    End Function

    ''' <summary>
    ''' A folder laid out like the device, from a sample library: .Pacemaker/Music.DB with
    ''' "/pmdb_tracks" locations and .Pacemaker/Music holding the sample's files.
    ''' </summary>
    Public Function SampleDevice() As String
        Dim Library As String = SampleLibrary()
        Dim Device As String = NewFolder()
        Directory.CreateDirectory(Device & "/.Pacemaker")
        File.Copy(Library & "/config/Tonium/Pacemaker/Music.DB", Device & "/.Pacemaker/Music.DB")
        Directory.Move(Library & "/music", Device & "/.Pacemaker/Music")
        Dim DB As New PMExplorer.DBUtils
        DB.ExecuteNonQuery("Data Source=" & Device & "/.Pacemaker/Music.DB",
                           String.Format("Update Tracks set location = replace(location, '{0}/music', '/pmdb_tracks')", Library))
        Return Device
    End Function

    ''' <summary>Runs Body on a new STA thread and rethrows what it throws.</summary>
    Public Sub OnUiThread(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Dim T As New Thread(Sub()
                                Try
                                    Body()
                                Catch ex As Exception
                                    Failure = ex
                                End Try
                            End Sub)
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        T.Join()
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString(), Failure)
    End Sub

    ''' <summary>The main window, shown, with the editor library looked for under Config.</summary>
    Public Function OpenMain(ByVal Config As String) As PMExplorer.fmMain
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Config)
        Dim Main As New PMExplorer.fmMain
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Runs Action. A message box it shows is closed and its text kept; any other modal form is
    ''' handed to Answer, again at each tick while it stays open.
    ''' </summary>
    Public Function Answering(ByVal Action As Action, Optional ByVal Answer As Action(Of Form) = Nothing) As List(Of String)
        Dim Messages As New List(Of String)
        Dim Timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler Timer.Tick, Sub()
                                   For Each Shown As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not Shown.Modal OrElse Not Shown.Visible Then Continue For
                                       Dim Text As FieldInfo = Shown.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If Text IsNot Nothing Then
                                           Messages.Add(Text.GetValue(Shown))
                                           Shown.Close()
                                       ElseIf Answer IsNot Nothing Then
                                           Answer(Shown)
                                       Else
                                           Shown.Close()
                                       End If
                                   Next
                               End Sub
        Timer.Start()
        Try
            Action()
        Finally
            Timer.Dispose()
        End Try
        Return Messages
    End Function

    ''' <summary>A private member of the program's object.</summary>
    Public Function Member(ByVal Target As Object, ByVal Name As String) As Object
        Return Target.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Target)
    End Function

    ''' <summary>The control and all the controls inside it.</summary>
    Public Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return {Parent}.Concat(Parent.Controls.Cast(Of Control).SelectMany(Function(c) AllControls(c)))
    End Function

    ''' <summary>The grids a GridControl shows: the main view's, then the detail view's.</summary>
    Public Function Grids(ByVal Grid As Control) As DataGridView()
        Return Grid.Controls.OfType(Of DataGridView).ToArray()
    End Function
End Module

Public Module Device
    ''' <summary>
    ''' Points the main window's device info at a folder laid out like the device, then lets the
    ''' window follow the device as it does when one is detected.
    ''' </summary>
    Public Sub Attach(ByVal Main As PMExplorer.fmMain, ByVal Folder As String)
        Dim Info As PMExplorer.PMDPacemakerInfo = CType(Member(Main, "MyPMDUtils"), PMExplorer.uPMDUtils).PacemakerInfo
        Info.PacemakerDrive = Folder & "/"
        Info.PacemakerPresent = True
        Info.MusicDBFolder = Folder & "/.Pacemaker"
        Info.MusicDBFilename = Folder & "/.Pacemaker/Music.DB"
        Info.MusicDBExists = True
        Info.MusicFolder = Folder & "/.Pacemaker/Music"
        Info.DBConnection = "Data Source=" & Info.MusicDBFilename
        Main.GetType().GetMethod("UpdatePacemakerPresent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, New Object() {True, True})
    End Sub

    ''' <summary>Sends the main window the message Windows sends when a device has been removed.</summary>
    Public Sub Remove(ByVal Main As PMExplorer.fmMain)
        Dim Removed As Message = Message.Create(Main.Handle, &H219, New IntPtr(&H8004), IntPtr.Zero)
        Main.GetType().GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, New Object() {Removed})
    End Sub
End Module
