' Stand-in for the DevComponents DotNetBar enumerations named by the designer files (appearance settings).
Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' Enumerations of appearance settings. Of the shown controls, only four branch on these
    ''' values: PanelEx and GroupPanel draw a border unless eBorderType or eStyleBorderType is None,
    ''' CheckBoxX tests eCheckBoxStyle for RadioButton, and TextBoxX tests eWatermarkBehavior for
    ''' HideOnFocus.
    ''' </summary>
    Public Enum eDotNetBarStyle
        OfficeXP
        Office2003
        VS2005
        Office2007
        Office2010
        VS2010
        Windows7
        StyleManagerControlled
    End Enum

    Public Enum eColorSchemePart
        None
        BarBackground
        BarBackground2
        BarDockedBorder
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
        CustomItemBackground
        CustomItemBackground2
        ItemBackground
        ItemBackground2
        ItemSeparator
    End Enum

    Public Enum eBorderType
        None
        SingleLine
        DoubleLine
        Raised
        Sunken
        Etched
        Bump
    End Enum

    Public Enum eCornerType
        Inherit
        Square
        Rounded
        Diagonal
        Rectangular
    End Enum

    Public Enum eSuperTabStyle
        Office2007
        Office2010BackstageBlue
        OneNote2007
        VisualStudio2008Dock
        WinMediaPlayer12
        Office2013
    End Enum

    Public Enum eButtonColor
        None
        Blue
        BlueWithBackground
        Orange
        OrangeWithBackground
        Magenta
        Office2007WithBackground
        Flat
    End Enum

    Public Enum eImagePosition
        Left
        Right
        Top
        Bottom
    End Enum

    Public Enum eShortcut
        None
        AltDown
        AltDownArrow
        F2
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
        Dash
        Dot
        DashDot
        [Double]
    End Enum

    Public Enum eTabStripAlignment
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum eDockSide
        None
        Left
        Right
        Top
        Bottom
        Document
    End Enum

    Public Enum eTabLayoutType
        FitContainer
        FixedWithNavigationBox
        MultilineNoNavigationBox
        MultilineWithNavigationBox
    End Enum

    <Flags>
    Public Enum eBorderSide
        None = 0
        Left = 1
        Right = 2
        Top = 4
        Bottom = 8
        All = 15
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    Public Enum eWatermarkBehavior
        HideOnFocus
        HideOnKeyPress
    End Enum

End Namespace
