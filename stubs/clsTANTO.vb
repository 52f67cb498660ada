'********************************************************************************
' Stand-in for clsTANTO, the larger system's staff master class (table TANTO).
'********************************************************************************
Imports Npgsql
Imports clsCommDB.modDB

Namespace clsTANTO

    Public Class mclsTANTO
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mstrTANTO_Name As String
        Public mintPassWord As Integer
        Public mintLevel As Integer

        ''' <summary>Name, password (0 = none) and level of staff mlngCD; False when not registered.</summary>
        Public Function fncTANTO_Check() As Boolean
            Dim objRow() As Object = fncFirstRow(mcnnMate, "SELECT NM, PASSWORD, LEVEL FROM TANTO WHERE KAISYA = @p0 AND CD = @p1", mintKAISYA, mlngCD)
            If objRow Is Nothing Then Return False
            mstrTANTO_Name = CStr(objRow(0))
            mintPassWord = CInt(objRow(1))
            mintLevel = CInt(objRow(2))
            Return True
        End Function
    End Class

End Namespace
