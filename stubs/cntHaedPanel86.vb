'********************************************************************************
' Stand-in for cntHaedPanel86, the larger system's screen header for the 800-wide screens.
'********************************************************************************
Namespace cntHaedPanel86

    Public Class cntHeadPanel86
        Inherits cntHaedPanel.cntHeadPanel
    End Class

End Namespace
