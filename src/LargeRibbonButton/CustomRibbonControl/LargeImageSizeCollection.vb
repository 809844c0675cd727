' Lists the large image sizes with numeric codes 2, 3 and 4.
Imports DevExpress.Utils
Namespace LargeRibbonButton.CustomRibbonControl
    Public Enum LargeImageSizeCollection
        Image32x32 = 2
        Image48x48 = 3
        Image64x64 = 4
    End Enum
End Namespace
