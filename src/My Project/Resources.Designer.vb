Namespace My.Resources

    ''' <summary>
    ''' The program's images, read from Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PMExplorer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property down_grey() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("down_grey"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property left_grey() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("left_grey"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Purple_Tick() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Purple_Tick"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property question_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("question_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Red_Cross() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Red_Cross"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up_grey() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("up_grey"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
