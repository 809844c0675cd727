Imports DevExpress.XtraBars.Ribbon

Namespace LargeRibbonButton.CustomRibbonControl
    ''' <summary>
    ''' A ribbon whose large item images are drawn at LargeImageSize.
    ''' </summary>
    Public Class CustomRibbonControl
        Inherits RibbonControl

        ''' <summary>
        ''' Starts at Image32x32, and GetLargeImageSize reads this field each time it is called.
        ''' </summary>
        Private m_LargeImageSize As LargeImageSizeCollection = LargeImageSizeCollection.Image32x32

        Public Property LargeImageSize() As LargeImageSizeCollection
            Get
                Return m_LargeImageSize
            End Get
            Set(ByVal value As LargeImageSizeCollection)
                ' Only the field is stored here, and nothing in the setter asks the ribbon to lay
                ' itself out again.
                m_LargeImageSize = value
            End Set
        End Property

        Protected Overrides Function GetLargeImageSize() As Size
            ' Both sides are the enum's underlying value times 16, so a value of 2 gives a 32 by
            ' 32 size.
            Return New Size(m_LargeImageSize * 16, m_LargeImageSize * 16)
        End Function
    End Class
End Namespace
