' Declares the designer-managed half of the main ribbon form: the Dispose override, the Friend
' WithEvents fields that hold its ribbon, grid, tab, popup menu and status strip controls, and a
' few private fields for utility objects and check state. Dispose releases the components
' container before handing off to the base RibbonForm. As a result, anything the container owns is
' freed before the form itself tears down. The imports bring DevExpress grid and editor
' namespaces, and the members of ApplicationMode, into scope so they can be used unqualified.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports PMExplorer.fmMain.ApplicationMode
Imports PMExplorer.LargeRibbonButton.CustomRibbonControl
Imports PMExplorer.LargeRibbonButton

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is False when this runs from a finalizer, where other managed objects may
        ' already be finalized, so the container is only touched on an explicit Dispose. The
        ' components field stays Nothing when no container was ever created, hence the Nothing
        ' check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, explicit or finalizer, so the RibbonForm can always
        ' release its own handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field detaches Handles-clause handlers from the old object and attaches them
    ''' to the new one whenever it is reassigned. Friend keeps these controls reachable from
    ''' anywhere in the assembly.
    ''' </summary>
    Friend WithEvents tabFixes As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grdTrackChecks As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvTrackChecks As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn33 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item holds editor settings that grid columns or bar edit items reference rather
    ''' than copy. One item can serve several columns, so changing its properties affects every
    ''' column that uses it.
    ''' </summary>
    Friend WithEvents chkedTrackStatus As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn32 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ClientPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents mmoAnalysis As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents rpCheckNFix As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents bciCheckTracks As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciCheckMixes As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciCheckCases As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents chkShowOnlyProblems As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents bbiCheckForProblems As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiFixProblem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' A BarEditItem shows an in-place editor described by a repository item. Here it sits next to
    ''' a plain progress bar item and a marquee variant.
    ''' </summary>
    Friend WithEvents beiCheckProgress As DevExpress.XtraBars.BarEditItem
    Friend WithEvents CheckProgressBar As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents rpgCheckProgress As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemMarqueeProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemMarqueeProgressBar
    Friend WithEvents bbiDoneFixing As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCheckEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents bciShowOnlyProblems As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bciScrollTracksChecked As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents GridColumn34 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TrackFilter As ucTrackFilter
    Friend WithEvents colChkMix As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colChkCase As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents bbiRetrieveFromPMD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCheckEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents MyImages64 As DevExpress.Utils.ImageCollection
    ''' <summary>
    ''' Typed as the project's own CustomRibbonControl instead of the stock RibbonControl, so
    ''' members that type adds are reachable through this field without a cast.
    ''' </summary>
    Friend WithEvents MyRibbonControl As PMExplorer.LargeRibbonButton.CustomRibbonControl.CustomRibbonControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents colTracksSelectedTracks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMixesSelectedTracks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCasesSelectedTracks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblCheckAndFixInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn35 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents bbiRelocateLibrary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txtTracksInViewTitle As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtNumTracksInView As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtNumTracksSelected As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarListItem1 As DevExpress.XtraBars.BarListItem
    ''' <summary>
    ''' A PopupMenu does not appear by itself; it is opened by a call such as ShowPopup. Its
    ''' BarStaticItem entries raise ItemClick like other bar items.
    ''' </summary>
    Friend WithEvents MyGridPopupMenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents mnuSelectAll As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mnuClearSelection As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mnuIncludeTracks As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mnuExcludeTracks As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mnuClearAllSelectedTracks As DevExpress.XtraBars.BarStaticItem

    ''' <summary>
    ''' The fields from here on are plain Private fields, not WithEvents, so no Handles clause can
    ''' attach to their events. They start as Nothing, False and zero until code elsewhere in the
    ''' class assigns them.
    ''' </summary>
    Private MyPCUtils As uPCUtils
    Private MyPMDUtils As uPMDUtils
    Private DBUtils As DBUtils
    Private PMDCheck As Boolean
    Private CurrentViewOpt As DBUtils.DBViewOption
    Private m_ProblemTracks As Integer
End Class
