'********************************************************************************
' Stand-in for clsTAXMF, the larger system's tax number master class (table TAXMF).
'********************************************************************************
Namespace clsTAXMF

    Public Class mclsTAXMF
        Inherits clsCommDB.mclsコード名称
        Public mstrTAXMF_Name As String

        ''' <summary>The name of code mintCD; False when not registered.</summary>
        Public Function fncTAXMF_Check() As Boolean
            Return fnc名称_get("TAXMF", mstrTAXMF_Name)
        End Function
    End Class

End Namespace
