' Stand-in for the shared look settings of the Janus UI library (namespaces Janus.Windows.UI and
' Janus.Windows.UI.Dock), which no package source here serves: only the enums the program's controls are given.
Namespace Global.Janus.Windows.UI

    Public Enum VisualStyle
        Standard = 0
        Office2003 = 1
        OfficeXP = 2
        Office2007 = 3
        VS2005 = 4
        Office2010 = 5
        TwoPhase = 6
        VisualStudio2005 = 7
    End Enum

End Namespace

Namespace Global.Janus.Windows.UI.Dock

    Public Enum PanelVisualStyle
        Standard = 0
        Office2003 = 1
        Office2007 = 2
    End Enum

End Namespace
