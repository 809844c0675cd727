Public Class fmRelocateDialog

    ''' <summary>
    ''' The part of the track locations to replace.
    ''' </summary>
    Public ReadOnly Property OriginalPath() As String
        Get
            Return txtOriginalPath.Text
        End Get
    End Property

    ''' <summary>
    ''' What replaces OriginalPath.
    ''' </summary>
    Public ReadOnly Property NewPath() As String
        Get
            Return txtNewPath.Text
        End Get
    End Property

End Class
