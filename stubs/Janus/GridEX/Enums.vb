' Stand-in for the enumerations of the Janus grid suite (Janus.Windows.GridEX) and for
' Janus.Windows.Common.Layouts.JanusLayoutReference: only the names the program uses.
Namespace Janus.Windows.GridEX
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
    Public Enum ButtonAppearance
        Regular
    End Enum
    Public Enum HideSelection
        Highlight
        HighlightInactive
    End Enum
    Public Enum IncrementalSearchMode
        None
        FirstCharacter
        AllCharacters
    End Enum
    Public Enum GridEXOwnerDrawnArea
        None
        HeaderArea
    End Enum
    Public Enum SelectionMode
        SingleSelection
        MultipleSelection
    End Enum
    Public Enum FitColumnsMode
        NoFit
        SizingColumns
    End Enum
    Public Enum FocusStyle
        None
        Solid
    End Enum
    Public Enum GridLineStyle
        Solid
    End Enum
    Public Enum GroupMode
        Expanded
        Collapsed
    End Enum
    Public Enum GroupTotals
        Never
        Always
        ExpandedGroupOnly
    End Enum
    Public Enum GridLines
        None = 0
        Horizontal = 1
        Vertical = 2
        Both = 3
    End Enum
    Public Enum CellSelectionMode
        Cell
        Row
    End Enum
    Public Enum CellToolTip
        None
        Document
    End Enum
    Public Enum NewRowPosition
        BottomRow
    End Enum
    Public Enum ScrollBars
        Vertical
    End Enum
    <Flags()> Public Enum ThemedArea
        None = 0
    End Enum
    Public Enum View
        TableView
        CardView
    End Enum
    Public Enum WashMode
        UseWashColor
        DontWash
    End Enum
    Public Enum ImageVerticalAlignment
        Near = 0
        Center = 1
    End Enum
    Public Enum BorderStyle
        None
        Flat
    End Enum
    Public Enum ComboThemedArea
        None
    End Enum
    Public Enum UpDownStyle
        [On]
    End Enum
    Public Enum RowType
        Record = 0
        NewRecord = 1
        GroupHeader = 2
    End Enum
    ' Record, row and group areas carry the values 9, 6, 7, 16 and 3 that the views test.
    Public Enum GridArea
        Table = 0
        ColumnHeader = 1
        CardCaption = 3
        Row = 6
        RecordHeader = 6
        RowDragMark = 6
        GroupRow = 7
        Group = 7
        GroupHeader = 7
        GroupCaption = 7
        GroupExpanded = 7
        GroupCollapsed = 7
        Cell = 9
        Cells = 9
        Records = 9
        Card = 16
        TotalRow = 20
        Totals = 20
        GroupTotals = 21
        RecordNavigator = 22
    End Enum
    Public Enum AggregateFunction
        None
        Sum
        Count
    End Enum
    Public Enum EditType
        TextBox
        NoEdit
        CalendarCombo
        MultiColumnCombo
        MultiColumnDropDown
        DropDownList
        CheckBox
    End Enum
    Public Enum ColumnCompareTarget
        Value
        Text
    End Enum
    Public Enum GroupInterval
        [Default]
        Value
        Text
        Month
        Alphabetical
    End Enum
    Public Enum SortOrder
        Ascending
        Descending
    End Enum
    Public Enum ConditionOperator
        Equal
        NotEqual
    End Enum
    Public Enum CellLayoutMode
        Standard
        UseColumnSets
    End Enum
End Namespace

Namespace Janus.Windows.Common.Layouts
    ' A named bitmap a layout may refer to; the stand-in keeps it only.
    Public Class JanusLayoutReference
        Public Sub New(ByVal path As String, ByVal value As Object)
            Me.Path = path : Me.Value = value
        End Sub
        Public Property Path As String
        Public Property Value As Object
    End Class
End Namespace
