' Stand-in for the enumerations of Infragistics.Win.UltraWinGrid (only the values the program uses,
' plus a Default where the grid needs to tell "not set" apart).
Namespace Infragistics.Win.UltraWinGrid

    Public Enum Activation
        AllowEdit = 0
        NoEdit = 1
        ActivateOnly = 2
        Disabled = 3
    End Enum

    Public Enum AllowAddNew
        [Default] = 0
        No = 1
        TemplateOnBottom = 2
        FixedAddRowOnTop = 3
    End Enum

    Public Enum AllowColMoving
        [Default] = 0
        NotAllowed = 1
        WithinBand = 2
    End Enum

    Public Enum AllowColSizing
        [Default] = 0
        None = 1
        Free = 2
    End Enum

    Public Enum AllowRowSummaries
        [Default] = 0
        [False] = 1
        [True] = 2
    End Enum

    Public Enum AutoFitStyle
        None = 0
        ResizeAllColumns = 1
        ExtendLastColumn = 2
    End Enum

    Public Enum CellClickAction
        [Default] = 0
        Edit = 1
        EditAndSelectText = 2
        RowSelect = 3
        CellSelect = 4
    End Enum

    Public Enum ChildRow
        First = 0
        Last = 1
    End Enum

    Public Enum ColumnChooserStyle
        [Default] = 0
        ColumnChooserList = 1
    End Enum

    Public Enum ColumnStyle
        [Default] = 0
        CheckBox = 1
        EditButton = 2
    End Enum

    Public Enum ExcludeFromColumnChooser
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum FilterComparisionOperator
        Equals = 0
        NotEquals = 1
        [Like] = 2
    End Enum

    Public Enum FixedRowIndicator
        [Default] = 0
        None = 1
    End Enum

    Public Enum FixedRowSortOrder
        [Default] = 0
        Sorted = 1
    End Enum

    Public Enum FixedRowStyle
        [Default] = 0
        Top = 1
    End Enum

    Public Enum GridEventIds
        InitializeLayout
        AfterRowActivate
        BeforeRowDeactivate
        BeforeCellDeactivate
        BeforeRowInsert
        AfterRowInsert
        BeforeRowUpdate
        AfterRowUpdate
        AfterCellUpdate
        BeforeRowsDeleted
        AfterRowsDeleted
        CellDataError
        [Error]
        DoubleClickRow
        ClickCellButton
        AfterSortChange
    End Enum

    Public Enum HeaderClickAction
        [Default] = 0
        [Select] = 1
        SortSingle = 2
        SortMulti = 3
    End Enum

    Public Enum MultipleBandSupport
        [Default] = 0
        Standard = 1
    End Enum

    Public Enum RowSelectorHeaderStyle
        [Default] = 0
        ColumnChooserButton = 1
    End Enum

    Public Enum RowSizing
        [Default] = 0
        AutoFree = 1
    End Enum

    Public Enum ScrollBounds
        ScrollToLastItem = 0
        ScrollToFill = 1
    End Enum

    Public Enum ScrollStyle
        [Default] = 0
        Immediate = 1
    End Enum

    Public Enum SelectType
        [Default] = 0
        None = 1
        [Single] = 2
        Extended = 3
    End Enum

    Public Enum SortIndicator
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum SpecialRowSeparator
        [Default] = 0
        FixedRows = 1
    End Enum

    Public Enum SummaryType
        Sum = 0
    End Enum

    Public Enum TipStyle
        [Default] = 0
        Show = 1
        Hide = 2
    End Enum

    Public Enum UltraComboAction
        Dropdown = 0
        FirstRowInTheList = 1
    End Enum

    Public Enum UltraComboStyle
        [Default] = 0
        DropDown = 1
        DropDownList = 2
    End Enum

    Public Enum UltraGridAction
        ExitEditMode
        EnterEditMode
        CommitRow
        AboveCell
        PrevCell
        PrevCellByTab
        NextCellByTab
        SelectPrevRowInAll
        SelectNextRowInAll
    End Enum

    <Flags()> Public Enum UltraGridState
        None = 0
        Row = 1
        Cell = 2
        InEdit = 4
        AddRow = 8
    End Enum

    <Flags()> Public Enum GridSpecialKeys
        None = 0
        Shift = 1
        Ctrl = 2
        Alt = 4
    End Enum

    Public Enum UpdateMode
        OnRowChangeOrLostFocus = 0
        OnCellChangeOrLostFocus = 1
        OnUpdate = 2
    End Enum

    Public Enum ViewStyleBand
        [Default] = 0
        OutlookGroupBy = 1
    End Enum

    Public Enum VisibleRelation
        First = 0
        Last = 1
    End Enum

End Namespace
