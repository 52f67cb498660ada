'********************************************************************************
' Stand-in for cntFkeyPanel86, the larger system's function-key bar for the 800-wide screens.
'********************************************************************************
Namespace cntFkeyPanel86

    Public Class cntFkeyPanel86
        Inherits cntFkeyPanel.cntFkeyPanel
    End Class

End Namespace
