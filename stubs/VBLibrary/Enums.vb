' Stands in for the VB6-migration support library: the VB6 runtime and ActiveX control enums.

Namespace Global.VBLibrary.VBRUN
    Public Enum AlignConstants
        vbAlignNone = 0 : vbAlignTop = 1 : vbAlignBottom = 2 : vbAlignLeft = 3 : vbAlignRight = 4
    End Enum
    Public Enum CheckBoxConstants
        vbUnchecked = 0 : vbChecked = 1 : vbGrayed = 2
    End Enum
    Public Enum ComboBoxConstants
        vbComboDropdown = 0 : vbComboSimple = 1 : vbComboDropdownList = 2 : vbComboBoxDropDownList = 2
    End Enum
    Public Enum FormBorderStyleConstants
        vbBSNone = 0 : vbFixedSingle = 1 : FixedSingle = 1 : vbSizable = 2 : vbFixedDialog = 3 : vbFixedToolWindow = 4 : vbSizableToolWindow = 5
    End Enum
    Public Enum FormShowConstants
        vbModeless = 0 : vbModal = 1
    End Enum
    Public Enum MousePointerConstants
        ''' <summary>
        ''' Only seven pointers are named in this stub; VB6's MousePointerConstants also has the
        ''' icon, sizing, up-arrow, arrow-question, size-all and custom (99) pointers.
        ''' </summary>
        vbDefault = 0 : vbArrow = 1 : vbCrosshair = 2 : vbIbeam = 3 : vbHourglass = 11 : vbNoDrop = 12 : vbArrowHourglass = 13
    End Enum
    Public Enum ScaleModeConstants
        ''' <summary>
        ''' VB6 also defines the character, inch, millimetre, centimetre and himetric modes and the
        ''' container modes; they have no names here.
        ''' </summary>
        vbUser = 0 : vbTwips = 1 : vbPoints = 2 : vbPixels = 3
    End Enum
    Public Enum ScrollBarConstants
        vbSBNone = 0 : vbHorizontal = 1 : vbVertical = 2 : vbBoth = 3
    End Enum
End Namespace

Namespace Global.VBLibrary
    Public Enum VB6BackStyleConstants
        Transparent = 0 : vbTransparent = 0 : VB6Transparent = 0 : VB6_vbTransparent = 0 : cddTransparent = 0 : vbBSTransparent = 0
        Opaque = 1
    End Enum
    Public Enum VB6BorderStyleConstants
        None = 0 : None2 = 0
        FixedSingle = 1 : vbFixedSingle = 1 : VB6FixedSingle = 1 : VB6_vbFixedSingle = 1 : [Single] = 1 : vbBSSingle = 1 : vbBSSolid = 1
        cdd2DInChiseled = 2
    End Enum
    Public Enum VB6AppearanceConstants
        Flat = 0 : vbFlat = 0 : vb6Flat = 0 : vbAppearFlat = 0 : ezFlat = 0 : VB6_ccFlat = 0 : vb6FlatAppearance = 0 : vb2D = 0 : vb_2D = 0
        ThreeD = 1 : vbFlat3D = 1
    End Enum
End Namespace

Namespace Global.VBLibrary.MSFlexGridLib
    Public Enum AlignmentSettings
        flexAlignLeftTop = 0 : flexAlignLeftCenter = 1 : flexAlignLeftBottom = 2 : flexAlignCenterTop = 3 : flexAlignCenterCenter = 4
        flexAlignCenterBottom = 5 : flexAlignRightTop = 6 : flexAlignRightCenter = 7 : flexAlignRightBottom = 8 : flexAlignGeneral = 9
    End Enum
    Public Enum AllowUserResizeSettings
        flexResizeNone = 0 : flexResizeColumns = 1 : flexResizeRows = 2 : flexResizeBoth = 3
    End Enum
    Public Enum AppearanceSettings
        flexFlat = 0 : flat = 0 : flex3D = 1
    End Enum
    Public Enum BorderStyleSettings
        flexBorderNone = 0 : flexBorderSingle = 1
    End Enum
    Public Enum FocusRectSettings
        flexFocusNone = 0 : flexFocusLight = 1 : flexFocusHeavy = 2
    End Enum
    Public Enum GridLineSettings
        flexGridNone = 0 : flexGridFlat = 1 : flexGridInset = 2 : flexGridRaised = 3
    End Enum
    Public Enum HighLightSettings
        flexHighlightNever = 0 : flexHighlightAlways = 1 : flexHighlightWithFocus = 2
    End Enum
    Public Enum ScrollBarsSettings
        flexScrollBarNone = 0 : flexScrollBarHorizontal = 1 : flexScrollBarVertical = 2 : flexScrollVertical = 2 : flexScrollBarBoth = 3
    End Enum
    Public Enum SelectionModeSettings
        flexSelectionFree = 0 : flexSelectionByRow = 1 : flexSelectionByColumn = 2
    End Enum
End Namespace

Namespace Global.VBLibrary.MSMask
    Public Enum ClipModeConstants
        mskIncludeLiterals = 0 : ClipLiteralsOnCut = 0 : PromptInclude = 0
        mskExcludeLiterals = 1 : ExcludeLiterals = 1 : VB6_mskExcludeLiterals = 1 : Exclude = 1
    End Enum
End Namespace

Namespace Global.VBLibrary.MSComctlLib
    Public Enum LabelEditConstants
        tvwAutomatic = 0 : tvwManual = 1
    End Enum
    Public Enum TreeRelationshipConstants
        tvwFirst = 0 : tvwLast = 1 : tvwNext = 2 : tvwPrevious = 3 : tvwChild = 4
    End Enum
    Public Enum TreeStyleConstants
        ''' <summary>
        ''' Only two of VB6's eight tree styles are named in this stub, so the values 1 to 6 have no
        ''' names.
        ''' </summary>
        tvwTextOnly = 0 : tvwTreelinesPlusMinusPictureText = 7
    End Enum
End Namespace
