Partial Class fmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmMain))
        Me.gvMixTracks = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMixesSelectedTracks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grdDBMixes = New DevExpress.XtraGrid.GridControl()
        Me.gvMixes = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BandedGridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MyRibbonControl = New PMExplorer.LargeRibbonButton.CustomRibbonControl.CustomRibbonControl()
        Me.bbiAnalyse = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiCheckAndFix = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiSelectEditor = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiSelectPacemaker = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiViewDBCases = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiViewDBMixes = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiViewDBTracks = New DevExpress.XtraBars.BarButtonItem()
        Me.sbiStatus = New DevExpress.XtraBars.BarStaticItem()
        Me.bciCheckTracks = New DevExpress.XtraBars.BarCheckItem()
        Me.bciCheckMixes = New DevExpress.XtraBars.BarCheckItem()
        Me.bciCheckCases = New DevExpress.XtraBars.BarCheckItem()
        Me.bbiCheckForProblems = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiFixProblem = New DevExpress.XtraBars.BarButtonItem()
        Me.beiCheckProgress = New DevExpress.XtraBars.BarEditItem()
        Me.CheckProgressBar = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.bbiDoneFixing = New DevExpress.XtraBars.BarButtonItem()
        Me.bciShowOnlyProblems = New DevExpress.XtraBars.BarCheckItem()
        Me.bciScrollTracksChecked = New DevExpress.XtraBars.BarCheckItem()
        Me.bbiRetrieveFromPMD = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.bbiRelocateLibrary = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarListItem1 = New DevExpress.XtraBars.BarListItem()
        Me.mnuSelectAll = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuClearSelection = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuIncludeTracks = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuExcludeTracks = New DevExpress.XtraBars.BarStaticItem()
        Me.mnuClearAllSelectedTracks = New DevExpress.XtraBars.BarStaticItem()
        Me.MyImages64 = New DevExpress.Utils.ImageCollection()
        Me.rpMain = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgSelectLibrary = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgExploreLibrary = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgOtherOptions = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpCheckNFix = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.rpgCheckProgress = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.chkShowOnlyProblems = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemMarqueeProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar()
        Me.RepositoryItemCheckEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gvDBCaseTracks = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCasesSelectedTracks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.grdDBCases = New DevExpress.XtraGrid.GridControl()
        Me.gvCases = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BandedGridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MyLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel()
        Me.tbctrlViews = New DevExpress.XtraTab.XtraTabControl()
        Me.tabAnalyse = New DevExpress.XtraTab.XtraTabPage()
        Me.mmoAnalysis = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.tabAbout = New DevExpress.XtraTab.XtraTabPage()
        Me.AboutPanel = New DevExpress.XtraEditors.PanelControl()
        Me.tabViewLibrary = New DevExpress.XtraTab.XtraTabPage()
        Me.tbctrlDBExplorer = New DevExpress.XtraTab.XtraTabControl()
        Me.tabDBCases = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDBMixes = New DevExpress.XtraTab.XtraTabPage()
        Me.tabDBTracks = New DevExpress.XtraTab.XtraTabPage()
        Me.grdDBTracks = New DevExpress.XtraGrid.GridControl()
        Me.gvTracks = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTracksSelectedTracks = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.tabFixes = New DevExpress.XtraTab.XtraTabPage()
        Me.grdTrackChecks = New DevExpress.XtraGrid.GridControl()
        Me.gvTrackChecks = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.chkedTrackStatus = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colChkMix = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colChkCase = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblCheckAndFixInfo = New DevExpress.XtraEditors.LabelControl()
        Me.ClientPanel = New DevExpress.XtraEditors.PanelControl()
        Me.TrackFilter = New PMExplorer.ucTrackFilter()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txtTracksInViewTitle = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNumTracksInView = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNumTracksSelected = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MyGridPopupMenu = New DevExpress.XtraBars.PopupMenu()
        CType(Me.gvMixTracks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDBMixes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvMixes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyRibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyImages64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowOnlyProblems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMarqueeProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvDBCaseTracks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDBCases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbctrlViews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbctrlViews.SuspendLayout()
        Me.tabAnalyse.SuspendLayout()
        CType(Me.mmoAnalysis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAbout.SuspendLayout()
        CType(Me.AboutPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabViewLibrary.SuspendLayout()
        CType(Me.tbctrlDBExplorer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbctrlDBExplorer.SuspendLayout()
        Me.tabDBCases.SuspendLayout()
        Me.tabDBMixes.SuspendLayout()
        Me.tabDBTracks.SuspendLayout()
        CType(Me.grdDBTracks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTracks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFixes.SuspendLayout()
        CType(Me.grdTrackChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTrackChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkedTrackStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClientPanel.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.MyGridPopupMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvMixTracks
        '
        Me.gvMixTracks.Appearance.Empty.BackColor = System.Drawing.Color.Gray
        Me.gvMixTracks.Appearance.Empty.Options.UseBackColor = True
        Me.gvMixTracks.Appearance.ViewCaption.ForeColor = System.Drawing.Color.MediumOrchid
        Me.gvMixTracks.Appearance.ViewCaption.Options.UseForeColor = True
        Me.gvMixTracks.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.colMixesSelectedTracks})
        Me.gvMixTracks.GridControl = Me.grdDBMixes
        Me.gvMixTracks.Name = "gvMixTracks"
        Me.gvMixTracks.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvMixTracks.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvMixTracks.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvMixTracks.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDown
        Me.gvMixTracks.OptionsSelection.MultiSelect = True
        Me.gvMixTracks.OptionsView.ColumnAutoWidth = False
        Me.gvMixTracks.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvMixTracks.OptionsView.ShowIndicator = False
        Me.gvMixTracks.OptionsView.ShowViewCaption = True
        Me.gvMixTracks.ViewCaption = "Tracks In This Mix"
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Title"
        Me.GridColumn9.FieldName = "title"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 1
        Me.GridColumn9.Width = 234
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Artist"
        Me.GridColumn10.FieldName = "artist"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 2
        Me.GridColumn10.Width = 234
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Genre"
        Me.GridColumn11.FieldName = "genre"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 3
        Me.GridColumn11.Width = 108
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Year"
        Me.GridColumn12.FieldName = "Year"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.FixedWidth = True
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 4
        Me.GridColumn12.Width = 45
        '
        'GridColumn13
        '
        Me.GridColumn13.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn13.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn13.Caption = "Duration"
        Me.GridColumn13.FieldName = "Duration"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.FixedWidth = True
        Me.GridColumn13.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 5
        Me.GridColumn13.Width = 70
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "BPM"
        Me.GridColumn14.FieldName = "bpm"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.FixedWidth = True
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 6
        Me.GridColumn14.Width = 60
        '
        'colMixesSelectedTracks
        '
        Me.colMixesSelectedTracks.Caption = "Select"
        Me.colMixesSelectedTracks.FieldName = "Selected"
        Me.colMixesSelectedTracks.Name = "colMixesSelectedTracks"
        Me.colMixesSelectedTracks.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.colMixesSelectedTracks.Visible = True
        Me.colMixesSelectedTracks.VisibleIndex = 0
        Me.colMixesSelectedTracks.Width = 40
        '
        'grdDBMixes
        '
        Me.grdDBMixes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDBMixes.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        GridLevelNode1.LevelTemplate = Me.gvMixTracks
        GridLevelNode1.RelationName = "MixesAndTracks"
        Me.grdDBMixes.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.grdDBMixes.Location = New System.Drawing.Point(0, 0)
        Me.grdDBMixes.MainView = Me.gvMixes
        Me.grdDBMixes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdDBMixes.MenuManager = Me.MyRibbonControl
        Me.grdDBMixes.Name = "grdDBMixes"
        Me.grdDBMixes.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit8})
        Me.grdDBMixes.Size = New System.Drawing.Size(946, 479)
        Me.grdDBMixes.TabIndex = 4
        Me.grdDBMixes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvMixes, Me.GridView3, Me.gvMixTracks})
        '
        'gvMixes
        '
        Me.gvMixes.Appearance.Empty.BackColor = System.Drawing.Color.Gray
        Me.gvMixes.Appearance.Empty.Options.UseBackColor = True
        Me.gvMixes.Appearance.ViewCaption.ForeColor = System.Drawing.Color.MediumOrchid
        Me.gvMixes.Appearance.ViewCaption.Options.UseForeColor = True
        Me.gvMixes.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.BandedGridColumn4, Me.BandedGridColumn5, Me.BandedGridColumn9, Me.BandedGridColumn10, Me.BandedGridColumn12, Me.BandedGridColumn8, Me.BandedGridColumn13, Me.BandedGridColumn15, Me.BandedGridColumn16})
        Me.gvMixes.GridControl = Me.grdDBMixes
        Me.gvMixes.Name = "gvMixes"
        Me.gvMixes.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvMixes.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvMixes.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvMixes.OptionsBehavior.Editable = False
        Me.gvMixes.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDown
        Me.gvMixes.OptionsDetail.ShowDetailTabs = False
        Me.gvMixes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvMixes.OptionsView.ColumnAutoWidth = False
        Me.gvMixes.OptionsView.ShowIndicator = False
        Me.gvMixes.ViewCaption = "Mixes"
        '
        'BandedGridColumn4
        '
        Me.BandedGridColumn4.Caption = "Image"
        Me.BandedGridColumn4.FieldName = "MixImage"
        Me.BandedGridColumn4.Name = "BandedGridColumn4"
        '
        'BandedGridColumn5
        '
        Me.BandedGridColumn5.Caption = "Name"
        Me.BandedGridColumn5.FieldName = "name"
        Me.BandedGridColumn5.Name = "BandedGridColumn5"
        Me.BandedGridColumn5.Visible = True
        Me.BandedGridColumn5.VisibleIndex = 0
        Me.BandedGridColumn5.Width = 96
        '
        'BandedGridColumn9
        '
        Me.BandedGridColumn9.Caption = "Genre"
        Me.BandedGridColumn9.FieldName = "genre"
        Me.BandedGridColumn9.Name = "BandedGridColumn9"
        Me.BandedGridColumn9.Visible = True
        Me.BandedGridColumn9.VisibleIndex = 1
        Me.BandedGridColumn9.Width = 90
        '
        'BandedGridColumn10
        '
        Me.BandedGridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BandedGridColumn10.Caption = "Duration"
        Me.BandedGridColumn10.FieldName = "Duration"
        Me.BandedGridColumn10.Name = "BandedGridColumn10"
        Me.BandedGridColumn10.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.BandedGridColumn10.Visible = True
        Me.BandedGridColumn10.VisibleIndex = 2
        Me.BandedGridColumn10.Width = 53
        '
        'BandedGridColumn12
        '
        Me.BandedGridColumn12.Caption = "Play Time"
        Me.BandedGridColumn12.FieldName = "play_time_secs"
        Me.BandedGridColumn12.Name = "BandedGridColumn12"
        '
        'BandedGridColumn8
        '
        Me.BandedGridColumn8.Caption = "Created"
        Me.BandedGridColumn8.FieldName = "date_created"
        Me.BandedGridColumn8.Name = "BandedGridColumn8"
        Me.BandedGridColumn8.Visible = True
        Me.BandedGridColumn8.VisibleIndex = 3
        Me.BandedGridColumn8.Width = 62
        '
        'BandedGridColumn13
        '
        Me.BandedGridColumn13.Caption = "Modified"
        Me.BandedGridColumn13.FieldName = "date_modified"
        Me.BandedGridColumn13.Name = "BandedGridColumn13"
        Me.BandedGridColumn13.Visible = True
        Me.BandedGridColumn13.VisibleIndex = 4
        Me.BandedGridColumn13.Width = 62
        '
        'BandedGridColumn15
        '
        Me.BandedGridColumn15.Caption = "Comments"
        Me.BandedGridColumn15.FieldName = "comments"
        Me.BandedGridColumn15.Name = "BandedGridColumn15"
        Me.BandedGridColumn15.Visible = True
        Me.BandedGridColumn15.VisibleIndex = 5
        Me.BandedGridColumn15.Width = 183
        '
        'BandedGridColumn16
        '
        Me.BandedGridColumn16.Caption = "Creator Id"
        Me.BandedGridColumn16.FieldName = "creator_id"
        Me.BandedGridColumn16.Name = "BandedGridColumn16"
        Me.BandedGridColumn16.Visible = True
        Me.BandedGridColumn16.VisibleIndex = 6
        Me.BandedGridColumn16.Width = 200
        '
        'MyRibbonControl
        '
        Me.MyRibbonControl.ApplicationCaption = "Select An Option"
        Me.MyRibbonControl.ApplicationDocumentCaption = "Pacemaker Explorer"
        Me.MyRibbonControl.ApplicationIcon = CType(resources.GetObject("MyRibbonControl.ApplicationIcon"), System.Drawing.Bitmap)
        Me.MyRibbonControl.ExpandCollapseItem.Id = 0
        Me.MyRibbonControl.ExpandCollapseItem.Name = ""
        Me.MyRibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.MyRibbonControl.ExpandCollapseItem, Me.bbiAnalyse, Me.bbiCheckAndFix, Me.bbiSelectEditor, Me.bbiSelectPacemaker, Me.bbiViewDBCases, Me.bbiViewDBMixes, Me.bbiViewDBTracks, Me.sbiStatus, Me.bciCheckTracks, Me.bciCheckMixes, Me.bciCheckCases, Me.bbiCheckForProblems, Me.bbiFixProblem, Me.beiCheckProgress, Me.bbiDoneFixing, Me.bciShowOnlyProblems, Me.bciScrollTracksChecked, Me.bbiRetrieveFromPMD, Me.BarStaticItem1, Me.bbiRelocateLibrary, Me.BarSubItem1, Me.BarSubItem2, Me.BarListItem1, Me.mnuSelectAll, Me.mnuClearSelection, Me.mnuIncludeTracks, Me.mnuExcludeTracks, Me.mnuClearAllSelectedTracks})
        Me.MyRibbonControl.LargeImages = Me.MyImages64
        Me.MyRibbonControl.LargeImageSize = PMExplorer.LargeRibbonButton.CustomRibbonControl.LargeImageSizeCollection.Image64x64
        Me.MyRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.MyRibbonControl.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MyRibbonControl.MaxItemId = 53
        Me.MyRibbonControl.Name = "MyRibbonControl"
        Me.MyRibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.rpMain, Me.rpCheckNFix})
        Me.MyRibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit2, Me.RepositoryItemCheckEdit3, Me.RepositoryItemCheckEdit4, Me.chkShowOnlyProblems, Me.RepositoryItemMarqueeProgressBar1, Me.CheckProgressBar, Me.RepositoryItemCheckEdit5})
        Me.MyRibbonControl.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.ShowOnMultiplePages
        Me.MyRibbonControl.Size = New System.Drawing.Size(1185, 176)
        '
        'bbiAnalyse
        '
        Me.bbiAnalyse.Caption = "Analyse Library"
        Me.bbiAnalyse.Id = 0
        Me.bbiAnalyse.LargeImageIndex = 5
        Me.bbiAnalyse.Name = "bbiAnalyse"
        '
        'bbiCheckAndFix
        '
        Me.bbiCheckAndFix.Caption = "Check For Problems && Fix"
        Me.bbiCheckAndFix.Id = 3
        Me.bbiCheckAndFix.LargeImageIndex = 6
        Me.bbiCheckAndFix.Name = "bbiCheckAndFix"
        '
        'bbiSelectEditor
        '
        Me.bbiSelectEditor.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.bbiSelectEditor.Caption = "Editor Library"
        Me.bbiSelectEditor.Down = True
        Me.bbiSelectEditor.GroupIndex = 1
        Me.bbiSelectEditor.Id = 4
        Me.bbiSelectEditor.LargeGlyph = CType(resources.GetObject("bbiSelectEditor.LargeGlyph"), System.Drawing.Image)
        Me.bbiSelectEditor.LargeImageIndex = 3
        Me.bbiSelectEditor.Name = "bbiSelectEditor"
        Me.bbiSelectEditor.Tag = "1"
        '
        'bbiSelectPacemaker
        '
        Me.bbiSelectPacemaker.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.bbiSelectPacemaker.Caption = "Pacemaker Library"
        Me.bbiSelectPacemaker.GroupIndex = 1
        Me.bbiSelectPacemaker.Id = 5
        Me.bbiSelectPacemaker.LargeImageIndex = 4
        Me.bbiSelectPacemaker.Name = "bbiSelectPacemaker"
        Me.bbiSelectPacemaker.Tag = "2"
        '
        'bbiViewDBCases
        '
        Me.bbiViewDBCases.Caption = "Browse Cases"
        Me.bbiViewDBCases.Id = 7
        Me.bbiViewDBCases.LargeImageIndex = 0
        Me.bbiViewDBCases.Name = "bbiViewDBCases"
        '
        'bbiViewDBMixes
        '
        Me.bbiViewDBMixes.Caption = "Browse Mixes"
        Me.bbiViewDBMixes.Id = 8
        Me.bbiViewDBMixes.LargeImageIndex = 1
        Me.bbiViewDBMixes.Name = "bbiViewDBMixes"
        '
        'bbiViewDBTracks
        '
        Me.bbiViewDBTracks.Caption = "Browse Tracks"
        Me.bbiViewDBTracks.Id = 9
        Me.bbiViewDBTracks.LargeImageIndex = 2
        Me.bbiViewDBTracks.Name = "bbiViewDBTracks"
        '
        'sbiStatus
        '
        Me.sbiStatus.Id = 15
        Me.sbiStatus.Name = "sbiStatus"
        Me.sbiStatus.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'bciCheckTracks
        '
        Me.bciCheckTracks.Caption = "Check Tracks"
        Me.bciCheckTracks.GroupIndex = 1
        Me.bciCheckTracks.Id = 16
        Me.bciCheckTracks.LargeImageIndex = 2
        Me.bciCheckTracks.Name = "bciCheckTracks"
        '
        'bciCheckMixes
        '
        Me.bciCheckMixes.Caption = "Check Mixes"
        Me.bciCheckMixes.GroupIndex = 1
        Me.bciCheckMixes.Id = 17
        Me.bciCheckMixes.LargeImageIndex = 1
        Me.bciCheckMixes.Name = "bciCheckMixes"
        '
        'bciCheckCases
        '
        Me.bciCheckCases.Caption = "Check Cases"
        Me.bciCheckCases.GroupIndex = 1
        Me.bciCheckCases.Id = 18
        Me.bciCheckCases.LargeImageIndex = 0
        Me.bciCheckCases.Name = "bciCheckCases"
        '
        'bbiCheckForProblems
        '
        Me.bbiCheckForProblems.Caption = "Check For Problems"
        Me.bbiCheckForProblems.Id = 31
        Me.bbiCheckForProblems.LargeImageIndex = 1
        Me.bbiCheckForProblems.Name = "bbiCheckForProblems"
        '
        'bbiFixProblem
        '
        Me.bbiFixProblem.Caption = "Fix This Track"
        Me.bbiFixProblem.Id = 32
        Me.bbiFixProblem.LargeImageIndex = 1
        Me.bbiFixProblem.Name = "bbiFixProblem"
        '
        'beiCheckProgress
        '
        Me.beiCheckProgress.Edit = Me.CheckProgressBar
        Me.beiCheckProgress.EditHeight = 50
        Me.beiCheckProgress.Id = 34
        Me.beiCheckProgress.Name = "beiCheckProgress"
        Me.beiCheckProgress.Width = 300
        '
        'CheckProgressBar
        '
        Me.CheckProgressBar.Name = "CheckProgressBar"
        Me.CheckProgressBar.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        '
        'bbiDoneFixing
        '
        Me.bbiDoneFixing.Caption = "Done Fixing"
        Me.bbiDoneFixing.Id = 36
        Me.bbiDoneFixing.LargeImageIndex = 3
        Me.bbiDoneFixing.Name = "bbiDoneFixing"
        '
        'bciShowOnlyProblems
        '
        Me.bciShowOnlyProblems.Caption = "Show Only Problems"
        Me.bciShowOnlyProblems.Id = 39
        Me.bciShowOnlyProblems.Name = "bciShowOnlyProblems"
        '
        'bciScrollTracksChecked
        '
        Me.bciScrollTracksChecked.Caption = "Scroll Track Checked"
        Me.bciScrollTracksChecked.Id = 41
        Me.bciScrollTracksChecked.Name = "bciScrollTracksChecked"
        '
        'bbiRetrieveFromPMD
        '
        Me.bbiRetrieveFromPMD.Caption = "Retrieve Tracks"
        Me.bbiRetrieveFromPMD.Enabled = False
        Me.bbiRetrieveFromPMD.Id = 42
        Me.bbiRetrieveFromPMD.LargeImageIndex = 7
        Me.bbiRetrieveFromPMD.Name = "bbiRetrieveFromPMD"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "BarStaticItem1"
        Me.BarStaticItem1.Id = 43
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'bbiRelocateLibrary
        '
        Me.bbiRelocateLibrary.Caption = "Relocate Tracks"
        Me.bbiRelocateLibrary.Id = 44
        Me.bbiRelocateLibrary.LargeImageIndex = 8
        Me.bbiRelocateLibrary.Name = "bbiRelocateLibrary"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Select All Tracks"
        Me.BarSubItem1.Id = 45
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "Unselect All Tracks"
        Me.BarSubItem2.Id = 46
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarListItem1
        '
        Me.BarListItem1.Caption = "BarListItem1"
        Me.BarListItem1.Id = 47
        Me.BarListItem1.Name = "BarListItem1"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Caption = "Select All Tracks"
        Me.mnuSelectAll.Id = 48
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'mnuClearSelection
        '
        Me.mnuClearSelection.Caption = "Clear Selected Tracks"
        Me.mnuClearSelection.Id = 49
        Me.mnuClearSelection.Name = "mnuClearSelection"
        Me.mnuClearSelection.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'mnuIncludeTracks
        '
        Me.mnuIncludeTracks.Caption = "Add To Selected Tracks"
        Me.mnuIncludeTracks.Id = 50
        Me.mnuIncludeTracks.Name = "mnuIncludeTracks"
        Me.mnuIncludeTracks.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'mnuExcludeTracks
        '
        Me.mnuExcludeTracks.Caption = "Remove From Selected Tracks"
        Me.mnuExcludeTracks.Id = 51
        Me.mnuExcludeTracks.Name = "mnuExcludeTracks"
        Me.mnuExcludeTracks.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'mnuClearAllSelectedTracks
        '
        Me.mnuClearAllSelectedTracks.Caption = "Clear Tracks Selected"
        Me.mnuClearAllSelectedTracks.Id = 52
        Me.mnuClearAllSelectedTracks.Name = "mnuClearAllSelectedTracks"
        Me.mnuClearAllSelectedTracks.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'MyImages64
        '
        Me.MyImages64.ImageSize = New System.Drawing.Size(64, 64)
        Me.MyImages64.ImageStream = CType(resources.GetObject("MyImages64.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.MyImages64.Images.SetKeyName(0, "case.png")
        Me.MyImages64.Images.SetKeyName(1, "headphones_64.png")
        Me.MyImages64.Images.SetKeyName(2, "iTunes Icon - 2.png")
        Me.MyImages64.Images.SetKeyName(3, "PC.png")
        Me.MyImages64.Images.SetKeyName(4, "Pacemaker Icon.png")
        Me.MyImages64.Images.SetKeyName(5, "Analyse.png")
        Me.MyImages64.Images.SetKeyName(6, "Diagnosis.png")
        Me.MyImages64.Images.SetKeyName(7, "download.png")
        Me.MyImages64.Images.SetKeyName(8, "Music-Book-icon.png")
        '
        'rpMain
        '
        Me.rpMain.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgSelectLibrary, Me.rpgExploreLibrary, Me.rpgOtherOptions})
        Me.rpMain.Name = "rpMain"
        Me.rpMain.Text = "Main"
        '
        'rpgSelectLibrary
        '
        Me.rpgSelectLibrary.ItemLinks.Add(Me.bbiSelectEditor)
        Me.rpgSelectLibrary.ItemLinks.Add(Me.bbiSelectPacemaker)
        Me.rpgSelectLibrary.Name = "rpgSelectLibrary"
        Me.rpgSelectLibrary.Text = "Select Library"
        '
        'rpgExploreLibrary
        '
        Me.rpgExploreLibrary.ItemLinks.Add(Me.bbiViewDBCases)
        Me.rpgExploreLibrary.ItemLinks.Add(Me.bbiViewDBMixes)
        Me.rpgExploreLibrary.ItemLinks.Add(Me.bbiViewDBTracks)
        Me.rpgExploreLibrary.Name = "rpgExploreLibrary"
        Me.rpgExploreLibrary.Text = "Explore Library"
        '
        'rpgOtherOptions
        '
        Me.rpgOtherOptions.ItemLinks.Add(Me.bbiAnalyse)
        Me.rpgOtherOptions.ItemLinks.Add(Me.bbiCheckAndFix)
        Me.rpgOtherOptions.ItemLinks.Add(Me.bbiRetrieveFromPMD)
        Me.rpgOtherOptions.ItemLinks.Add(Me.bbiRelocateLibrary)
        Me.rpgOtherOptions.Name = "rpgOtherOptions"
        Me.rpgOtherOptions.Text = "Tasks"
        '
        'rpCheckNFix
        '
        Me.rpCheckNFix.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup3, Me.rpgCheckProgress})
        Me.rpCheckNFix.Name = "rpCheckNFix"
        Me.rpCheckNFix.Text = "Check & Fix"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bciCheckCases)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bciCheckMixes)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bciCheckTracks)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Check What"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bciShowOnlyProblems)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bciScrollTracksChecked)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "View Options"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiCheckForProblems)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiFixProblem)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiDoneFixing)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Actions"
        '
        'rpgCheckProgress
        '
        Me.rpgCheckProgress.ItemLinks.Add(Me.beiCheckProgress)
        Me.rpgCheckProgress.Name = "rpgCheckProgress"
        Me.rpgCheckProgress.Text = "Progress"
        Me.rpgCheckProgress.Visible = False
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit1.Appearance.Options.UseBackColor = True
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style15
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Inactive
        Me.RepositoryItemCheckEdit1.ValueGrayed = "False"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit3.Appearance.Options.UseBackColor = True
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.Caption = ""
        Me.RepositoryItemCheckEdit3.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.RepositoryItemCheckEdit3.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        '
        'RepositoryItemCheckEdit4
        '
        Me.RepositoryItemCheckEdit4.AutoHeight = False
        Me.RepositoryItemCheckEdit4.Caption = "Show Only Problem Tracks"
        Me.RepositoryItemCheckEdit4.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.RepositoryItemCheckEdit4.GlyphAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.RepositoryItemCheckEdit4.Name = "RepositoryItemCheckEdit4"
        '
        'chkShowOnlyProblems
        '
        Me.chkShowOnlyProblems.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chkShowOnlyProblems.Appearance.Options.UseBackColor = True
        Me.chkShowOnlyProblems.AutoHeight = False
        Me.chkShowOnlyProblems.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Style15
        Me.chkShowOnlyProblems.Name = "chkShowOnlyProblems"
        Me.chkShowOnlyProblems.ValueGrayed = "False"
        '
        'RepositoryItemMarqueeProgressBar1
        '
        Me.RepositoryItemMarqueeProgressBar1.Name = "RepositoryItemMarqueeProgressBar1"
        '
        'RepositoryItemCheckEdit5
        '
        Me.RepositoryItemCheckEdit5.AutoHeight = False
        Me.RepositoryItemCheckEdit5.Name = "RepositoryItemCheckEdit5"
        '
        'RepositoryItemCheckEdit8
        '
        Me.RepositoryItemCheckEdit8.AutoHeight = False
        Me.RepositoryItemCheckEdit8.Name = "RepositoryItemCheckEdit8"
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.grdDBMixes
        Me.GridView3.Name = "GridView3"
        '
        'gvDBCaseTracks
        '
        Me.gvDBCaseTracks.Appearance.Empty.BackColor = System.Drawing.Color.Gray
        Me.gvDBCaseTracks.Appearance.Empty.Options.UseBackColor = True
        Me.gvDBCaseTracks.Appearance.ViewCaption.ForeColor = System.Drawing.Color.MediumOrchid
        Me.gvDBCaseTracks.Appearance.ViewCaption.Options.UseForeColor = True
        Me.gvDBCaseTracks.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn8, Me.GridColumn6, Me.colCasesSelectedTracks})
        Me.gvDBCaseTracks.GridControl = Me.grdDBCases
        Me.gvDBCaseTracks.Name = "gvDBCaseTracks"
        Me.gvDBCaseTracks.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvDBCaseTracks.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvDBCaseTracks.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvDBCaseTracks.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDown
        Me.gvDBCaseTracks.OptionsSelection.InvertSelection = True
        Me.gvDBCaseTracks.OptionsSelection.MultiSelect = True
        Me.gvDBCaseTracks.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvDBCaseTracks.OptionsView.ColumnAutoWidth = False
        Me.gvDBCaseTracks.OptionsView.ShowIndicator = False
        Me.gvDBCaseTracks.OptionsView.ShowViewCaption = True
        Me.gvDBCaseTracks.ViewCaption = "Tracks In This Case"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Track Title"
        Me.GridColumn1.FieldName = "title"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 325
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Artist"
        Me.GridColumn2.FieldName = "artist"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 145
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Genre"
        Me.GridColumn3.FieldName = "genre"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 94
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Year"
        Me.GridColumn4.FieldName = "year"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        Me.GridColumn4.Width = 57
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Play Time"
        Me.GridColumn5.FieldName = "play_time_secs"
        Me.GridColumn5.Name = "GridColumn5"
        '
        'GridColumn8
        '
        Me.GridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn8.Caption = "Duration"
        Me.GridColumn8.FieldName = "Duration"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.FixedWidth = True
        Me.GridColumn8.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 5
        Me.GridColumn8.Width = 70
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "BPM"
        Me.GridColumn6.FieldName = "bpm"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.FixedWidth = True
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 6
        Me.GridColumn6.Width = 60
        '
        'colCasesSelectedTracks
        '
        Me.colCasesSelectedTracks.Caption = "Select"
        Me.colCasesSelectedTracks.FieldName = "Selected"
        Me.colCasesSelectedTracks.Name = "colCasesSelectedTracks"
        Me.colCasesSelectedTracks.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.colCasesSelectedTracks.Visible = True
        Me.colCasesSelectedTracks.VisibleIndex = 0
        Me.colCasesSelectedTracks.Width = 40
        '
        'grdDBCases
        '
        Me.grdDBCases.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDBCases.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        GridLevelNode2.LevelTemplate = Me.gvDBCaseTracks
        GridLevelNode2.RelationName = "CasesAndTracks"
        Me.grdDBCases.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me.grdDBCases.Location = New System.Drawing.Point(0, 0)
        Me.grdDBCases.MainView = Me.gvCases
        Me.grdDBCases.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdDBCases.MenuManager = Me.MyRibbonControl
        Me.grdDBCases.Name = "grdDBCases"
        Me.grdDBCases.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit7})
        Me.grdDBCases.Size = New System.Drawing.Size(946, 479)
        Me.grdDBCases.TabIndex = 3
        Me.grdDBCases.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCases, Me.GridView4, Me.gvDBCaseTracks})
        '
        'gvCases
        '
        Me.gvCases.Appearance.Empty.BackColor = System.Drawing.Color.Gray
        Me.gvCases.Appearance.Empty.Options.UseBackColor = True
        Me.gvCases.Appearance.ViewCaption.ForeColor = System.Drawing.Color.MediumOrchid
        Me.gvCases.Appearance.ViewCaption.Options.UseForeColor = True
        Me.gvCases.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.BandedGridColumn1, Me.BandedGridColumn2, Me.BandedGridColumn6, Me.BandedGridColumn7, Me.GridColumn7, Me.BandedGridColumn3, Me.BandedGridColumn11, Me.BandedGridColumn14})
        Me.gvCases.GridControl = Me.grdDBCases
        Me.gvCases.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.gvCases.Name = "gvCases"
        Me.gvCases.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvCases.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvCases.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvCases.OptionsBehavior.AutoPopulateColumns = False
        Me.gvCases.OptionsBehavior.Editable = False
        Me.gvCases.OptionsDetail.ShowDetailTabs = False
        Me.gvCases.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCases.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gvCases.OptionsView.ColumnAutoWidth = False
        Me.gvCases.OptionsView.ShowIndicator = False
        Me.gvCases.OptionsView.ShowViewCaption = True
        Me.gvCases.ViewCaption = "Cases"
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "Case Name"
        Me.BandedGridColumn1.FieldName = "name"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.OptionsColumn.FixedWidth = True
        Me.BandedGridColumn1.Visible = True
        Me.BandedGridColumn1.VisibleIndex = 0
        Me.BandedGridColumn1.Width = 176
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.Caption = "Created"
        Me.BandedGridColumn2.DisplayFormat.FormatString = "d"
        Me.BandedGridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.BandedGridColumn2.FieldName = "date_created"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.OptionsColumn.FixedWidth = True
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.VisibleIndex = 1
        Me.BandedGridColumn2.Width = 95
        '
        'BandedGridColumn6
        '
        Me.BandedGridColumn6.Caption = "Year"
        Me.BandedGridColumn6.FieldName = "year"
        Me.BandedGridColumn6.Name = "BandedGridColumn6"
        Me.BandedGridColumn6.OptionsColumn.FixedWidth = True
        Me.BandedGridColumn6.Visible = True
        Me.BandedGridColumn6.VisibleIndex = 2
        Me.BandedGridColumn6.Width = 45
        '
        'BandedGridColumn7
        '
        Me.BandedGridColumn7.Caption = "Rating"
        Me.BandedGridColumn7.FieldName = "rating"
        Me.BandedGridColumn7.Name = "BandedGridColumn7"
        Me.BandedGridColumn7.OptionsColumn.FixedWidth = True
        Me.BandedGridColumn7.Visible = True
        Me.BandedGridColumn7.VisibleIndex = 3
        Me.BandedGridColumn7.Width = 56
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn7.Caption = "Duration"
        Me.GridColumn7.FieldName = "PLAYDURATION"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.FixedWidth = True
        Me.GridColumn7.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 70
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.Caption = "Times Played"
        Me.BandedGridColumn3.FieldName = "times_played"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.OptionsColumn.FixedWidth = True
        Me.BandedGridColumn3.Visible = True
        Me.BandedGridColumn3.VisibleIndex = 5
        Me.BandedGridColumn3.Width = 85
        '
        'BandedGridColumn11
        '
        Me.BandedGridColumn11.Caption = "Last Played"
        Me.BandedGridColumn11.DisplayFormat.FormatString = "d"
        Me.BandedGridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.BandedGridColumn11.FieldName = "last_played"
        Me.BandedGridColumn11.Name = "BandedGridColumn11"
        Me.BandedGridColumn11.OptionsColumn.FixedWidth = True
        Me.BandedGridColumn11.Visible = True
        Me.BandedGridColumn11.VisibleIndex = 6
        Me.BandedGridColumn11.Width = 84
        '
        'BandedGridColumn14
        '
        Me.BandedGridColumn14.Caption = "Creator Id"
        Me.BandedGridColumn14.FieldName = "creator_id"
        Me.BandedGridColumn14.Name = "BandedGridColumn14"
        Me.BandedGridColumn14.Visible = True
        Me.BandedGridColumn14.VisibleIndex = 7
        Me.BandedGridColumn14.Width = 135
        '
        'RepositoryItemCheckEdit7
        '
        Me.RepositoryItemCheckEdit7.AutoHeight = False
        Me.RepositoryItemCheckEdit7.Name = "RepositoryItemCheckEdit7"
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.grdDBCases
        Me.GridView4.Name = "GridView4"
        '
        'MyLookAndFeel
        '
        Me.MyLookAndFeel.LookAndFeel.SkinName = "DevExpress Dark Style"
        '
        'tbctrlViews
        '
        Me.tbctrlViews.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbctrlViews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbctrlViews.Location = New System.Drawing.Point(227, 0)
        Me.tbctrlViews.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbctrlViews.Name = "tbctrlViews"
        Me.tbctrlViews.SelectedTabPage = Me.tabAnalyse
        Me.tbctrlViews.Size = New System.Drawing.Size(958, 535)
        Me.tbctrlViews.TabIndex = 0
        Me.tbctrlViews.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabAbout, Me.tabViewLibrary, Me.tabAnalyse, Me.tabFixes})
        '
        'tabAnalyse
        '
        Me.tabAnalyse.Controls.Add(Me.mmoAnalysis)
        Me.tabAnalyse.Controls.Add(Me.LabelControl1)
        Me.tabAnalyse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabAnalyse.Name = "tabAnalyse"
        Me.tabAnalyse.Size = New System.Drawing.Size(952, 507)
        Me.tabAnalyse.Text = "Analyse"
        '
        'mmoAnalysis
        '
        Me.mmoAnalysis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mmoAnalysis.Location = New System.Drawing.Point(0, 27)
        Me.mmoAnalysis.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.mmoAnalysis.MenuManager = Me.MyRibbonControl
        Me.mmoAnalysis.Name = "mmoAnalysis"
        Me.mmoAnalysis.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.mmoAnalysis.Properties.Appearance.Options.UseForeColor = True
        Me.mmoAnalysis.Size = New System.Drawing.Size(952, 480)
        Me.mmoAnalysis.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.MediumOrchid
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(952, 27)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Library Analysis"
        '
        'tabAbout
        '
        Me.tabAbout.Controls.Add(Me.AboutPanel)
        Me.tabAbout.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabAbout.Name = "tabAbout"
        Me.tabAbout.Size = New System.Drawing.Size(952, 507)
        Me.tabAbout.Text = "About"
        '
        'AboutPanel
        '
        Me.AboutPanel.Appearance.BackColor = System.Drawing.Color.Black
        Me.AboutPanel.Appearance.Options.UseBackColor = True
        Me.AboutPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.AboutPanel.ContentImage = CType(resources.GetObject("AboutPanel.ContentImage"), System.Drawing.Image)
        Me.AboutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AboutPanel.Location = New System.Drawing.Point(0, 0)
        Me.AboutPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.AboutPanel.Name = "AboutPanel"
        Me.AboutPanel.Size = New System.Drawing.Size(952, 507)
        Me.AboutPanel.TabIndex = 0
        '
        'tabViewLibrary
        '
        Me.tabViewLibrary.Controls.Add(Me.tbctrlDBExplorer)
        Me.tabViewLibrary.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabViewLibrary.Name = "tabViewLibrary"
        Me.tabViewLibrary.Size = New System.Drawing.Size(952, 507)
        Me.tabViewLibrary.Text = "Explore Library"
        '
        'tbctrlDBExplorer
        '
        Me.tbctrlDBExplorer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbctrlDBExplorer.Location = New System.Drawing.Point(0, 0)
        Me.tbctrlDBExplorer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbctrlDBExplorer.Name = "tbctrlDBExplorer"
        Me.tbctrlDBExplorer.SelectedTabPage = Me.tabDBCases
        Me.tbctrlDBExplorer.Size = New System.Drawing.Size(952, 507)
        Me.tbctrlDBExplorer.TabIndex = 3
        Me.tbctrlDBExplorer.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabDBCases, Me.tabDBMixes, Me.tabDBTracks})
        '
        'tabDBCases
        '
        Me.tabDBCases.Controls.Add(Me.grdDBCases)
        Me.tabDBCases.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabDBCases.Name = "tabDBCases"
        Me.tabDBCases.Size = New System.Drawing.Size(946, 479)
        Me.tabDBCases.Text = "Cases"
        '
        'tabDBMixes
        '
        Me.tabDBMixes.Controls.Add(Me.grdDBMixes)
        Me.tabDBMixes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabDBMixes.Name = "tabDBMixes"
        Me.tabDBMixes.Size = New System.Drawing.Size(946, 479)
        Me.tabDBMixes.Text = "Mixes"
        '
        'tabDBTracks
        '
        Me.tabDBTracks.Controls.Add(Me.grdDBTracks)
        Me.tabDBTracks.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabDBTracks.Name = "tabDBTracks"
        Me.tabDBTracks.Size = New System.Drawing.Size(946, 479)
        Me.tabDBTracks.Text = "Tracks"
        '
        'grdDBTracks
        '
        Me.grdDBTracks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDBTracks.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdDBTracks.Location = New System.Drawing.Point(0, 0)
        Me.grdDBTracks.MainView = Me.gvTracks
        Me.grdDBTracks.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdDBTracks.MenuManager = Me.MyRibbonControl
        Me.grdDBTracks.Name = "grdDBTracks"
        Me.grdDBTracks.Size = New System.Drawing.Size(946, 479)
        Me.grdDBTracks.TabIndex = 1
        Me.grdDBTracks.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvTracks, Me.GridView2})
        '
        'gvTracks
        '
        Me.gvTracks.Appearance.Empty.BackColor = System.Drawing.Color.Gray
        Me.gvTracks.Appearance.Empty.Options.UseBackColor = True
        Me.gvTracks.Appearance.ViewCaption.ForeColor = System.Drawing.Color.MediumOrchid
        Me.gvTracks.Appearance.ViewCaption.Options.UseForeColor = True
        Me.gvTracks.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn27, Me.GridColumn28, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn25, Me.GridColumn35, Me.GridColumn26, Me.colTracksSelectedTracks})
        Me.gvTracks.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvTracks.GridControl = Me.grdDBTracks
        Me.gvTracks.Name = "gvTracks"
        Me.gvTracks.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvTracks.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvTracks.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvTracks.OptionsBehavior.EditorShowMode = DevExpress.Utils.EditorShowMode.MouseDown
        Me.gvTracks.OptionsCustomization.AllowFilter = False
        Me.gvTracks.OptionsSelection.MultiSelect = True
        Me.gvTracks.OptionsView.ColumnAutoWidth = False
        Me.gvTracks.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvTracks.OptionsView.ShowIndicator = False
        Me.gvTracks.OptionsView.ShowViewCaption = True
        Me.gvTracks.ViewCaption = "Tracks"
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Artist"
        Me.GridColumn15.FieldName = "artist"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 2
        Me.GridColumn15.Width = 208
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Track Title"
        Me.GridColumn16.FieldName = "title"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 1
        Me.GridColumn16.Width = 110
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Album"
        Me.GridColumn17.FieldName = "album"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 3
        Me.GridColumn17.Width = 120
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Year"
        Me.GridColumn18.FieldName = "year"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.OptionsColumn.FixedWidth = True
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 4
        Me.GridColumn18.Width = 45
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Genre"
        Me.GridColumn19.FieldName = "genre"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.OptionsColumn.FixedWidth = True
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 5
        Me.GridColumn19.Width = 120
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Format"
        Me.GridColumn20.FieldName = "format"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.OptionsColumn.FixedWidth = True
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 6
        Me.GridColumn20.Width = 60
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "BPM"
        Me.GridColumn27.FieldName = "bpm"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.OptionsColumn.FixedWidth = True
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 7
        Me.GridColumn27.Width = 60
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "Key"
        Me.GridColumn28.FieldName = "key"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.OptionsColumn.FixedWidth = True
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 9
        Me.GridColumn28.Width = 40
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Bit Rate"
        Me.GridColumn21.FieldName = "bit_rate"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.OptionsColumn.FixedWidth = True
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 8
        Me.GridColumn21.Width = 60
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Sample Size"
        Me.GridColumn22.FieldName = "sample_size"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.OptionsColumn.FixedWidth = True
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 10
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "File Size"
        Me.GridColumn23.FieldName = "file_size"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.OptionsColumn.FixedWidth = True
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 11
        Me.GridColumn23.Width = 70
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "Duration"
        Me.GridColumn24.FieldName = "Duration"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.OptionsColumn.FixedWidth = True
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 12
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "Added"
        Me.GridColumn25.FieldName = "Added"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.OptionsColumn.FixedWidth = True
        Me.GridColumn25.UnboundType = DevExpress.Data.UnboundColumnType.[DateTime]
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 13
        Me.GridColumn25.Width = 80
        '
        'GridColumn35
        '
        Me.GridColumn35.Caption = "Location"
        Me.GridColumn35.FieldName = "location"
        Me.GridColumn35.MinWidth = 255
        Me.GridColumn35.Name = "GridColumn35"
        Me.GridColumn35.OptionsColumn.FixedWidth = True
        Me.GridColumn35.Visible = True
        Me.GridColumn35.VisibleIndex = 14
        Me.GridColumn35.Width = 255
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "Comments"
        Me.GridColumn26.FieldName = "comments"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 15
        Me.GridColumn26.Width = 200
        '
        'colTracksSelectedTracks
        '
        Me.colTracksSelectedTracks.Caption = "Select"
        Me.colTracksSelectedTracks.FieldName = "Selected"
        Me.colTracksSelectedTracks.Name = "colTracksSelectedTracks"
        Me.colTracksSelectedTracks.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.colTracksSelectedTracks.Visible = True
        Me.colTracksSelectedTracks.VisibleIndex = 0
        Me.colTracksSelectedTracks.Width = 40
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.grdDBTracks
        Me.GridView2.Name = "GridView2"
        '
        'tabFixes
        '
        Me.tabFixes.Controls.Add(Me.grdTrackChecks)
        Me.tabFixes.Controls.Add(Me.lblCheckAndFixInfo)
        Me.tabFixes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tabFixes.Name = "tabFixes"
        Me.tabFixes.Size = New System.Drawing.Size(952, 507)
        Me.tabFixes.Text = "Check && Fix"
        '
        'grdTrackChecks
        '
        Me.grdTrackChecks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTrackChecks.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdTrackChecks.Location = New System.Drawing.Point(0, 0)
        Me.grdTrackChecks.MainView = Me.gvTrackChecks
        Me.grdTrackChecks.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grdTrackChecks.MenuManager = Me.MyRibbonControl
        Me.grdTrackChecks.Name = "grdTrackChecks"
        Me.grdTrackChecks.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.chkedTrackStatus})
        Me.grdTrackChecks.Size = New System.Drawing.Size(952, 476)
        Me.grdTrackChecks.TabIndex = 1
        Me.grdTrackChecks.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvTrackChecks, Me.GridView1})
        '
        'gvTrackChecks
        '
        Me.gvTrackChecks.Appearance.ViewCaption.ForeColor = System.Drawing.Color.MediumOrchid
        Me.gvTrackChecks.Appearance.ViewCaption.Options.UseForeColor = True
        Me.gvTrackChecks.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn33, Me.colChkMix, Me.colChkCase, Me.GridColumn29, Me.GridColumn30, Me.GridColumn31, Me.GridColumn32, Me.GridColumn34})
        Me.gvTrackChecks.CustomizationFormBounds = New System.Drawing.Rectangle(1072, 426, 208, 170)
        Me.gvTrackChecks.GridControl = Me.grdTrackChecks
        Me.gvTrackChecks.Name = "gvTrackChecks"
        Me.gvTrackChecks.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvTrackChecks.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvTrackChecks.OptionsBehavior.AutoPopulateColumns = False
        Me.gvTrackChecks.OptionsBehavior.Editable = False
        Me.gvTrackChecks.OptionsCustomization.AllowFilter = False
        Me.gvTrackChecks.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gvTrackChecks.OptionsFilter.AllowFilterEditor = False
        Me.gvTrackChecks.OptionsFilter.AllowMRUFilterList = False
        Me.gvTrackChecks.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvTrackChecks.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvTrackChecks.OptionsView.ShowViewCaption = True
        Me.gvTrackChecks.ViewCaption = "Check & Fix"
        '
        'GridColumn33
        '
        Me.GridColumn33.Caption = "Status"
        Me.GridColumn33.ColumnEdit = Me.chkedTrackStatus
        Me.GridColumn33.FieldName = "TrackPresent"
        Me.GridColumn33.Name = "GridColumn33"
        Me.GridColumn33.Visible = True
        Me.GridColumn33.VisibleIndex = 0
        Me.GridColumn33.Width = 50
        '
        'chkedTrackStatus
        '
        Me.chkedTrackStatus.AutoHeight = False
        Me.chkedTrackStatus.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.chkedTrackStatus.LookAndFeel.UseDefaultLookAndFeel = False
        Me.chkedTrackStatus.Name = "chkedTrackStatus"
        Me.chkedTrackStatus.PictureChecked = My.Resources.Resources.Purple_Tick
        Me.chkedTrackStatus.PictureGrayed = My.Resources.Resources.question_16x16
        Me.chkedTrackStatus.PictureUnchecked = My.Resources.Resources.Red_Cross
        '
        'colChkMix
        '
        Me.colChkMix.Caption = "Mix"
        Me.colChkMix.FieldName = "MixName"
        Me.colChkMix.Name = "colChkMix"
        Me.colChkMix.Visible = True
        Me.colChkMix.VisibleIndex = 1
        Me.colChkMix.Width = 140
        '
        'colChkCase
        '
        Me.colChkCase.Caption = "Case"
        Me.colChkCase.FieldName = "CaseName"
        Me.colChkCase.Name = "colChkCase"
        Me.colChkCase.Visible = True
        Me.colChkCase.VisibleIndex = 2
        Me.colChkCase.Width = 140
        '
        'GridColumn29
        '
        Me.GridColumn29.Caption = "Track Title"
        Me.GridColumn29.FieldName = "title"
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 3
        Me.GridColumn29.Width = 150
        '
        'GridColumn30
        '
        Me.GridColumn30.Caption = "Artist"
        Me.GridColumn30.FieldName = "artist"
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.Visible = True
        Me.GridColumn30.VisibleIndex = 4
        Me.GridColumn30.Width = 20
        '
        'GridColumn31
        '
        Me.GridColumn31.Caption = "File Location"
        Me.GridColumn31.FieldName = "location"
        Me.GridColumn31.Name = "GridColumn31"
        Me.GridColumn31.Visible = True
        Me.GridColumn31.VisibleIndex = 5
        Me.GridColumn31.Width = 399
        '
        'GridColumn32
        '
        Me.GridColumn32.Caption = "Global Id"
        Me.GridColumn32.FieldName = "global_id"
        Me.GridColumn32.Name = "GridColumn32"
        Me.GridColumn32.Width = 20
        '
        'GridColumn34
        '
        Me.GridColumn34.Caption = "Track Id"
        Me.GridColumn34.FieldName = "track_id"
        Me.GridColumn34.Name = "GridColumn34"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.grdTrackChecks
        Me.GridView1.Name = "GridView1"
        '
        'lblCheckAndFixInfo
        '
        Me.lblCheckAndFixInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCheckAndFixInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCheckAndFixInfo.Location = New System.Drawing.Point(0, 476)
        Me.lblCheckAndFixInfo.Margin = New System.Windows.Forms.Padding(6)
        Me.lblCheckAndFixInfo.Name = "lblCheckAndFixInfo"
        Me.lblCheckAndFixInfo.Size = New System.Drawing.Size(952, 31)
        Me.lblCheckAndFixInfo.TabIndex = 2
        Me.lblCheckAndFixInfo.Text = "LabelControl2"
        '
        'ClientPanel
        '
        Me.ClientPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ClientPanel.Controls.Add(Me.tbctrlViews)
        Me.ClientPanel.Controls.Add(Me.TrackFilter)
        Me.ClientPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientPanel.Location = New System.Drawing.Point(0, 176)
        Me.ClientPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ClientPanel.Name = "ClientPanel"
        Me.ClientPanel.Size = New System.Drawing.Size(1185, 535)
        Me.ClientPanel.TabIndex = 2
        '
        'TrackFilter
        '
        Me.TrackFilter.DBConnection = Nothing
        Me.TrackFilter.DBUtils = Nothing
        Me.TrackFilter.Dock = System.Windows.Forms.DockStyle.Left
        Me.TrackFilter.Location = New System.Drawing.Point(0, 0)
        Me.TrackFilter.Margin = New System.Windows.Forms.Padding(5)
        Me.TrackFilter.Name = "TrackFilter"
        Me.TrackFilter.Size = New System.Drawing.Size(227, 535)
        Me.TrackFilter.TabIndex = 1
        Me.TrackFilter.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtTracksInViewTitle, Me.txtNumTracksInView, Me.ToolStripStatusLabel3, Me.txtNumTracksSelected})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 711)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1185, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txtTracksInViewTitle
        '
        Me.txtTracksInViewTitle.Name = "txtTracksInViewTitle"
        Me.txtTracksInViewTitle.Size = New System.Drawing.Size(85, 17)
        Me.txtTracksInViewTitle.Text = "Tracks In View:"
        '
        'txtNumTracksInView
        '
        Me.txtNumTracksInView.Name = "txtNumTracksInView"
        Me.txtNumTracksInView.Size = New System.Drawing.Size(13, 17)
        Me.txtNumTracksInView.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(91, 17)
        Me.ToolStripStatusLabel3.Text = "Tracks Selected:"
        '
        'txtNumTracksSelected
        '
        Me.txtNumTracksSelected.Name = "txtNumTracksSelected"
        Me.txtNumTracksSelected.Size = New System.Drawing.Size(13, 17)
        Me.txtNumTracksSelected.Text = "0"
        '
        'MyGridPopupMenu
        '
        Me.MyGridPopupMenu.ItemLinks.Add(Me.mnuClearAllSelectedTracks)
        Me.MyGridPopupMenu.ItemLinks.Add(Me.mnuSelectAll)
        Me.MyGridPopupMenu.ItemLinks.Add(Me.mnuIncludeTracks)
        Me.MyGridPopupMenu.ItemLinks.Add(Me.mnuExcludeTracks)
        Me.MyGridPopupMenu.Name = "MyGridPopupMenu"
        Me.MyGridPopupMenu.Ribbon = Me.MyRibbonControl
        '
        'fmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1185, 733)
        Me.Controls.Add(Me.ClientPanel)
        Me.Controls.Add(Me.MyRibbonControl)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "fmMain"
        Me.Ribbon = Me.MyRibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pacemaker Explorer - Select An Option"
        CType(Me.gvMixTracks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDBMixes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvMixes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyRibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyImages64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowOnlyProblems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMarqueeProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvDBCaseTracks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDBCases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbctrlViews, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbctrlViews.ResumeLayout(False)
        Me.tabAnalyse.ResumeLayout(False)
        CType(Me.mmoAnalysis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAbout.ResumeLayout(False)
        CType(Me.AboutPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabViewLibrary.ResumeLayout(False)
        CType(Me.tbctrlDBExplorer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbctrlDBExplorer.ResumeLayout(False)
        Me.tabDBCases.ResumeLayout(False)
        Me.tabDBMixes.ResumeLayout(False)
        Me.tabDBTracks.ResumeLayout(False)
        CType(Me.grdDBTracks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTracks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFixes.ResumeLayout(False)
        CType(Me.grdTrackChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTrackChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkedTrackStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClientPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClientPanel.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.MyGridPopupMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
