Imports Npgsql

''' <summary>The password prompt, the master look-up and the department list.</summary>
Public Class DialogTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own open connection to the test database, closed in Dispose.
    ''' </summary>
    Private ReadOnly mcnn As NpgsqlConnection = fncConnection()

    Public Sub New()
        ' Clears the answers, messages and error left by an earlier test, and restarts the
        ' 20-second no-answer clock.
        subReset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mcnn.Close()
    End Sub

    ''' <summary>The codes of a table for company 1, in code order, narrowed by strWhere.</summary>
    Private Function fncCodes(ByVal strTable As String, Optional ByVal strWhere As String = "") As String()
        ' Builds the expected codes with its own query, independent of the dialog, in the same
        ' code order the dialog uses.
        Return clsCommDB.fncTable(mcnn, "SELECT CD FROM " & strTable & " WHERE KAISYA = 1" & strWhere & " ORDER BY CD").
            Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
    End Function

    Private Function fncListed(ByVal objForm As Form) As String()
        ' Single fails the test unless the form holds exactly one list.
        Return objForm.Controls.OfType(Of ListView).Single().Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub PassWord_StoresTheNumberTyped_AndStartsEmptyEachTime()
        Dim objPassWord As New cls共通.mFrmPassWord
        ' Answers are queued before ShowDialog because ShowDialog blocks. The helper's timer runs
        ' the scenario once the dialog shows.
        subAnswerForm(Of cls共通.mFrmPassWord)(Sub(f)
                                                  subType("1234")
                                                  subKey(Keys.Enter)
                                              End Sub)
        objPassWord.ShowDialog()
        Assert.Equal(1234, objPassWord.mintPassWord)

        subAnswerForm(Of cls共通.mFrmPassWord)(Sub(f)
                                                  ' The same form object opens a second time, and its
                                                  ' box must start empty rather than keep 1234.
                                                  Assert.Equal("", fncFocused().Text)
                                                  subKey(Keys.Escape)
                                              End Sub)
        objPassWord.ShowDialog()
        subCheck()
        ' Escape leaves -1 as the stored number.
        Assert.Equal(-1, objPassWord.mintPassWord)
    End Sub

    <Theory>
    <InlineData(5, "BUMON")>
    <InlineData(6, "BUNRI")>
    <InlineData(8, "SIIRE")>
    <InlineData(14, "TANTO")>
    <InlineData(25, "TAXMF")>
    Public Sub MasterGet_ListsTheMaster_AndPicksCodeAndName(ByVal intMaster As Integer, ByVal strTable As String)
        ' The dialog is handed the tests' connection, so it lists the rows of the test database.
        Dim objGet As New frmMASTER_GET.mfrmMASTER_GET With {.mcnnMate = mcnn, .mintInMaster = intMaster, .mintInKaisya = 1}
        Dim strListed() As String = Nothing
        subAnswerForm(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(f)
                                                           strListed = fncListed(f)
                                                           ' Picking the last row shows the choice follows the
                                                           ' selection, not just the first row that is selected
                                                           ' on load.
                                                           subPick(f, strListed.Last())
                                                       End Sub)
        objGet.ShowDialog()
        ' subCheck rethrows any failure caught inside the scenario before the results are
        ' compared.
        subCheck()
        Assert.Equal(fncCodes(strTable), strListed)
        Assert.True(objGet.mblnOutFlag)
        Assert.Equal(CLng(strListed.Last()), objGet.mlngOutCD)
        Assert.Equal(fncScalar("SELECT NM FROM " & strTable & " WHERE KAISYA = 1 AND CD = @p0", objGet.mlngOutCD), objGet.mstrOutNM)
    End Sub

    <Fact>
    Public Sub MasterGet_Condition1NarrowsTheDepartments_AndEscReturnsNothing()
        ' For master 5, condition 1 narrows the GRUP column. It starts at 0..9999, which lets
        ' every group through.
        Dim objGet As New frmMASTER_GET.mfrmMASTER_GET With {.mcnnMate = mcnn, .mintInMaster = 5, .mintInKaisya = 1,
            .mblnInCond1_Flag = True, .mstrInCond1_Name = "分類:", .mlngInCond1_From = 0, .mlngInCond1_To = 9999}
        Dim strListed() As String = Nothing
        subAnswerForm(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(f)
                                                           ' The only panel is condition 1's row. Its last text
                                                           ' box is the To box, added after From.
                                                           Dim txtTo As TextBox = f.Controls.OfType(Of Panel).Single().Controls.OfType(Of TextBox).Last()
                                                           txtTo.Focus()
                                                           txtTo.SelectAll()
                                                           subType("1")
                                                           ' Enter pressed in a box, not in the list, lists
                                                           ' again instead of picking, so the range becomes
                                                           ' 0..1.
                                                           subKey(Keys.Enter)
                                                           strListed = fncListed(f)
                                                           ' Escape closes without a pick, so mblnOutFlag stays
                                                           ' False.
                                                           subKey(Keys.Escape)
                                                       End Sub)
        objGet.ShowDialog()
        subCheck()
        ' The expected codes come from GRUP <= 1, with department 10 inside that range and 20
        ' outside it.
        Assert.Equal(fncCodes("BUMON", " AND GRUP <= 1"), strListed)
        Assert.Contains("10", strListed)
        Assert.DoesNotContain("20", strListed)
        Assert.False(objGet.mblnOutFlag)
    End Sub

    Private Function fncBumonOut(ByVal intMode As Integer) As frmBUMON_Out.mFrmBUMON_OUT
        ' Only mode 0 sets mbln選択. Condition 1 is fixed at 1..1, so only group 1 is listed.
        Dim objOut As New frmBUMON_Out.mFrmBUMON_OUT With {.mcnnMate = mcnn, .mintInMode = intMode, .mintInMaster = 5, .mintInKaisya = 1,
            .mblnInCond1_Flag = True, .mstrInCond1_Name = "分類:", .mlngInCond1_From = 1, .mlngInCond1_To = 1, .mbln選択 = (intMode = 0)}
        ' Every one of the flags 1 to 50 in mblnIn有効 is set.
        For intI As Integer = 1 To 50
            objOut.mblnIn有効(intI) = True
        Next
        Return objOut
    End Function

    <Fact>
    Public Sub BumonOut_PicksACode()
        Dim objOut As frmBUMON_Out.mFrmBUMON_OUT = fncBumonOut(0)
        subAnswerForm(Of frmBUMON_Out.mFrmBUMON_OUT)(Sub(f) subPick(f, "10"))
        objOut.ShowDialog()
        subCheck()
        Assert.True(objOut.mblnOutFlag)
        Assert.Equal(10L, objOut.mlngOutCD)
    End Sub

    <Fact>
    Public Sub BumonOut_WritesTheListedDepartmentsToCsv_AndRefusesAnEmptyPath()
        Dim strPath As String = IO.Path.Combine(gstrBin, "bumon.csv")
        ' Deleting the file first means its presence afterwards proves this run wrote it.
        IO.File.Delete(strPath)
        Dim objOut As frmBUMON_Out.mFrmBUMON_OUT = fncBumonOut(1)
        subAnswerForm(Of frmBUMON_Out.mFrmBUMON_OUT)(Sub(f)
                                                         ' F12 with the path box still empty is refused with
                                                         ' a message, and no file appears.
                                                         subKey(Keys.F12)
                                                         Assert.False(IO.File.Exists(strPath))
                                                         ' The path box is the single text box on the
                                                         ' bottom-docked panel.
                                                         f.Controls.OfType(Of Panel).Single(Function(p) p.Dock = DockStyle.Bottom).Controls.OfType(Of TextBox).Single().Focus()
                                                         subType(strPath)
                                                         subKey(Keys.F12)
                                                         subKey(Keys.Escape)
                                                     End Sub)
        ' These two answers are queued after the form's answer. That answer is taken off the list
        ' while it runs, so the empty-path warning and the count message meet them in turn.
        subAnswerMsg("OK")
        subAnswerMsg("OK")
        objOut.ShowDialog()
        subCheck()

        Dim strLines() As String = IO.File.ReadAllLines(strPath, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Dim tblExpected As DataTable = clsCommDB.fncTable(mcnn, "SELECT CD, NM, KANA, GRUP, BKUBN1, BKUBN2, ZKUBN, MKUBN, GENKARITU, IKUBN, SYOKA, " &
            "ISIIRE, KRRKI, KYKF, PBAISU, URITAX, SIRTAX, TAXNO, NBRITU, NBSDATE, NBEDATE, NKUBN1, NKUBN2, ZONE, MENKUBN, TAXNO2, TAXNO_D " &
            "FROM BUMON WHERE KAISYA = 1 AND GRUP = 1 ORDER BY CD")
        Assert.StartsWith("部門コード,部門名（漢字）,部門名（仮名）,分類,", strLines(0))
        ' Each data line must equal the row's values joined by commas in the query's column order,
        ' with the header line skipped.
        Assert.Equal(tblExpected.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)), strLines.Skip(1))
        Assert.Contains("10,生鮮食品,ｾｲｾﾝｼｮｸﾋﾝ,1,", strLines(1))
        Assert.DoesNotContain(strLines, Function(l) l.StartsWith("20,"))
        ' gMessages holds the texts of the two boxes in the order they were answered.
        Assert.Equal({"出力先を入力してください。", tblExpected.Rows.Count & " 件出力しました。"}, gMessages)
    End Sub

End Class
