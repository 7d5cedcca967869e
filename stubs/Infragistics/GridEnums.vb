' Stand-in for the enumerations of Infragistics.Win.UltraWinGrid that the code names.
Namespace Infragistics.Win.UltraWinGrid

    Public Enum Activation
        AllowEdit = 0
        ActivateOnly = 1
        NoEdit = 2
        Disabled = 3
    End Enum

    Public Enum AllowAddNew
        [Default] = 0
        No = 1
        Yes = 2
        FixedAddRowOnTop = 3
        TemplateOnBottom = 4
        TemplateOnTop = 5
        TemplateOnTopWithTabRepeat = 6
    End Enum

    Public Enum AllowColMoving
        [Default] = 0
        NotAllowed = 1
        WithinBand = 2
        WithinGroup = 3
    End Enum

    Public Enum AllowColSizing
        [Default] = 0
        [None] = 1
        Free = 2
        Synchronized = 3
    End Enum

    Public Enum AllowColSwapping
        [Default] = 0
        NotAllowed = 1
        WithinBand = 2
        WithinGroup = 3
    End Enum

    Public Enum AllowGroupBy
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    <Flags()>
    Public Enum AllowMultiCellOperation
        [Default] = 0
        [None] = 0
        Copy = 2
        CopyWithHeaders = 4
        Cut = 8
        Delete = 16
        Paste = 32
        Undo = 64
        Redo = 128
        Reserved = 256
        All = 2047
    End Enum

    Public Enum AutoFitStyle
        [None] = 0
        ResizeAllColumns = 1
        ExtendLastColumn = 2
    End Enum

    Public Enum ButtonDisplayStyle
        [Default] = 0
        Always = 1
        OnMouseEnter = 2
        OnCellActivate = 3
        OnRowActivate = 4
    End Enum

    Public Enum CellClickAction
        [Default] = 0
        [Edit] = 1
        RowSelect = 2
        CellSelect = 3
        EditAndSelectText = 4
        ActivateOnly = 5
    End Enum

    Public Enum CellDisplayStyle
        [Default] = 0
        FullEditorDisplay = 1
        FormattedText = 2
        PlainText = 3
    End Enum

    Public Enum ColumnAutoSizeMode
        [Default] = 0
        [None] = 1
        VisibleRows = 2
        SiblingRowsOnly = 3
        AllRowsInBand = 4
    End Enum

    Public Enum ColumnHeaderStyle
        [Default] = 0
        [None] = 1
        Nonclickable = 2
    End Enum

    Public Enum ColumnStyle
        [Default] = 0
        [Edit] = 1
        EditButton = 2
        CheckBox = 3
        TriStateCheckBox = 4
        DropDown = 5
        DropDownList = 6
        DropDownValidate = 7
        Button = 8
        DropDownCalendar = 9
        [Date] = 10
        DateTime = 11
        DateWithoutDropDown = 12
        Time = 13
        Color = 14
        Currency = 15
        [Double] = 16
        [Integer] = 17
        Image = 18
        Link = 19
        URL = 20
        FormattedText = 21
    End Enum

    Public Enum FilterComparisonStyle
        [Default] = 0
        CaseSensitive = 1
        LogicalOperators = 2
        [String] = 3
    End Enum

    Public Enum FilterComparisonType
        [Default] = 0
        CaseInsensitive = 1
        CaseSensitive = 2
    End Enum

    Public Enum FilterEvaluationTrigger
        [Default] = 0
        OnCellValueChange = 1
        OnEnterKey = 2
        OnLeaveCell = 3
        OnEnterKeyOrLeaveCell = 4
        OnEnterKeyOrLeaveRow = 5
    End Enum

    Public Enum FilterOperandStyle
        [Default] = 0
        [None] = 1
        Combo = 2
        [Edit] = 3
        DropDownList = 4
        FilterUIProvider = 5
        UseColumnEditor = 6
    End Enum

    Public Enum FilterOperatorDefaultValue
        [Default] = 0
        [Equals] = 1
        NotEquals = 2
        LessThan = 3
        LessThanOrEqualTo = 4
        GreaterThan = 5
        GreaterThanOrEqualTo = 6
        [Like] = 7
        Match = 8
        StartsWith = 9
        Contains = 10
        EndsWith = 11
        DoesNotContain = 12
    End Enum

    Public Enum FilterUIType
        [Default] = 0
        HeaderIcons = 1
        FilterRow = 2
    End Enum

    Public Enum FixedHeaderIndicator
        [Default] = 0
        [None] = 1
        Button = 2
        InSwapDropDown = 3
    End Enum

    Public Enum GroupByBoxStyle
        [Default] = 0
        Full = 1
        Compact = 2
    End Enum

    Public Enum GroupByRowExpansionStyle
        [Default] = 0
        Disabled = 1
        ExpansionIndicator = 2
        DoubleClick = 3
        ExpansionIndicatorAndDoubleClick = 4
    End Enum

    Public Enum GroupByRowInitialExpansionState
        [Default] = 0
        Collapsed = 1
        Expanded = 2
    End Enum

    Public Enum GroupBySummaryDisplayStyle
        [Default] = 0
        Text = 1
        SummaryCells = 2
        SummaryCellsAlwaysBelowDescription = 3
    End Enum

    Public Enum HeaderClickAction
        [Default] = 0
        [Select] = 1
        SortSingle = 2
        SortMulti = 3
        ExternalSortSingle = 4
        ExternalSortMulti = 5
    End Enum

    Public Enum HeaderPlacement
        [Default] = 0
        RepeatOnBreak = 1
        OncePerGroupedRowIsland = 2
        OncePerRowIsland = 3
        FixedOnTop = 4
    End Enum

    Public Enum LabelPosition
        [Default] = 0
        [None] = 1
        Top = 2
        Left = 3
        Bottom = 4
        Right = 5
        LabelOnly = 6
    End Enum

    Public Enum LoadStyle
        PreloadRows = 0
        LoadOnDemand = 1
    End Enum

    Public Enum PerformAutoSizeType
        [None] = 0
        VisibleRows = 1
        AllRowsInBand = 2
    End Enum

    <Flags()>
    Public Enum PropertyCategories
        All = 4095
        AppearanceCollection = 2
        Bands = 4
        ColScrollRegions = 8
        Groups = 16
        RowScrollRegions = 32
        Summaries = 64
        UnboundColumns = 128
        ValueLists = 256
        ColumnFilters = 512
        SortedColumns = 1024
        General = 2048
    End Enum

    Public Enum RefreshRow
        RefreshDisplay = 0
        FireInitializeRow = 1
        ReloadData = 2
    End Enum

    Public Enum RowConnectorStyle
        [Default] = 0
        [None] = 1
        Dotted = 2
        Dashed = 3
        Solid = 4
        Inset = 5
        Raised = 6
    End Enum

    Public Enum RowFilterAction
        [Default] = 0
        HideFilteredOutRows = 1
        DisableFilteredOutRows = 2
        AppearancesOnly = 3
    End Enum

    Public Enum RowFilterMode
        [Default] = 0
        SiblingRowsOnly = 1
        AllRowsInBand = 2
    End Enum

    Public Enum RowLayoutSizing
        [Default] = 0
        [None] = 1
        Horizontal = 2
        Vertical = 3
        Both = 4
        VerticalAndHorizontal = 5
    End Enum

    Public Enum RowLayoutStyle
        [None] = 0
        ColumnLayout = 1
        GroupLayout = 2
    End Enum

    Public Enum RowSizing
        [Default] = 0
        Fixed = 1
        Free = 2
        Sychronized = 3
        AutoFixed = 4
        AutoFree = 5
    End Enum

    Public Enum ScrollBounds
        ScrollToLastItem = 0
        ScrollToFill = 1
    End Enum

    Public Enum ScrollStyle
        [Default] = 0
        Immediate = 1
        Deferred = 2
    End Enum

    Public Enum SelectType
        [Default] = 0
        [None] = 1
        [Single] = 2
        Extended = 3
        SingleAutoDrag = 4
        ExtendedAutoDrag = 5
    End Enum

    Public Enum ShowExpansionIndicator
        [Default] = 0
        Always = 1
        Never = 2
        CheckOnExpand = 3
        CheckOnDisplay = 4
    End Enum

    Public Enum SortIndicator
        [None] = 0
        Ascending = 1
        Descending = 2
        Disabled = 3
    End Enum

    <Flags()>
    Public Enum SpecialRowSeparator
        [Default] = 0
        [None] = 0
        FilterRow = 2
        TemplateAddRow = 4
        FixedRows = 8
        SummaryRow = 16
        All = 127
    End Enum

    <Flags()>
    Public Enum SummaryDisplayAreas
        [Default] = 0
        [None] = 0
        Top = 2
        Bottom = 4
        InGroupByRows = 8
        GroupByRowsFooter = 16
        RootRowsFootersOnly = 32
        TopFixed = 64
        BottomFixed = 128
        HideDataRowFooters = 256
    End Enum

    Public Enum SummaryPosition
        UseSummaryPositionColumn = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum SummaryType
        Average = 0
        Count = 1
        Custom = 2
        Formula = 3
        Maximum = 4
        Minimum = 5
        Sum = 6
    End Enum

    Public Enum UltraGridAction
        NextRow = 0
        PrevRow = 1
        FirstRowInBand = 2
        LastRowInBand = 3
        FirstRowInGrid = 4
        LastRowInGrid = 5
        NextCell = 6
        PrevCell = 7
        EnterEditMode = 8
        ExitEditMode = 9
        DeleteRows = 10
        CommitRow = 11
        UndoCell = 12
        UndoRow = 13
        ToggleCheckbox = 14
    End Enum

    Public Enum UpdateMode
        OnRowChange = 0
        OnCellChange = 1
        OnUpdate = 2
        OnRowChangeOrLostFocus = 3
        OnCellChangeOrLostFocus = 4
    End Enum

    Public Enum ViewStyle
        SingleBand = 0
        MultiBand = 1
    End Enum

    Public Enum ViewStyleBand
        Vertical = 0
        Horizontal = 1
        OutlookGroupBy = 2
    End Enum

End Namespace
