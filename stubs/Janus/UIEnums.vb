' Stand-in for the shared enumerations of the Janus WinForms UI suite (namespace Janus.Windows.UI),
' with the values the application's designers and code name.
Namespace Janus.Windows.UI

    ' A three-state flag: Default takes the value from the owner (the command registered with the
    ' command manager, the panel manager's default settings).
    Public Enum InheritableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum VisualStyle
        Standard = 0
        Office2003 = 1
    End Enum

    Public Enum BorderStyle
        None = 0
        FixedSingle = 1
    End Enum

End Namespace
