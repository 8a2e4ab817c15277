' Replacement for the enumerations of the Janus GridEX grid (Janus.Windows.GridEX): only the values the program uses.

Public Enum InheritableBoolean
    [Default] = -1
    [False] = 0
    [True] = 1
End Enum

Public Enum TriState
    [Default] = -1
    [False] = 0
    [True] = 1
End Enum

Public Enum RowType
    Record = 0
    GroupHeader = 1
End Enum

Public Enum SortOrder
    None = 0
    Ascending = 1
    Descending = -1
End Enum

Public Enum SelectionMode
    None = 0
    SingleSelection = 1
    MultipleSelection = 2
End Enum

Public Enum ConditionOperator
    Equal = 0
    BeginsWith = 8
End Enum

Public Enum ColumnType
    Text = 0
    CheckBox = 1
    Image = 2
End Enum

Public Enum EditType
    [Default] = 0
    NoEdit = 1
    TextBox = 2
End Enum

Public Enum TextAlignment
    Near = 0
    Center = 1
    Far = 2
End Enum

Public Enum GridEXBuiltInText
    Grouping = 0
    GroupByBoxInfoText = 1
End Enum

Public Enum FitColumnsMode
    NoFit = 0
    Zooming = 1
    SizingColumns = 2
End Enum

Public Enum BackgroundGradientMode
    None = 0
    Horizontal = 1
    Vertical = 2
End Enum

Public Enum BackgroundImageDrawMode
    Center = 0
    Tile = 1
    Stretch = 2
End Enum

Public Enum ImageHorizontalAlignment
    Near = 0
    Center = 1
End Enum

Public Enum ImageVerticalAlignment
    Near = 0
    Center = 1
End Enum

Public Enum BorderStyle
    None = 0
    Flat = 1
    FixedSingle = 2
End Enum

Public Enum Appearance
    Flat = 0
    Raised = 1
End Enum

Public Enum ButtonAppearance
    [Default] = 0
    Regular = 1
End Enum

Public Enum FocusStyle
    None = 0
    Solid = 1
    Dotted = 2
End Enum

Public Enum GridLineStyle
    Solid = 0
    Dotted = 1
End Enum

Public Enum HideSelection
    HighlightInactive = 0
End Enum

Public Enum CellSelectionMode
    OneCell = 0
    CurrentColumn = 1
End Enum

Public Enum FilterMode
    None = 0
    Automatic = 1
End Enum

Public Enum GroupRowVisualStyle
    OutlookDefaultPlus = 0
End Enum

Public Enum UpdateMode
    CellUpdate = 0
    WhenDataSourceRequired = 1
End Enum

Public Enum NewRowPosition
    BottomRow = 0
End Enum

Public Enum TabKeyBehavior
    ControlNavigation = 0
    ExitControl = 1
End Enum

Public Enum EnterKeyBehavior
    None = 0
    NextCell = 1
    MoveToNextCell = 2
    MoveBelowCell = 3
    MoveToNextColumnOrNewRow = 4
    TabToNextControl = 5
    ControlEnter = 6
End Enum

<Flags()> Public Enum ThemedArea
    None = 0
    Headers = 1
    ColumnHeaders = 1
    GroupByBox = 2
    FilterBar = 4
    ControlBorder = 8
    BorderControl = 8
    Borders = 8
    RecordNavigator = 16
    Headings = 32
    HeaderRows = 32
    RowHeaders = 64
    CheckBoxes = 128
    ToolbarLayoutButton = 256
    InvalidCell = 512
    NewRecordRow = 1024
    FilterRowButton = 2048
End Enum
