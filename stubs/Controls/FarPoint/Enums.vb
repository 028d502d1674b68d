' Stand-in for the FarPoint Spread enumerations and skin names used by the screens.
Namespace FarPoint.Win
    Public Enum VisualStyles
        Auto
        [On]
        Off
    End Enum

    Public Enum HorizontalAlignment
        Left
        Right
        Center
    End Enum

    Public Enum VerticalAlignment
        Top
        Bottom
        Center
    End Enum
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum

    Public Enum TabStripPolicy
        AsNeeded
        Always
        Never
    End Enum

    ' Which items count when looking for the last non-empty row.
    Public Enum NonEmptyItemFlag
        Data = 1
    End Enum

    ' Skin names of the control and of a sheet; they only select an appearance.
    Public Enum DefaultSpreadSkins
        [Default]
        Office2007
        Office2016White
    End Enum

    Public Enum DefaultSkins
        [Default]
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum
End Namespace
