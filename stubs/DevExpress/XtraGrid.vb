' Stand-in for DevExpress: the grid that the program uses. A GridControl shows its main view, and the
' detail view of its level tree beneath it; each view is a DataGridView in virtual mode over the rows
' of a DataTable, asking the program for the values of unbound columns.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
    Public Class GridLevelNode
        Public Property LevelTemplate As BaseView
        Public Property RelationName As String
    End Class

    Public Class GridLevelTree
        Public ReadOnly Property Nodes As New List(Of GridLevelNode)
    End Class

    Public Class GridEmbeddedNavigator
        Public Property Margin As Padding
    End Class

    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Private m_DataSource As Object
        Private m_MainView As BaseView

        Public ReadOnly Property LevelTree As New GridLevelTree
        Public ReadOnly Property EmbeddedNavigator As New GridEmbeddedNavigator
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public Property MenuManager As Object

        Public Property MainView As BaseView
            Get
                Return m_MainView
            End Get
            Set(ByVal value As BaseView)
                m_MainView = value
                Arrange()
            End Set
        End Property

        ''' <summary>A DataTable; the main view shows its rows.</summary>
        Public Property DataSource As Object
            Get
                Return m_DataSource
            End Get
            Set(ByVal value As Object)
                m_DataSource = value
                Dim Table As DataTable = TryCast(value, DataTable)
                ' Any DataSource other than a DataTable leaves the main view with no rows in this
                ' stub, unlike DevExpress, which also binds lists and other data sources.
                CType(MainView, GridView).SetRows(Table, If(Table Is Nothing, New DataRow() {}, Table.Select()))
            End Set
        End Property

        Friend ReadOnly Property DetailView As GridView
            Get
                Return If(LevelTree.Nodes.Count = 0, Nothing, TryCast(LevelTree.Nodes(0).LevelTemplate, GridView))
            End Get
        End Property

        Public Sub RefreshDataSource()
            CType(MainView, GridView).ShowRows()
            If DetailView IsNot Nothing Then DetailView.ShowRows()
        End Sub

        Private Sub Arrange()
            Controls.Clear()
            If m_MainView Is Nothing Then Return
            Controls.Add(CType(m_MainView, GridView).Grid)
            If DetailView IsNot Nothing Then
                Controls.Add(New Splitter With {.Dock = DockStyle.Bottom})
                DetailView.Grid.Dock = DockStyle.Bottom
                DetailView.Grid.Height = Math.Max(Height \ 2, 150)
                Controls.Add(DetailView.Grid)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Arrange()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Public Property FixedWidth As Boolean
    End Class

    Public Class GridColumn
        Inherits Component

        Private m_Visible As Boolean
        Friend View As GridView

        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Name As String
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public Property MinWidth As Integer
        Public Property UnboundType As UnboundColumnType
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo

        ''' <summary>
        ''' Visible and VisibleIndex are set independently in this stub, and ShowColumns shows only
        ''' columns whose Visible is true, ordered by VisibleIndex; in DevExpress the two are
        ''' linked, so making a column visible gives it an index and a VisibleIndex of -1 hides it.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                If View IsNot Nothing Then View.ShowColumns()
            End Set
        End Property
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridColumn)

        Private ReadOnly Owner As GridView

        Public Sub New(ByVal Owner As GridView)
            Me.Owner = Owner
        End Sub

        Public Overloads Sub AddRange(ByVal Columns As GridColumn())
            For Each Column In Columns
                Column.View = Owner
                Add(Column)
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowFilterPanelMode
        [Default]
        Never
    End Enum

    Public Enum ScrollVisibility
        Auto
        Always
    End Enum

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property GridControl As GridControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CustomColumnDataEventArgs
        Inherits EventArgs

        Public Sub New(ByVal Column As GridColumn, ByVal ListSourceRowIndex As Integer, ByVal Value As Object, ByVal IsGetData As Boolean)
            Me.Column = Column
            Me.ListSourceRowIndex = ListSourceRowIndex
            Me.Value = Value
            Me.IsGetData = IsGetData
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property ListSourceRowIndex As Integer
        Public ReadOnly Property IsGetData As Boolean
        Public Property Value As Object

        Public ReadOnly Property IsSetData As Boolean
            Get
                Return Not IsGetData
            End Get
        End Property
    End Class

    Public Delegate Sub CustomColumnDataEventHandler(ByVal sender As Object, ByVal e As CustomColumnDataEventArgs)

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal PrevFocusedRowHandle As Integer, ByVal FocusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = PrevFocusedRowHandle
            Me.FocusedRowHandle = FocusedRowHandle
        End Sub

        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

    Public Delegate Sub FocusedRowChangedEventHandler(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)

    Public Class RowAllowEventArgs
        Inherits EventArgs

        Public Property RowHandle As Integer
        Public Property Allow As Boolean = True
    End Class

    Public Delegate Sub RowAllowEventHandler(ByVal sender As Object, ByVal e As RowAllowEventArgs)
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
    End Enum

    Public Enum DrawFocusRectStyle
        CellFocus
        RowFocus
    End Enum

    Public Class MasterRowCanExpandEventArgs
        Inherits RowAllowEventArgs

        Public Property RelationIndex As Integer
    End Class

    Public Delegate Sub MasterRowCanExpandEventHandler(ByVal sender As Object, ByVal e As MasterRowCanExpandEventArgs)

    Public Class PopupMenuShowingEventArgs
        Inherits EventArgs

        Public Property Allow As Boolean = True
    End Class

    Public Delegate Sub PopupMenuShowingEventHandler(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs)

    Public Class GridViewAppearances
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property ViewCaption As New AppearanceObject
    End Class

    Public Class OptionsBehavior
        Public Property AllowAddRows As DefaultBoolean
        Public Property AllowDeleteRows As DefaultBoolean
        Public Property AllowFixedGroups As DefaultBoolean
        Public Property AutoPopulateColumns As Boolean = True
        Public Property Editable As Boolean = True
        Public Property EditorShowMode As EditorShowMode
    End Class

    Public Class OptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property InvertSelection As Boolean
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode
    End Class

    Public Class OptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ShowIndicator As Boolean = True
        Public Property ShowViewCaption As Boolean
    End Class

    Public Class OptionsDetail
        Public Property ShowDetailTabs As Boolean = True
    End Class

    Public Class OptionsCustomization
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class OptionsFilter
        Public Property AllowColumnMRUFilterList As Boolean = True
        Public Property AllowFilterEditor As Boolean = True
        Public Property AllowMRUFilterList As Boolean = True
    End Class

    ''' <summary>
    ''' Row handles are the positions of the rows shown, after ActiveFilterString. A master view (the
    ''' main view of a grid with a level tree) opens the detail of its focused row in the level's
    ''' template view, through the DataRelation named by the level.
    ''' </summary>
    Public Class GridView
        Inherits BaseView

        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .VirtualMode = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Private Table As DataTable
        Private SourceRows As New List(Of DataRow)
        Private Rows As New List(Of DataRow)
        Private TableIndexes As New Dictionary(Of DataRow, Integer)
        Private ShownColumns As New List(Of GridColumn)
        Private m_FocusedRowHandle As Integer = Integer.MinValue
        Private DetailRowHandle As Integer = Integer.MinValue
        Private m_ActiveFilterString As String = ""
        Private m_ActiveFilterEnabled As Boolean = True
        Private Syncing As Boolean

        Public Event CustomUnboundColumnData As CustomColumnDataEventHandler
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        ''' <summary>
        ''' GroupRowExpanding is declared but never raised in this stub, which has no grouping,
        ''' unlike DevExpress, which raises it when a group row is about to expand.
        ''' </summary>
        Public Event GroupRowExpanding As RowAllowEventHandler
        Public Event MasterRowExpanding As MasterRowCanExpandEventHandler
        Public Event PopupMenuShowing As PopupMenuShowingEventHandler

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New OptionsBehavior
        Public ReadOnly Property OptionsSelection As New OptionsSelection
        Public ReadOnly Property OptionsView As New OptionsView
        Public ReadOnly Property OptionsDetail As New OptionsDetail
        Public ReadOnly Property OptionsCustomization As New OptionsCustomization
        Public ReadOnly Property OptionsFilter As New OptionsFilter
        Public Property ViewCaption As String
        Public Property HorzScrollVisibility As ScrollVisibility
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property CustomizationFormBounds As Rectangle

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            AddHandler Grid.CellValueNeeded, Sub(s, e) e.Value = CellValue(e.RowIndex, ShownColumns(e.ColumnIndex), True)
            AddHandler Grid.CellValuePushed, Sub(s, e) PushValue(e.RowIndex, ShownColumns(e.ColumnIndex), e.Value)
            AddHandler Grid.CurrentCellDirtyStateChanged, Sub() If Grid.IsCurrentCellDirty Then Grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            AddHandler Grid.CurrentCellChanged, Sub() If Not Syncing AndAlso Grid.CurrentCell IsNot Nothing Then FocusedRowHandle = Grid.CurrentCell.RowIndex
            AddHandler Grid.CellMouseDown, AddressOf Grid_CellMouseDown
        End Sub

        ''' <summary>
        ''' The filter goes to DataTable.Select, so it is read as a DataColumn expression rather
        ''' than in the DevExpress criteria language that the real property uses.
        ''' </summary>
        Public Property ActiveFilterString As String
            Get
                Return m_ActiveFilterString
            End Get
            Set(ByVal value As String)
                m_ActiveFilterString = value
                ShowRows()
            End Set
        End Property

        Public Property ActiveFilterEnabled As Boolean
            Get
                Return m_ActiveFilterEnabled
            End Get
            Set(ByVal value As Boolean)
                m_ActiveFilterEnabled = value
                ShowRows()
            End Set
        End Property

        Friend Sub SetRows(ByVal Source As DataTable, ByVal Shown As IEnumerable(Of DataRow))
            If Table IsNot Nothing Then RemoveHandler Table.RowChanged, AddressOf Table_RowChanged
            Table = Source
            SourceRows = Shown.ToList()
            TableIndexes.Clear()
            If Table IsNot Nothing Then
                AddHandler Table.RowChanged, AddressOf Table_RowChanged
                For i As Integer = 0 To Table.Rows.Count - 1
                    TableIndexes(Table.Rows(i)) = i
                Next
            End If
            ShowColumns()
            m_FocusedRowHandle = Integer.MinValue
            ShowRows()
        End Sub

        Private Sub Table_RowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
            ShowRows()
        End Sub

        ''' <summary>Applies the filter, then keeps the focus on a row that is shown.</summary>
        Friend Sub ShowRows()
            Rows = SourceRows
            If ActiveFilterEnabled AndAlso ActiveFilterString <> "" AndAlso Table IsNot Nothing Then
                Dim Matching As New HashSet(Of DataRow)(Table.Select(ActiveFilterString))
                Rows = SourceRows.Where(Function(r) Matching.Contains(r)).ToList()
            End If
            Syncing = True
            Grid.RowCount = Rows.Count
            Grid.Invalidate()
            Syncing = False
            Dim Focus As Integer = Math.Min(Math.Max(m_FocusedRowHandle, 0), Rows.Count - 1)
            SetFocus(If(Rows.Count = 0, Integer.MinValue, Focus), m_FocusedRowHandle = Integer.MinValue)
        End Sub

        Friend Sub ShowColumns()
            ShownColumns = Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            Syncing = True
            Grid.Columns.Clear()
            Grid.MultiSelect = OptionsSelection.MultiSelect
            For Each Column In ShownColumns
                Dim Shown As DataGridViewColumn
                If TypeOf Column.ColumnEdit Is RepositoryItemCheckEdit Then
                    Shown = New DataGridViewImageColumn
                ElseIf Column.UnboundType = UnboundColumnType.Boolean Then
                    Shown = New DataGridViewCheckBoxColumn
                Else
                    Shown = New DataGridViewTextBoxColumn
                End If
                Shown.HeaderText = Column.Caption
                Shown.Width = Math.Max(Column.Width, Column.MinWidth)
                ' Only unbound Boolean columns can be edited in this stub, and only when Editable
                ' is true, whatever editor a column has; DevExpress lets any column be edited
                ' while the view is editable.
                Shown.ReadOnly = Not (OptionsBehavior.Editable AndAlso Column.UnboundType = UnboundColumnType.Boolean)
                Grid.Columns.Add(Shown)
            Next
            If Grid.ColumnCount > 0 Then Grid.RowCount = Rows.Count
            Syncing = False
        End Sub

        Private Function IsUnbound(ByVal Column As GridColumn) As Boolean
            Return Column.UnboundType <> UnboundColumnType.Bound OrElse Table Is Nothing OrElse Not Table.Columns.Contains(Column.FieldName)
        End Function

        Private Function CellValue(ByVal RowHandle As Integer, ByVal Column As GridColumn, ByVal ForDisplay As Boolean) As Object
            If RowHandle < 0 OrElse RowHandle >= Rows.Count Then Return Nothing
            Dim Value As Object
            If IsUnbound(Column) Then
                Dim e As New CustomColumnDataEventArgs(Column, TableIndexes(Rows(RowHandle)), Nothing, True)
                RaiseEvent CustomUnboundColumnData(Me, e)
                Value = e.Value
            Else
                Value = Rows(RowHandle)(Column.FieldName)
            End If
            If Not ForDisplay Then Return Value
            Dim CheckEdit As RepositoryItemCheckEdit = TryCast(Column.ColumnEdit, RepositoryItemCheckEdit)
            If CheckEdit IsNot Nothing Then
                If Value Is Nothing OrElse IsDBNull(Value) Then Return CheckEdit.PictureGrayed
                Return If(CBool(Value), CheckEdit.PictureChecked, CheckEdit.PictureUnchecked)
            End If
            If Column.UnboundType = UnboundColumnType.Boolean Then Return Value IsNot Nothing AndAlso CBool(Value)
            If TypeOf Value Is IFormattable AndAlso Column.DisplayFormat.FormatString <> "" Then
                Return CType(Value, IFormattable).ToString(Column.DisplayFormat.FormatString, Nothing)
            End If
            Return Value
        End Function

        Private Sub PushValue(ByVal RowHandle As Integer, ByVal Column As GridColumn, ByVal Value As Object)
            If RowHandle < 0 OrElse RowHandle >= Rows.Count OrElse Not IsUnbound(Column) Then Return
            RaiseEvent CustomUnboundColumnData(Me, New CustomColumnDataEventArgs(Column, TableIndexes(Rows(RowHandle)), Value, False))
        End Sub

        Private Sub Grid_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            ' Only a right click on a data row raises PopupMenuShowing here, with no menu in the
            ' arguments and Allow ignored afterwards; DevExpress also raises it for headers and
            ' other parts of the view and shows the menu while Allow stays true.
            If e.Button <> MouseButtons.Right OrElse e.RowIndex < 0 Then Return
            If Not Grid.Rows(e.RowIndex).Selected Then
                Grid.ClearSelection()
                Grid.Rows(e.RowIndex).Selected = True
            End If
            RaiseEvent PopupMenuShowing(Me, New PopupMenuShowingEventArgs)
        End Sub

        ''' <summary>Integer.MinValue when no row is focused.</summary>
        Public Property FocusedRowHandle As Integer
            Get
                Return m_FocusedRowHandle
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < Rows.Count Then SetFocus(value, False)
            End Set
        End Property

        Private Sub SetFocus(ByVal RowHandle As Integer, ByVal Always As Boolean)
            Dim Previous As Integer = m_FocusedRowHandle
            If Previous = RowHandle AndAlso Not Always Then Return
            m_FocusedRowHandle = RowHandle
            If RowHandle >= 0 AndAlso Grid.ColumnCount > 0 Then
                Syncing = True
                Grid.CurrentCell = Grid.Rows(RowHandle).Cells(0)
                Syncing = False
            End If
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(Previous, RowHandle))
            OpenDetail()
        End Sub

        ''' <summary>
        ''' Only the first level node and the focused row are used in this stub: one detail at a
        ''' time opens in a separate pane under the main grid, following the focus, unlike
        ''' DevExpress, where the user expands master rows and each detail appears nested beneath
        ''' its own row.
        ''' </summary>
        Private Sub OpenDetail()
            If GridControl Is Nothing OrElse GridControl.MainView IsNot Me OrElse GridControl.DetailView Is Nothing Then Return
            Dim Relation As String = GridControl.LevelTree.Nodes(0).RelationName
            DetailRowHandle = Integer.MinValue
            If m_FocusedRowHandle >= 0 AndAlso Table.ChildRelations.Contains(Relation) Then
                Dim e As New MasterRowCanExpandEventArgs With {.RowHandle = m_FocusedRowHandle}
                RaiseEvent MasterRowExpanding(Me, e)
                If e.Allow Then
                    DetailRowHandle = m_FocusedRowHandle
                    GridControl.DetailView.SetRows(Table.ChildRelations(Relation).ChildTable, Rows(m_FocusedRowHandle).GetChildRows(Relation))
                    Return
                End If
            End If
            GridControl.DetailView.SetRows(Nothing, New DataRow() {})
        End Sub

        ''' <summary>The view showing that master row's detail, or Nothing when none is open.</summary>
        Public Function GetDetailView(ByVal RowHandle As Integer, ByVal RelationIndex As Integer) As BaseView
            If RowHandle = Integer.MinValue OrElse RowHandle <> DetailRowHandle Then Return Nothing
            Return GridControl.DetailView
        End Function

        Public Function GetDataRow(ByVal RowHandle As Integer) As DataRow
            Return If(RowHandle >= 0 AndAlso RowHandle < Rows.Count, Rows(RowHandle), Nothing)
        End Function

        Public Function GetRowCellValue(ByVal RowHandle As Integer, ByVal FieldName As String) As Object
            Dim Column As GridColumn = Columns.FirstOrDefault(Function(c) String.Equals(c.FieldName, FieldName, StringComparison.OrdinalIgnoreCase))
            If Column Is Nothing Then Column = New GridColumn With {.FieldName = FieldName}
            Return CellValue(RowHandle, Column, False)
        End Function

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Public Function GetSelectedRows() As Integer()
            If Not OptionsSelection.MultiSelect Then
                Return If(m_FocusedRowHandle >= 0, New Integer() {m_FocusedRowHandle}, New Integer() {})
            End If
            Return Grid.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) r.Index).OrderBy(Function(i) i).ToArray()
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Sub PostEditor()
            Grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Public Sub UpdateCurrentRow()
            Grid.EndEdit()
        End Sub

        Public Sub BestFitColumns()
            Grid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub
    End Class
End Namespace
