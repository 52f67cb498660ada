'********************************************************************************
' Stand-in for clsSNAME, the larger system's other-names master class (table SNAME: main code,
' sub code, name and a value).
'********************************************************************************
Imports Npgsql
Imports clsCommDB.modDB

Namespace clsSNAME

    Public Class mclsSNAME

        Public Structure udtSNAME
            Public mintKAISYA As Integer
            Public mintMAIN As Integer
            Public mlngSUB As Long
            Public mdecVALUE1 As Decimal
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKaisya As Integer
        Public mintMain As Integer
        Public mlngSub As Long
        Public mstrSname_Name As String
        Public mudtSNAME(0) As udtSNAME

        ''' <summary>The name of mintMain/mlngSub; False when not registered.</summary>
        Public Function fncSname_Check() As Boolean
            Dim objRow() As Object = fncFirstRow(mcnnMate, "SELECT NM FROM SNAME WHERE KAISYA = @p0 AND MAIN = @p1 AND SUB = @p2", mintKaisya, mintMain, mlngSub)
            If objRow Is Nothing Then Return False
            mstrSname_Name = CStr(objRow(0))
            Return True
        End Function

        Public Sub subその他名_Clear_All()
            ReDim mudtSNAME(0)
        End Sub

        ''' <summary>Reads the row keyed by element 0 into element 0; False when there is none.</summary>
        Public Function fncその他名_get() As Boolean
            With mudtSNAME(0)
                Dim objRow() As Object = fncFirstRow(mcnnMate, "SELECT VALUE1 FROM SNAME WHERE KAISYA = @p0 AND MAIN = @p1 AND SUB = @p2", .mintKAISYA, .mintMAIN, .mlngSUB)
                If objRow Is Nothing Then Return False
                .mdecVALUE1 = CDec(objRow(0))
            End With
            Return True
        End Function
    End Class

End Namespace
