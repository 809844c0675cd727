' Adds two properties to the main ribbon form whose setters push each new value onward: the
' connection string is copied to TrackFilter, and the problem-track count is written as text into
' lblCheckAndFixInfo.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

Partial Public Class fmMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Public WithEvents MyLookAndFeel As DevExpress.LookAndFeel.DefaultLookAndFeel

    Public Property CurrentDBConnection() As String
        Get
            Return m_CurrentDBConnection
        End Get
        Set(ByVal value As String)
            m_CurrentDBConnection = value
            ' Keeps TrackFilter on the same connection string as the form whenever the property is
            ' set.
            TrackFilter.DBConnection = m_CurrentDBConnection
        End Set
    End Property


    Public Property ProblemTracks() As Integer
        Get
            Return m_ProblemTracks
        End Get
        Set(ByVal value As Integer)
            m_ProblemTracks = value
            ' Only a count of exactly 1 uses the singular word, so 0 and 2 both read "problem
            ' tracks".
            If m_ProblemTracks = 1 Then
                lblCheckAndFixInfo.Text = String.Format("You have {0} problem track", m_ProblemTracks)
            Else
                lblCheckAndFixInfo.Text = String.Format("You have {0} problem tracks", m_ProblemTracks)
            End If

        End Set
    End Property

End Class
