'********************************************************************************
' Stand-in for clsBUMON, the larger system's department master class (table BUMON).
'********************************************************************************
Imports System.Reflection
Imports Npgsql
Imports clsCommDB.modDB

Namespace clsBUMON

    Public Class mclsBUMON

        ''' <summary>One department; each field is the column of BUMON named by the field without its prefix.</summary>
        Public Structure udtBUMON
            Public mintKAISYA As Integer
            Public mintCD As Integer
            Public mstrNM As String
            Public mstrKANA As String
            Public mintGRUP As Integer
            Public mintBKUBN1 As Integer
            Public mintBKUBN2 As Integer
            Public mintZKUBN As Integer
            Public mintMKUBN As Integer
            Public mdecGENKARITU As Decimal
            Public mintIKUBN As Integer
            Public mintSYOKA As Integer
            Public mintISIIRE As Integer
            Public mintKRRKI As Integer
            Public mintKYKF As Integer
            Public mintPBAISU As Integer
            Public mintURITAX As Integer
            Public mintSIRTAX As Integer
            Public mintTAXNO As Integer
            Public mintTAXNO2 As Integer
            Public mintTAXNO_D As Integer
            Public mDECNBRITU As Decimal
            Public mintNBSDATE As Integer
            Public mintNBEDATE As Integer
            Public mintNKUBN1 As Integer
            Public mintNKUBN2 As Integer
            Public mintZONE As Integer
            Public mintMENKUBN As Integer
            Public mintTNMTNO As Integer
            Public mstrPGMID As String
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mudtBUMON(0) As udtBUMON
        Public mlngTANTO As Long
        Public mbln有効(50) As Boolean

        Private Shared ReadOnly mFields() As FieldInfo = GetType(udtBUMON).GetFields()

        Private Shared Function fncColumn(ByVal objField As FieldInfo) As String
            Return objField.Name.Substring(4)
        End Function

        ''' <summary>Reads the department keyed by element 0 into element 0; False when there is none.</summary>
        Public Function fnc部門_get() As Boolean
            Dim strCols As String = String.Join(", ", Array.ConvertAll(mFields, AddressOf fncColumn))
            Dim objRow() As Object = fncFirstRow(mcnnMate, "SELECT " & strCols & " FROM BUMON WHERE KAISYA = @p0 AND CD = @p1",
                                                 mudtBUMON(0).mintKAISYA, mudtBUMON(0).mintCD)
            If objRow Is Nothing Then Return False
            Dim objBUMON As ValueType = mudtBUMON(0)
            For intI As Integer = 0 To mFields.Length - 1
                mFields(intI).SetValue(objBUMON, Convert.ChangeType(objRow(intI), mFields(intI).FieldType))
            Next
            mudtBUMON(0) = CType(objBUMON, udtBUMON)
            Return True
        End Function

        Public Sub sub部門_Clear_All()
            ReDim mudtBUMON(0)
        End Sub

        ''' <summary>1 inserts element 0, 2 updates its row, 3 deletes it, with the stamps, in one transaction.</summary>
        Public Function fncCreateTransa(ByVal intMode As Integer, ByVal strX As String) As Boolean
            Dim strSQL As String
            Dim values As New List(Of Object)
            For Each objField As FieldInfo In mFields
                values.Add(If(objField.GetValue(mudtBUMON(0)), ""))
            Next
            mobjcommDB.pfcGetSysdate()
            values.AddRange(New Object() {mlngTANTO, mobjcommDB.mintSYSDATE, mobjcommDB.mintSYSDATE_Time})
            Dim strStamps() As String = {"TANTO", "UPDDATE", "UPDTIME"}
            Dim strCols As New List(Of String)(Array.ConvertAll(mFields, AddressOf fncColumn))
            strCols.AddRange(strStamps)
            Select Case intMode
                Case 1
                    strSQL = "INSERT INTO BUMON (" & String.Join(", ", strCols) & ") VALUES (" &
                             String.Join(", ", Enumerable.Range(0, strCols.Count).Select(Function(i) "@p" & i)) & ")"
                Case 2
                    strSQL = "UPDATE BUMON SET " &
                             String.Join(", ", Enumerable.Range(2, strCols.Count - 2).Select(Function(i) strCols(i) & " = @p" & i)) &
                             " WHERE KAISYA = @p0 AND CD = @p1"
                Case 3
                    strSQL = "DELETE FROM BUMON WHERE KAISYA = @p0 AND CD = @p1"
                    values.RemoveRange(2, values.Count - 2)
                Case Else
                    Return False
            End Select
            Try
                Using objTran As NpgsqlTransaction = mcnnMate.BeginTransaction()
                    If fncCommand(mcnnMate, strSQL, values.ToArray()).ExecuteNonQuery() <> 1 Then
                        objTran.Rollback()
                        Return False
                    End If
                    objTran.Commit()
                End Using
            Catch ex As NpgsqlException
                Return False
            End Try
            Return True
        End Function

    End Class

End Namespace
