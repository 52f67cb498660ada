''' <summary>The master classes on the test database.</summary>
Public Class MasterTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own instance, so the constructor opens a connection per test and Dispose
    ''' closes it.
    ''' </summary>
    Private ReadOnly mobjCommDB As clsCommDB.mclsCommDB = fncSettings()
    Private ReadOnly mobjBumon As New clsBUMON.mclsBUMON

    Public Sub New()
        mobjCommDB.pfcDBOpen()
        mobjBumon.mcnnMate = mobjCommDB.mcnnMate
        mobjBumon.mobjcommDB = mobjCommDB
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjCommDB.mcnnMate.Close()
    End Sub

    Private Function fncGet(ByVal intCD As Integer) As Boolean
        ' The record is cleared first so fields from an earlier read cannot leak into a
        ' comparison. Only company and code are set as the key.
        mobjBumon.sub部門_Clear_All()
        mobjBumon.mudtBUMON(0).mintKAISYA = 1
        mobjBumon.mudtBUMON(0).mintCD = intCD
        Return mobjBumon.fnc部門_get()
    End Function

    <Fact>
    Public Sub Bumon_IsReadWithEveryField()
        Assert.True(fncGet(20))
        ' Assert.Equal compares the structure field by field. Any field not set here must
        ' therefore read back at its default value.
        Dim udtExpected As New clsBUMON.mclsBUMON.udtBUMON With {
            .mintKAISYA = 1, .mintCD = 20, .mstrNM = "婦人衣料", .mstrKANA = "ﾌｼﾞﾝｲﾘｮｳ", .mintGRUP = 2, .mdecGENKARITU = 55.5D,
            .mintIKUBN = 1, .mintISIIRE = 2, .mintPBAISU = 2, .mintURITAX = 1, .mintSIRTAX = 1, .mintTAXNO = 1, .mintTAXNO2 = 1,
            .mintTAXNO_D = 1, .mDECNBRITU = 10D, .mintNBSDATE = 20260101, .mintNBEDATE = 20261231, .mintZONE = 2, .mintMENKUBN = 1,
            .mintTNMTNO = 1, .mstrPGMID = "MT1205"}
        Assert.Equal(udtExpected, mobjBumon.mudtBUMON(0))
        ' Code 9999 is absent, so the read returns False.
        Assert.False(fncGet(9999))
    End Sub

    <Fact>
    Public Sub Bumon_IsInsertedUpdatedAndDeletedWithTheStamps()
        ' Department 10 is copied to 801 with TNMTNO 7 and staff 2, and mode 1 inserts it.
        Assert.True(fncGet(10))
        mobjBumon.mudtBUMON(0).mintCD = 801
        mobjBumon.mudtBUMON(0).mintTNMTNO = 7
        mobjBumon.mlngTANTO = 2
        Assert.True(mobjBumon.fncCreateTransa(1, ""))
        mobjCommDB.pfcGetSysdate()
        ' TANTO comes from mlngTANTO rather than from the record. UPDDATE equals the mintSYSDATE
        ' given by pfcGetSysdate.
        Assert.Equal(New Object() {"生鮮食品", 2L, 7, "MT1205", mobjCommDB.mintSYSDATE},
                     clsCommDB.fncFirstRow(mobjCommDB.mcnnMate, "SELECT NM, TANTO, TNMTNO, PGMID, UPDDATE FROM BUMON WHERE KAISYA = 1 AND CD = 801"))

        mobjBumon.mudtBUMON(0).mstrNM = "変更後"
        mobjBumon.mlngTANTO = 1
        ' Mode 2 updates the same key, and TANTO follows the new mlngTANTO of 1.
        Assert.True(mobjBumon.fncCreateTransa(2, ""))
        Assert.Equal(New Object() {"変更後", 1L},
                     clsCommDB.fncFirstRow(mobjCommDB.mcnnMate, "SELECT NM, TANTO FROM BUMON WHERE KAISYA = 1 AND CD = 801"))

        ' Mode 3 deletes the row, so reading 801 then fails.
        Assert.True(mobjBumon.fncCreateTransa(3, ""))
        Assert.False(fncGet(801))
    End Sub

    <Fact>
    Public Sub Bumon_RefusedWritesGiveFalseAndWriteNothing()
        Assert.True(fncGet(10))
        mobjBumon.mudtBUMON(0).mstrNM = "重複"
        ' Inserting the existing code 10 again returns False, and the stored name stays 生鮮食品.
        Assert.False(mobjBumon.fncCreateTransa(1, ""))
        Assert.True(fncGet(10))
        Assert.Equal("生鮮食品", mobjBumon.mudtBUMON(0).mstrNM)

        mobjBumon.mudtBUMON(0).mintCD = 9998
        ' An update and a delete of the missing 9998 both return False and create no row. The
        ' connection stays open for later calls.
        Assert.False(mobjBumon.fncCreateTransa(2, ""))
        Assert.False(mobjBumon.fncCreateTransa(3, ""))
        Assert.False(fncGet(9998))
        Assert.Equal(ConnectionState.Open, mobjCommDB.mcnnMate.State)
    End Sub

    <Fact>
    Public Sub Tanto_GivesNamePasswordAndLevel()
        ' Staff 2 reads back a name, an integer password of 1234 and level 5. The unknown staff 99
        ' gives False.
        Dim objTanto As New clsTANTO.mclsTANTO With {.mcnnMate = mobjCommDB.mcnnMate, .mintKAISYA = 1, .mlngCD = 2}
        Assert.True(objTanto.fncTANTO_Check())
        Assert.Equal("佐藤 花子", objTanto.mstrTANTO_Name)
        Assert.Equal(1234, objTanto.mintPassWord)
        Assert.Equal(5, objTanto.mintLevel)
        objTanto.mlngCD = 99
        Assert.False(objTanto.fncTANTO_Check())
    End Sub

    <Fact>
    Public Sub NameLookups_FindRegisteredCodesOnly()
        ' Each look-up returns the name for its key. SNAME main 28 sub 2 is the same point label
        ' the screen shows.
        Dim objBunri As New clsBUNRI.mclsBUNRI With {.mcnnMate = mobjCommDB.mcnnMate, .mintKAISYA = 1, .mintCD = 3}
        Assert.True(objBunri.fncBUNRI_Check())
        Assert.Equal("住居", objBunri.mstrBUNRI_Name)
        Dim objSiire As New clsSIIRE.mclsSIIRE With {.mcnnMate = mobjCommDB.mcnnMate, .mintKAISYA = 1, .mintCD = 2}
        Assert.True(objSiire.fncSIIRE_Check())
        Assert.Equal("大阪物産", objSiire.mstrSIIRE_Name)
        Dim objTaxmf As New clsTAXMF.mclsTAXMF With {.mcnnMate = mobjCommDB.mcnnMate, .mintKAISYA = 1, .mintCD = 3}
        Assert.True(objTaxmf.fncTAXMF_Check())
        Assert.Equal("非課税", objTaxmf.mstrTAXMF_Name)
        Dim objSName As New clsSNAME.mclsSNAME With {.mcnnMate = mobjCommDB.mcnnMate, .mintKaisya = 1, .mintMain = 28, .mlngSub = 2}
        Assert.True(objSName.fncSname_Check())
        Assert.Equal("ポイント2倍", objSName.mstrSname_Name)

        ' One key part is changed in each look-up, and every resulting key then has no row.
        objBunri.mintCD = 9
        objSiire.mintKAISYA = 2
        objTaxmf.mintCD = 0
        objSName.mintMain = 60
        objSName.mlngSub = 9
        Assert.False(objBunri.fncBUNRI_Check())
        Assert.False(objSiire.fncSIIRE_Check())
        Assert.False(objTaxmf.fncTAXMF_Check())
        Assert.False(objSName.fncSname_Check())
    End Sub

    <Fact>
    Public Sub OtherName_Value1IsRead()
        Dim objSName As New clsSNAME.mclsSNAME With {.mcnnMate = mobjCommDB.mcnnMate}
        ' The その他名 record is cleared before its key of company, main and sub is set. Key 1/999/319
        ' gives VALUE1 = 1, and sub 1 is absent.
        objSName.subその他名_Clear_All()
        objSName.mudtSNAME(0).mintKAISYA = 1
        objSName.mudtSNAME(0).mintMAIN = 999
        objSName.mudtSNAME(0).mlngSUB = 319
        Assert.True(objSName.fncその他名_get())
        Assert.Equal(1D, objSName.mudtSNAME(0).mdecVALUE1)
        objSName.mudtSNAME(0).mlngSUB = 1
        Assert.False(objSName.fncその他名_get())
    End Sub

End Class
