' Stand-in for DevExpress: the bar items, the pop-up menu and the ribbon that the program uses, drawn
' with plain Windows Forms buttons, check boxes, labels and progress bars.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars
    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal Item As BarItem)
            Me.Item = Item
        End Sub

        Public ReadOnly Property Item As BarItem
    End Class

    Public Enum BarButtonStyle
        [Default]
        Check
    End Enum

    Public Class BarItemCollection
        Inherits List(Of BarItem)

        Public Overloads Sub AddRange(ByVal Items As BarItem())
            For Each NewItem In Items
                NewItem.Manager = Me
                Add(NewItem)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' The links here are the items themselves, whereas in DevExpress ItemLinks holds BarItemLink
    ''' objects made for each added item.
    ''' </summary>
    Public Class BarItemLinkCollection
        Inherits List(Of BarItem)
    End Class

    ''' <summary>
    ''' An item shows as one control in each place it is linked (a ribbon group, a pop-up menu). Its
    ''' properties update those controls.
    ''' </summary>
    Public Class BarItem
        Inherits Component

        Friend Manager As BarItemCollection
        Friend Links As New List(Of Control)
        Private m_Caption As String = ""
        Private m_Enabled As Boolean = True

        Public Event ItemClick As ItemClickEventHandler
        Public Event ItemPress As ItemClickEventHandler

        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property LargeImageIndex As Integer = -1
        Public Property LargeGlyph As Image

        Public Property Caption As String
            Get
                Return m_Caption
            End Get
            Set(ByVal value As String)
                m_Caption = value
                UpdateLinks()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                UpdateLinks()
            End Set
        End Property

        ''' <summary>What a click on the item's control does: press, then click.</summary>
        Public Sub PerformClick()
            If Not Enabled Then Return
            OnPress()
            RaiseEvent ItemPress(Me, New ItemClickEventArgs(Me))
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Protected Overridable Sub OnPress()
        End Sub

        Friend Overridable Function CreateLink(ByVal LargeImage As Image) As Control
            Dim b As New Button With {.TextImageRelation = TextImageRelation.ImageAboveText, .AutoSize = True,
                                      .MinimumSize = New Size(72, 0), .Image = LargeImage, .FlatStyle = FlatStyle.Flat}
            b.FlatAppearance.BorderSize = 0
            AddHandler b.Click, Sub() PerformClick()
            Return b
        End Function

        Friend Overridable Sub UpdateLink(ByVal Link As Control)
            Link.Text = Caption
            Link.Enabled = Enabled
        End Sub

        Protected Sub UpdateLinks()
            For Each Link In Links
                UpdateLink(Link)
            Next
        End Sub
    End Class

    ''' <summary>Items of one kind that share a GroupIndex other than 0 act as radio buttons.</summary>
    Public Class BarBaseButtonItem
        Inherits BarItem

        Public Property GroupIndex As Integer

        Protected Function GroupMembers() As List(Of BarBaseButtonItem)
            If GroupIndex = 0 OrElse Manager Is Nothing Then Return New List(Of BarBaseButtonItem)
            Return Manager.OfType(Of BarBaseButtonItem).Where(Function(i) i IsNot Me AndAlso i.GetType() Is Me.GetType() AndAlso
                                                                  i.GroupIndex = GroupIndex).ToList()
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarBaseButtonItem

        Private m_Down As Boolean

        Public Property ButtonStyle As BarButtonStyle

        ''' <summary>Setting Down on a grouped item releases the others of its group.</summary>
        Public Property Down As Boolean
            Get
                Return m_Down
            End Get
            Set(ByVal value As Boolean)
                m_Down = value
                If value Then
                    For Each Other As BarButtonItem In GroupMembers()
                        Other.Down = False
                    Next
                End If
                UpdateLinks()
            End Set
        End Property

        Protected Overrides Sub OnPress()
            If ButtonStyle = BarButtonStyle.Check Then Down = GroupIndex <> 0 OrElse Not Down
        End Sub

        Friend Overrides Sub UpdateLink(ByVal Link As Control)
            MyBase.UpdateLink(Link)
            Link.BackColor = If(m_Down, SystemColors.ControlDark, SystemColors.Control)
        End Sub
    End Class

    Public Class BarCheckItem
        Inherits BarBaseButtonItem

        Private m_Checked As Boolean

        Public Event CheckedChanged As ItemClickEventHandler

        ''' <summary>
        ''' Checking a grouped item unchecks the others of its group. CheckedChanged is raised for
        ''' each item whose state changes.
        ''' </summary>
        Public Property Checked As Boolean
            Get
                Return m_Checked
            End Get
            Set(ByVal value As Boolean)
                If m_Checked = value Then Return
                m_Checked = value
                UpdateLinks()
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me))
                If value Then
                    For Each Other As BarCheckItem In GroupMembers()
                        Other.Checked = False
                    Next
                End If
            End Set
        End Property

        Protected Overrides Sub OnPress()
            Checked = GroupIndex <> 0 OrElse Not Checked
        End Sub

        Friend Overrides Function CreateLink(ByVal LargeImage As Image) As Control
            Dim c As New CheckBox With {.AutoCheck = False, .AutoSize = True}
            AddHandler c.Click, Sub() PerformClick()
            Return c
        End Function

        Friend Overrides Sub UpdateLink(ByVal Link As Control)
            MyBase.UpdateLink(Link)
            CType(Link, CheckBox).Checked = m_Checked
        End Sub
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        ''' <summary>
        ''' TextAlignment is stored but the label is not aligned by it, whereas DevExpress aligns
        ''' the static item's text with it.
        ''' </summary>
        Public Property TextAlignment As StringAlignment

        Friend Overrides Function CreateLink(ByVal LargeImage As Image) As Control
            Return New Label With {.AutoSize = True}
        End Function
    End Class

    ''' <summary>
    ''' With no ItemLinks, this item shows as a plain button with no submenu, unlike the DevExpress
    ''' BarSubItem, which opens a menu of its links.
    ''' </summary>
    Public Class BarSubItem
        Inherits BarItem
    End Class

    ''' <summary>
    ''' There is no list of strings here, so the item is a plain button, while the DevExpress
    ''' BarListItem shows its Strings as a list of choices.
    ''' </summary>
    Public Class BarListItem
        Inherits BarItem
    End Class

    ''' <summary>Shows its Edit: a progress bar for a RepositoryItemProgressBar.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private m_EditValue As Object

        Public Property Edit As RepositoryItem
        Public Property EditHeight As Integer
        Public Property Width As Integer = 100

        Public Property EditValue As Object
            Get
                Return m_EditValue
            End Get
            Set(ByVal value As Object)
                m_EditValue = value
                UpdateLinks()
            End Set
        End Property

        ''' <summary>
        ''' A progress bar is made whatever the Edit is, unlike DevExpress, which builds the editor
        ''' that the repository item describes; EditHeight is not used either.
        ''' </summary>
        Friend Overrides Function CreateLink(ByVal LargeImage As Image) As Control
            Return New ProgressBar With {.Width = Width, .Height = 24}
        End Function

        Friend Overrides Sub UpdateLink(ByVal Link As Control)
            Dim Bar As ProgressBar = Link
            Dim Range As RepositoryItemProgressBar = TryCast(Edit, RepositoryItemProgressBar)
            If Range IsNot Nothing Then
                Bar.Minimum = Range.Minimum
                Bar.Maximum = Math.Max(Range.Minimum, Range.Maximum)
            End If
            Dim Value As Integer = If(m_EditValue Is Nothing, 0, CInt(m_EditValue))
            Bar.Value = Math.Min(Math.Max(Value, Bar.Minimum), Bar.Maximum)
            Bar.Enabled = Enabled
        End Sub
    End Class

    ''' <summary>A context menu of its item links; a choice clicks the item.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Private Menu As ContextMenuStrip

        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Name As String
        Public Property Ribbon As Ribbon.RibbonControl

        Public Sub ShowPopup(ByVal Position As Point)
            HidePopup()
            Menu = New ContextMenuStrip
            For Each Item In ItemLinks
                Dim Target As BarItem = Item
                ' The menu shows only each item's caption and enabled state, without the images
                ' and submenus that a DevExpress pop-up menu draws.
                Menu.Items.Add(Item.Caption, Nothing, Sub() Target.PerformClick()).Enabled = Item.Enabled
            Next
            Menu.Show(Position)
        End Sub

        Public Sub HidePopup()
            If Menu IsNot Nothing Then Menu.Close()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Ribbon
    Public Enum ShowPageHeadersMode
        [Default]
        Show
        ShowOnMultiplePages
        Hide
    End Enum

    Public Class RibbonPageGroup
        Inherits Component

        Private m_Visible As Boolean = True
        Friend Ribbon As RibbonControl

        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Name As String
        Public Property Text As String = ""

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                If Ribbon IsNot Nothing Then Ribbon.ShowSelectedPage()
            End Set
        End Property
    End Class

    Public Class RibbonPage
        Inherits Component

        Public ReadOnly Property Groups As New List(Of RibbonPageGroup)
        Public Property Name As String
        Public Property Text As String = ""
    End Class

    ''' <summary>
    ''' The page headers and the application button on top; below, the selected page's groups,
    ''' each a row of its items' controls over the group's caption.
    ''' </summary>
    Public Class RibbonControl
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly Headers As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 28}
        Private ReadOnly PageArea As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Private m_SelectedPage As RibbonPage
        Private m_ShowPageHeadersMode As ShowPageHeadersMode
        Private m_ApplicationCaption As String = ""
        Private m_ApplicationDocumentCaption As String = ""
        Private Initialized As Boolean
        Friend Form As RibbonForm

        Public Event ApplicationButtonClick As EventHandler

        Public ReadOnly Property Items As New BarItemCollection
        Public ReadOnly Property Pages As New List(Of RibbonPage)
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        ''' <summary>
        ''' ExpandCollapseItem is never shown or linked here, unlike the DevExpress ribbon button
        ''' that minimises the ribbon.
        ''' </summary>
        Public ReadOnly Property ExpandCollapseItem As New BarButtonItem
        Public Property ApplicationIcon As Bitmap
        ''' <summary>
        ''' Only an ImageCollection is read from LargeImages, while DevExpress also takes other
        ''' image lists.
        ''' </summary>
        Public Property LargeImages As Object
        Public Property MaxItemId As Integer

        Public Sub New()
            Dock = DockStyle.Top
            Controls.Add(PageArea)
            Controls.Add(Headers)
        End Sub

        Public Property ApplicationCaption As String
            Get
                Return m_ApplicationCaption
            End Get
            Set(ByVal value As String)
                m_ApplicationCaption = value
                UpdateFormCaption()
            End Set
        End Property

        Public Property ApplicationDocumentCaption As String
            Get
                Return m_ApplicationDocumentCaption
            End Get
            Set(ByVal value As String)
                m_ApplicationDocumentCaption = value
                UpdateFormCaption()
            End Set
        End Property

        Public Property ShowPageHeadersMode As ShowPageHeadersMode
            Get
                Return m_ShowPageHeadersMode
            End Get
            Set(ByVal value As ShowPageHeadersMode)
                m_ShowPageHeadersMode = value
                ShowSelectedPage()
            End Set
        End Property

        Public Property SelectedPage As RibbonPage
            Get
                Return m_SelectedPage
            End Get
            Set(ByVal value As RibbonPage)
                If m_SelectedPage Is value Then Return
                m_SelectedPage = value
                ShowSelectedPage()
            End Set
        End Property

        Friend Sub UpdateFormCaption()
            If Form IsNot Nothing Then Form.Text = ApplicationDocumentCaption & " - " & ApplicationCaption
        End Sub

        ''' <summary>The size large item images are drawn at.</summary>
        Protected Overridable Function GetLargeImageSize() As Size
            Dim Images As ImageCollection = TryCast(LargeImages, ImageCollection)
            Return If(Images Is Nothing, New Size(32, 32), Images.ImageSize)
        End Function

        Private Function LargeImageOf(ByVal Item As BarItem) As Image
            Dim Source As Image = Item.LargeGlyph
            Dim Images As ImageCollection = TryCast(LargeImages, ImageCollection)
            If Source Is Nothing AndAlso Images IsNot Nothing AndAlso Item.LargeImageIndex >= 0 AndAlso
                Item.LargeImageIndex < Images.Images.Count Then
                Source = Images.Images(Item.LargeImageIndex)
            End If
            If Source Is Nothing Then Return Nothing
            Return New Bitmap(Source, GetLargeImageSize())
        End Function

        Friend Sub ShowSelectedPage()
            ' A ribbon whose EndInit never runs stays empty here, while DevExpress shows its pages
            ' without it.
            If Not Initialized Then Return
            If m_SelectedPage Is Nothing AndAlso Pages.Count > 0 Then m_SelectedPage = Pages(0)
            For Each Item In Items
                Item.Links.Clear()
            Next
            Headers.Controls.Clear()
            Dim AppButton As New Button With {.Text = ApplicationDocumentCaption, .AutoSize = True, .Image = ApplicationIcon,
                                              .TextImageRelation = TextImageRelation.ImageBeforeText}
            AddHandler AppButton.Click, Sub() RaiseEvent ApplicationButtonClick(Me, EventArgs.Empty)
            Headers.Controls.Add(AppButton)
            Dim ShowHeaders As Boolean = ShowPageHeadersMode = ShowPageHeadersMode.Show OrElse
                (ShowPageHeadersMode <> ShowPageHeadersMode.Hide AndAlso Pages.Count > 1)
            For Each Page In Pages
                Dim Target As RibbonPage = Page
                Dim Header As New Button With {.Text = Page.Text.Replace("&", "&&"), .AutoSize = True, .Visible = ShowHeaders,
                                               .FlatStyle = If(Page Is m_SelectedPage, FlatStyle.Standard, FlatStyle.Flat)}
                AddHandler Header.Click, Sub() SelectedPage = Target
                Headers.Controls.Add(Header)
            Next

            For Each Old As Control In PageArea.Controls.Cast(Of Control).ToList()
                Old.Dispose()
            Next
            If m_SelectedPage Is Nothing Then Return
            For Each Group In m_SelectedPage.Groups.Where(Function(g) g.Visible)
                Dim Box As New GroupBox With {.Text = Group.Text.Replace("&", "&&"), .Height = Height - Headers.Height - 8}
                Dim Row As New FlowLayoutPanel With {.Location = New Point(4, 18), .AutoSize = True, .WrapContents = False}
                For Each Item In Group.ItemLinks
                    Dim Link As Control = Item.CreateLink(LargeImageOf(Item))
                    Link.MinimumSize = New Size(Link.MinimumSize.Width, GetLargeImageSize().Height + 28)
                    Item.Links.Add(Link)
                    Item.UpdateLink(Link)
                    Row.Controls.Add(Link)
                Next
                Box.Controls.Add(Row)
                Box.Width = Math.Max(Row.PreferredSize.Width, TextRenderer.MeasureText(Box.Text, Box.Font).Width) + 12
                PageArea.Controls.Add(Box)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each Page In Pages
                For Each Group In Page.Groups
                    Group.Ribbon = Me
                Next
            Next
            Initialized = True
            ShowSelectedPage()
        End Sub
    End Class

    Public Class RibbonForm
        Inherits Form

        Private m_Ribbon As RibbonControl

        Public Property Ribbon As RibbonControl
            Get
                Return m_Ribbon
            End Get
            Set(ByVal value As RibbonControl)
                m_Ribbon = value
                ' RibbonForm only gets its caption from the ribbon here; DevExpress also draws the
                ' ribbon into the form's title bar.
                value.Form = Me
                value.UpdateFormCaption()
            End Set
        End Property
    End Class
End Namespace
