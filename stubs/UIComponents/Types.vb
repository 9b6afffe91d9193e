' Stand-ins for the small UIComponents types the program's designers use with XPPanel and
' XPPanelGroup: the gradient and text colours, the caption images, and the caption and panel enums.

''' <summary>
''' A gradient from Start to End.
''' </summary>
Public Class GradientColor
    Public Property Start As Color
    Public Property [End] As Color
End Class

Public Class CaptionTextColors
    Public Property Foreground As Color
End Class

Public Class CaptionImageItems
    Public Property ImageSet As ImageList
End Class

Public Enum CornerType
    Normal
    Rounded
    Top
    Trapizoid
End Enum

Public Enum XPPanelState
    Expanded
    Collapsed
    Closed
End Enum

Public Enum XPPanelStyle
    WindowsXP
    Office2007
    OutlookExplorerBar
    LinearGradientBackground
    XPGradient
End Enum
