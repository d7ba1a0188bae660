' Stand-in for DevComponents DotNetBar's enumerations: the members the station's designer files name.
Namespace Global.DevComponents.DotNetBar
    ''' <summary>
    ''' Flags, so PanelEx tests Left, Right and Bottom separately with And; DotNetBar's eBorderSide
    ''' also has Top, which this stub lacks.
    ''' </summary>
    <Flags> Public Enum eBorderSide
        Left = 1
        Right = 2
        Bottom = 8
    End Enum
    Public Enum eBorderType
        SingleLine = 1
    End Enum
    Public Enum eButtonColor
        BlueWithBackground
        Flat
        OrangeWithBackground
    End Enum
    Public Enum eColorSchemePart
        None
        BarBackground
        BarBackground2
        BarDockedBorder
        DockSiteBackground
        ItemHotPressedBackground
        ItemHotPressedBackground2
        ItemPressedBackground
        ItemPressedBackground2
        ItemText
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum
    Public Enum eCornerType
        Square = 1
    End Enum
    Public Enum eDockSide
        Document = 5
    End Enum
    Public Enum eDotNetBarStyle
        Office2007
        Office2010
        StyleManagerControlled
        VS2010
    End Enum
    Public Enum eOrientation
        Vertical = 1
    End Enum
    Public Enum eShortcut
        AltDown
        CtrlI
        CtrlU
    End Enum
    Public Enum eSplitterStyle
        Office2007
        Office2010
        VisualStudio2005
    End Enum
    Public Enum eStyleBorderType
        Solid = 1
    End Enum
    Public Enum eSymbolSet
        Material = 1
    End Enum
    Public Enum eTabLayoutType
        FixedWithNavigationBox = 1
    End Enum
End Namespace

Namespace Global.DevComponents.DotNetBar.Controls
    Public Enum eSlideSide
        Right = 1
    End Enum
End Namespace
