''' <summary>
''' Numbers the two library kinds, Editor as 1 and Pacemaker as 2.
''' </summary>
Public Enum LibraryType As Integer
    Editor = 1
    Pacemaker = 2
End Enum
