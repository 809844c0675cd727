' Stand-in for DevExpress: the editors, buttons, labels, panels and repository items that the program
' uses, built on the plain Windows Forms controls of the same kind.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
    End Enum

    Public Enum ButtonPredefines
        Combo
        Glyph
    End Enum

    Public Enum ProgressViewStyle
        Solid
        Broken
    End Enum

    Public Enum CheckStyles
        Standard
        Style15
        UserDefined
    End Enum

    Public Enum StyleIndeterminate
        Unchecked
        Grayed
        Inactive
    End Enum

    Public Class EditorButton
        Public Sub New(ByVal Kind As ButtonPredefines)
            Me.Kind = Kind
        End Sub

        ''' <summary>
        ''' Only the kind, visibility and tooltip are kept; caption, width, enabled state, side,
        ''' image, shortcut, appearance and tag are dropped, all of which DevExpress stores.
        ''' </summary>
        Public Sub New(ByVal Kind As ButtonPredefines, ByVal Caption As String, ByVal Width As Integer, ByVal Enabled As Boolean,
                       ByVal Visible As Boolean, ByVal IsLeft As Boolean, ByVal ImageLocation As ImageLocation, ByVal Image As Image,
                       ByVal Shortcut As KeyShortcut, ByVal Appearance As SerializableAppearanceObject, ByVal ToolTip As String,
                       ByVal Tag As Object, ByVal SuperTip As Object, ByVal EnableImageTransparency As Boolean)
            Me.Kind = Kind
            Me.Visible = Visible
            Me.ToolTip = ToolTip
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Visible As Boolean = True
        Public Property ToolTip As String = ""
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal Button As EditorButton)
            Me.Button = Button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    ''' <summary>
    ''' Every constructor here keeps only FieldName, and the drop-down shows just DisplayMember,
    ''' whereas DevExpress keeps each column's caption, width and format and draws them as a grid.
    ''' </summary>
    Public Class LookUpColumnInfo
        Public Sub New(ByVal FieldName As String, ByVal Caption As String)
            Me.FieldName = FieldName
        End Sub

        Public Sub New(ByVal FieldName As String, ByVal Width As Integer, ByVal Caption As String)
            Me.FieldName = FieldName
        End Sub

        Public Sub New(ByVal FieldName As String, ByVal Caption As String, ByVal Width As Integer, ByVal FormatType As FormatType,
                       ByVal FormatString As String, ByVal Visible As Boolean, ByVal Alignment As HorzAlignment)
            Me.FieldName = FieldName
        End Sub

        Public Property FieldName As String
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits List(Of RepositoryItem)
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Property Caption As String
        Public Property CheckStyle As CheckStyles
        Public Property NullStyle As StyleIndeterminate
        Public Property ValueGrayed As Object
        Public Property GlyphAlignment As HorzAlignment
        Public Property PictureChecked As Image
        Public Property PictureUnchecked As Image
        Public Property PictureGrayed As Image
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Property Minimum As Integer
        Public Property Maximum As Integer = 100
        ''' <summary>
        ''' ProgressViewStyle is kept but never applied to how the bar is drawn, unlike DevExpress.
        ''' </summary>
        Public Property ProgressViewStyle As ProgressViewStyle
    End Class

    Public Class RepositoryItemMarqueeProgressBar
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem

        Friend Owner As ButtonEdit

        Public ReadOnly Property Buttons As New EditorButtonCollection
        ''' <summary>
        ''' NullText is never shown here, while DevExpress shows it in an editor whose EditValue is
        ''' null.
        ''' </summary>
        Public Property NullText As String = ""
        Public Property AllowDropDownWhenReadOnly As DefaultBoolean

        Public Overrides Sub EndInit()
            ' Buttons appear only when EndInit runs, unlike DevExpress, which redraws them
            ' whenever the collection changes.
            If Owner IsNot Nothing Then Owner.ShowButtons()
        End Sub
    End Class

    ''' <summary>The rows of DataSource (a DataTable), shown by DisplayMember, valued by ValueMember.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit

        Private m_DataSource As Object

        Public ReadOnly Property Columns As New List(Of LookUpColumnInfo)
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""

        Public Property DataSource As Object
            Get
                Return m_DataSource
            End Get
            Set(ByVal value As Object)
                m_DataSource = value
                If Owner IsNot Nothing Then CType(Owner, LookUpEdit).ShowRows()
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Public Enum ImageLocation
        [Default]
        MiddleCenter
    End Enum

    Public Class XtraForm
        Inherits Form
    End Class

    Public Class LabelControl
        Inherits Label

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property AutoSizeMode As LabelAutoSizeMode
        Public Shadows Property BorderStyle As BorderStyles
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows Property BorderStyle As BorderStyles

        Public Property ContentImage As Image
            Get
                Return BackgroundImage
            End Get
            Set(ByVal value As Image)
                BackgroundImage = value
                BackgroundImageLayout = ImageLayout.Center
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public ReadOnly Property AppearanceCaption As New AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button

        Public Property ImageLocation As ImageLocation
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    Public Class ProgressBarControl
        Inherits ProgressBar

        Public ReadOnly Property Properties As New RepositoryItemProgressBar

        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(ByVal value As Integer)
                ' Minimum and Maximum from Properties reach the bar only when Position is set,
                ' whereas DevExpress applies them as soon as they change.
                Minimum = Properties.Minimum
                Maximum = Math.Max(Properties.Minimum, Properties.Maximum)
                Me.Value = Math.Min(Math.Max(value, Minimum), Maximum)
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Position
            End Get
            Set(ByVal value As Object)
                Position = CInt(value)
            End Set
        End Property
    End Class

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows Property BorderStyle As BorderStyles
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public ReadOnly Property ItemCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextBox

        Public ReadOnly Property Properties As New RepositoryItemMemoEdit
        Public Property MenuManager As Object

        Public Sub New()
            Multiline = True
            ScrollBars = Windows.Forms.ScrollBars.Both
        End Sub

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property

        Public ReadOnly Property MaskBox As TextBoxBase
            Get
                Return Me
            End Get
        End Property
    End Class

    ''' <summary>An edit value with buttons beside it. A button other than the drop-down shows as a
    ''' small button whose click raises ButtonPressed.</summary>
    Public Class ButtonEdit
        Inherits UserControl

        Private ReadOnly m_Properties As RepositoryItemButtonEdit
        Private m_EditValue As Object

        Public Event EditValueChanged As EventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        ''' <summary>
        ''' No text box shows or edits the value here, unlike the DevExpress ButtonEdit, whose text
        ''' area edits EditValue.
        ''' </summary>
        Public Sub New()
            Me.New(New RepositoryItemButtonEdit)
        End Sub

        Protected Sub New(ByVal Properties As RepositoryItemButtonEdit)
            m_Properties = Properties
            Properties.Owner = Me
            Height = 24
        End Sub

        Public ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return m_Properties
            End Get
        End Property

        ''' <summary>EditValueChanged is raised when the value changes, by the user or by code.</summary>
        Public Property EditValue As Object
            Get
                Return m_EditValue
            End Get
            Set(ByVal value As Object)
                If SameValue(m_EditValue, value) Then Return
                m_EditValue = value
                OnEditValueChanged()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Shared Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse b Is Nothing Then Return a Is b
            Return a.ToString() = b.ToString()
        End Function

        Protected Overridable Sub OnEditValueChanged()
        End Sub

        ''' <summary>What a click on one of the editor's buttons does.</summary>
        Public Sub PerformClick(ByVal Button As EditorButton)
            RaiseEvent ButtonPressed(Me, New ButtonPressedEventArgs(Button))
        End Sub

        Friend Sub ShowButtons()
            For Each Item In Properties.Buttons.Where(Function(b) b.Kind <> ButtonPredefines.Combo AndAlso b.Visible)
                Dim Target As EditorButton = Item
                ' Every button is captioned x whatever its kind or caption, and Combo buttons are
                ' skipped, where DevExpress draws each kind's glyph.
                Dim Button As New Button With {.Text = "x", .Width = 24, .Dock = DockStyle.Right, .Padding = Padding.Empty}
                Call New ToolTip().SetToolTip(Button, Item.ToolTip)
                AddHandler Button.Click, Sub() PerformClick(Target)
                Controls.Add(Button)
                Button.SendToBack()
            Next
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down list of the DataSource's rows. EditValue is the chosen row's ValueMember value and
    ''' ItemIndex that row's index (-1 when no row holds EditValue).
    ''' </summary>
    Public Class LookUpEdit
        Inherits ButtonEdit

        Private ReadOnly List As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList}
        Private Showing As Boolean

        Public Sub New()
            MyBase.New(New RepositoryItemLookUpEdit)
            Controls.Add(List)
            List.BringToFront()
            AddHandler List.SelectedIndexChanged, Sub() If Not Showing Then ItemIndex = List.SelectedIndex
        End Sub

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return MyBase.Properties
            End Get
        End Property

        Private Function Rows() As DataRow()
            Dim Table As DataTable = TryCast(Properties.DataSource, DataTable)
            ' Only a DataTable is read; DevExpress also binds lists and other data sources.
            If Table Is Nothing OrElse Not Table.Columns.Contains(Properties.ValueMember) Then Return New DataRow() {}
            Return Table.Select()
        End Function

        Public Property ItemIndex As Integer
            Get
                Dim All As DataRow() = Rows()
                For i As Integer = 0 To All.Length - 1
                    If SameValue(All(i)(Properties.ValueMember), EditValue) Then Return i
                Next
                Return -1
            End Get
            Set(ByVal value As Integer)
                Dim All As DataRow() = Rows()
                EditValue = If(value >= 0 AndAlso value < All.Length, All(value)(Properties.ValueMember), Nothing)
            End Set
        End Property

        Friend Sub ShowRows()
            Showing = True
            List.Items.Clear()
            For Each Row In Rows()
                List.Items.Add(If(Row.Table.Columns.Contains(Properties.DisplayMember), Convert.ToString(Row(Properties.DisplayMember)), ""))
            Next
            List.SelectedIndex = ItemIndex
            Showing = False
        End Sub

        Protected Overrides Sub OnEditValueChanged()
            Showing = True
            List.SelectedIndex = ItemIndex
            Showing = False
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraWaitForm
    ''' <summary>A caption over a description.</summary>
    Public Class ProgressPanel
        Inherits UserControl

        ''' <summary>
        ''' The caption is fixed and the panel has no animated indicator, unlike the DevExpress
        ''' ProgressPanel with its settable Caption.
        ''' </summary>
        Private ReadOnly CaptionLabel As New Label With {.Dock = DockStyle.Top, .Text = "Please Wait", .Height = 28}
        Private ReadOnly DescriptionLabel As New Label With {.Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(DescriptionLabel)
            Controls.Add(CaptionLabel)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public ReadOnly Property AppearanceDescription As New AppearanceObject

        Public Property Description As String
            Get
                Return DescriptionLabel.Text
            End Get
            Set(ByVal value As String)
                DescriptionLabel.Text = value
            End Set
        End Property
    End Class
End Namespace
