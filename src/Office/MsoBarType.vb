' Defines the integer enumerations that the Office command-bar interfaces in the same namespace
' use for a bar's position, protection and type, and for a control's OLE usage and kind. Each
' member's value is what crosses the COM boundary, so the numbers must stay as they are, not the
' declaration order or the names.
Namespace Office


    Public Enum MsoBarPosition
        msoBarBottom = 3
        msoBarFloating = 4
        msoBarLeft = 0
        msoBarMenuBar = 6
        msoBarPopup = 5
        msoBarRight = 2
        msoBarTop = 1
    End Enum

    ''' <summary>
    ''' Every nonzero member is a distinct bit, so settings combine with Or: msoBarNoMove Or
    ''' msoBarNoResize gives 4 + 2 = 6, and msoBarNoProtection (0) adds nothing. Without a Flags
    ''' attribute, ToString on such a combined value prints the number.
    ''' </summary>
    Public Enum MsoBarProtection
        msoBarNoChangeDock = 16
        msoBarNoChangeVisible = 8
        msoBarNoCustomize = 1
        msoBarNoHorizontalDock = 64
        msoBarNoMove = 4
        msoBarNoProtection = 0
        msoBarNoResize = 2
        msoBarNoVerticalDock = 32
    End Enum


    Public Enum MsoBarType
        msoBarTypeMenuBar = 1
        msoBarTypeNormal = 0
        msoBarTypePopup = 2
    End Enum


    Public Enum MsoControlOLEUsage
        msoControlOLEUsageBoth = 3
        msoControlOLEUsageClient = 2
        msoControlOLEUsageNeither = 0
        msoControlOLEUsageServer = 1
    End Enum

    Public Enum MsoControlType
        msoControlActiveX = 22
        msoControlAutoCompleteCombo = 26
        msoControlButton = 1
        msoControlButtonDropdown = 5
        msoControlButtonPopup = 12
        msoControlComboBox = 4
        msoControlCustom = 0
        msoControlDropdown = 3
        msoControlEdit = 2
        msoControlExpandingGrid = 16
        msoControlGauge = 19
        msoControlGenericDropdown = 8
        msoControlGraphicCombo = 20
        msoControlGraphicDropdown = 9
        msoControlGraphicPopup = 11
        msoControlGrid = 18
        msoControlLabel = 15
        msoControlLabelEx = 24
        msoControlOCXDropdown = 7
        msoControlPane = 21
        msoControlPopup = 10
        msoControlSpinner = 23
        msoControlSplitButtonMRUPopup = 14
        msoControlSplitButtonPopup = 13
        msoControlSplitDropdown = 6
        msoControlSplitExpandingGrid = 17
        msoControlWorkPane = 25
    End Enum

End Namespace
