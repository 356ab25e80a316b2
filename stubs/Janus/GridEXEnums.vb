' Stand-in for the enumerations of the Janus GridEX control suite (namespace Janus.Windows.GridEX),
' holding the values the application's designers and code name.
Namespace Janus.Windows.GridEX

    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum TriState
        Empty
        [True]
        [False]
    End Enum

    Public Enum TextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum ComboStyle
        Combo
        DropDownList
    End Enum

    Public Enum NumericEditValueType
        [Integer]
        [Decimal]
        [Double]
    End Enum

    Public Enum ConditionOperator
        Equal
        NotEqual
    End Enum

    Public Enum GridEXBuiltInText
        GroupByBoxInfo
    End Enum

    Public Enum RowType
        Record
        GroupHeader
    End Enum

    Public Enum HideSelection
        Highlight
        HighlightInactive
    End Enum

    Public Enum VisualStyle
        Standard
        Office2003
    End Enum

    Public Enum ButtonAppearance
        Regular
        Flat
    End Enum

    Public Enum GroupMode
        [Default]
        Collapsed
        Expanded
    End Enum

End Namespace
