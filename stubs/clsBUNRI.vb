'********************************************************************************
' Stand-in for clsBUNRI, the larger system's classification master class (table BUNRI).
'********************************************************************************
Namespace clsBUNRI

    Public Class mclsBUNRI
        Inherits clsCommDB.mclsコード名称
        Public mstrBUNRI_Name As String

        ''' <summary>The name of code mintCD; False when not registered.</summary>
        Public Function fncBUNRI_Check() As Boolean
            Return fnc名称_get("BUNRI", mstrBUNRI_Name)
        End Function
    End Class

End Namespace
