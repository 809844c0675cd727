' Stand-in for DevExpress: the tab control that the program uses. Only the selected page is shown;
' a row of header buttons above it selects a page unless ShowTabHeader is False.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraTab
    Public Class XtraTabPage
        Inherits Panel
    End Class

    Public Class XtraTabPageCollection
        Inherits List(Of XtraTabPage)

        Private ReadOnly Owner As XtraTabControl

        Public Sub New(ByVal Owner As XtraTabControl)
            Me.Owner = Owner
        End Sub

        Public Overloads Sub AddRange(ByVal Pages As XtraTabPage())
            MyBase.AddRange(Pages)
            For Each Page In Pages
                Page.Dock = DockStyle.Fill
                Owner.Controls.Add(Page)
                Page.BringToFront()
            Next
            Owner.ShowSelectedPage()
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly Headers As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        Private m_SelectedTabPage As XtraTabPage
        Private m_ShowTabHeader As DefaultBoolean

        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
            Controls.Add(Headers)
        End Sub

        Public ReadOnly Property TabPages As XtraTabPageCollection
        ''' <summary>
        ''' Only stored here: nothing in this stub draws a border from it, unlike DevExpress, where
        ''' the value changes the control's border.
        ''' </summary>
        Public Shadows Property BorderStyle As BorderStyles

        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return m_ShowTabHeader
            End Get
            Set(ByVal value As DefaultBoolean)
                m_ShowTabHeader = value
                ShowSelectedPage()
            End Set
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return m_SelectedTabPage
            End Get
            Set(ByVal value As XtraTabPage)
                m_SelectedTabPage = value
                ShowSelectedPage()
            End Set
        End Property

        Friend Sub ShowSelectedPage()
            Headers.Controls.Clear()
            Headers.Visible = ShowTabHeader <> DefaultBoolean.False
            For Each Page In TabPages
                Dim Target As XtraTabPage = Page
                Dim Header As New Button With {.Text = Page.Text.Replace("&", "&&"), .AutoSize = True,
                                               .FlatStyle = If(Page Is m_SelectedTabPage, FlatStyle.Standard, FlatStyle.Flat)}
                AddHandler Header.Click, Sub() SelectedTabPage = Target
                Headers.Controls.Add(Header)
                Page.Visible = Page Is m_SelectedTabPage
            Next
        End Sub

        ''' <summary>
        ''' Empty here, as is EndInit; in DevExpress the pair holds back layout and updates until
        ''' initialization ends.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
