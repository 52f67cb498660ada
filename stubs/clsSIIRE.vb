'********************************************************************************
' Stand-in for clsSIIRE, the larger system's supplier master class (table SIIRE).
'********************************************************************************
Namespace clsSIIRE

    Public Class mclsSIIRE
        Inherits clsCommDB.mclsコード名称
        Public mstrSIIRE_Name As String

        ''' <summary>The name of code mintCD; False when not registered.</summary>
        Public Function fncSIIRE_Check() As Boolean
            Return fnc名称_get("SIIRE", mstrSIIRE_Name)
        End Function
    End Class

End Namespace
