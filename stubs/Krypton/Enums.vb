' Stand-in for the enumerations of the ComponentFactory.Krypton Toolkit and Navigator libraries:
' only the names and values that the program's files use.

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteRelativeAlign
        Near
        Center
        Far
        Inherit
    End Enum

    Public Enum ButtonStyle
        Standalone
        LowProfile
        Cluster
        NavigatorMini
        NavigatorOverflow
        NavigatorStack
    End Enum

    <Flags>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        TopBottom = 3
        Left = 4
        Right = 8
        All = 15
        Inherit = 16
    End Enum

    Public Enum VisualOrientation
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum InheritBool
        Inherit
        [True]
        [False]
    End Enum

    Public Enum SeparatorStyle
        LowProfile
    End Enum

    Public Enum PaletteModeManager
        ProfessionalOffice2003
        Office2010Silver
    End Enum

    Public Enum PaletteMode
        [Global]
    End Enum

    Public Enum HeaderStyle
        Primary
        Secondary
    End Enum

    Public Enum LabelStyle
        NormalControl
    End Enum

    ' Numbers as the designer files cast them: CType(2, ...) and CType(9, ...).
    Public Enum PaletteBackStyle
        GridBackgroundCustom1 = 2
        GridDataCellList = 9
    End Enum

    Public Enum PaletteColorStyle
        Solid = 0
        Switch25 = 1
        Dashed = 2
    End Enum

    Public Enum TabStyle
        LowProfile
    End Enum

    Public Enum TabBorderStyle
        SquareOutsizeMedium
    End Enum

    Public Enum PaletteRectangleAlign
        Control
    End Enum

    Public Enum ButtonOrientation
        FixedTop
    End Enum

End Namespace

Namespace ComponentFactory.Krypton.Navigator

    Public Enum NavigatorMode
        BarRibbonTabGroup
        HeaderBarCheckButtonGroup
    End Enum

    Public Enum ButtonDisplay
        Hide
    End Enum

    Public Enum ButtonDisplayLogic
        None
    End Enum

    Public Enum CloseButtonAction
        None
    End Enum

    Public Enum ContextButtonAction
        None
    End Enum

    Public Enum MapKryptonPageImage
        None
    End Enum

End Namespace
