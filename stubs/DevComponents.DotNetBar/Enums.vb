' Stand-in for the enums of DevComponents DotNetBar (not to be had here): only the values the two programs name.
Public Enum eTabCloseButtonPosition
    Right
End Enum

Public Enum eTabStripStyle
    VS2005Document
End Enum

Public Enum eTabStripAlignment
    Top
End Enum

Public Enum eTabLayoutType
    FixedWithNavigationBox
End Enum

Public Enum eDotNetBarStyle
    Office2003
End Enum

Public Enum eShortcut
    F1
    CtrlA
    CtrlC
    CtrlV
    CtrlX
    CtrlY
    CtrlZ
    Del
    Ins
End Enum

Public Enum eGrabHandleStyle
    VisualStudio2005
End Enum

Public Enum eLayoutType
    Toolbar
    DockContainer
End Enum

Public Enum eColorSchemePart
    BarBackground
    BarDockedBorder
    ItemText
End Enum

Public Enum eOrientation
    Horizontal
    Vertical
End Enum
