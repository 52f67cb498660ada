''' <summary>Each job of the screen, from main() on, with the keys a user presses.</summary>
Public Class JobTests

    ''' <summary>
    ''' xUnit creates a new instance of the class for every test, so subReset runs before each test
    ''' and every test starts from the same state.
    ''' </summary>
    Public Sub New()
        subReset()
    End Sub

    ''' <summary>
    ''' Finds the named control on the form through Ctl and types it as NnsTextBox, so the tests can
    ''' reach properties such as NnsMsg.
    ''' </summary>
    Private Shared Function Txt(ByVal objForm As Form, ByVal strName As String) As NnsTextBox.NnsTextBox
        Return Ctl(Of NnsTextBox.NnsTextBox)(objForm, strName)
    End Function

    ''' <summary>Focuses the field, types over what it holds and presses Enter.</summary>
    Private Shared Sub subField(ByVal objForm As Form, ByVal strName As String, ByVal strText As String)
        Txt(objForm, strName).Focus()
        ' SelectAll makes the typed text replace what the field holds instead of being added to
        ' it.
        Txt(objForm, strName).SelectAll()
        subType(strText)
        ' Enter commits the field, and the checks and name labels asserted in the tests follow
        ' from that.
        subKey(Keys.Enter)
    End Sub

    ''' <summary>
    ''' Reads the name of department intCD of company 1 straight from BUMON. The result is kept as
    ''' Object because the delete test expects Nothing for a code that no longer exists.
    ''' </summary>
    Private Shared Function fncNM(ByVal intCD As Integer) As Object
        Return fncScalar("SELECT NM FROM BUMON WHERE KAISYA = 1 AND CD = @p0", intCD)
    End Function

    ''' <summary>A copy of department 10 under another code.</summary>
    Private Shared Sub subCopy(ByVal intCD As Integer)
        ' Opens its own connection and reads department 10 into slot 0. It then changes only the
        ' code and inserts with mode 1. The change and delete tests can then alter a copy, while
        ' department 10 still reads 生鮮食品 for the other tests.
        Dim objCommDB As clsCommDB.mclsCommDB = fncSettings()
        objCommDB.pfcDBOpen()
        Dim objBumon As New clsBUMON.mclsBUMON With {.mcnnMate = objCommDB.mcnnMate, .mobjcommDB = objCommDB}
        objBumon.mudtBUMON(0).mintKAISYA = 1
        objBumon.mudtBUMON(0).mintCD = 10
        objBumon.fnc部門_get()
        ' The code is changed after the read, so every other field of the new row comes from
        ' department 10.
        objBumon.mudtBUMON(0).mintCD = intCD
        objBumon.fncCreateTransa(1, "")
        objCommDB.mcnnMate.Close()
    End Sub

    <Fact>
    Public Sub Start_SignsInAndLaysOutTheScreen_AndF1WritesTheSettingsBack()
        Dim objLayout As New List(Of Control)
        subMain(Sub(f)
                    ' Header slots 4, 6, 8 and 9 are expected to read "1", "1", "1" and the staff
                    ' name.
                    Assert.Equal({"1", "1", "1", "山田 太郎"}, {f.CntHP.mcntHP_NAME(4), f.CntHP.mcntHP_NAME(6), f.CntHP.mcntHP_NAME(8), f.CntHP.mcntHP_NAME(9)})
                    Assert.StartsWith("Ver ", f.CntHP.mcntHP_NAME(2))
                    ' The settings lambda sets the level to "3", and both fields are visible at
                    ' that level. The Shift+F1 test shows that a staff member with level 5 sees
                    ' txt部門原価率 hidden.
                    Assert.True(Txt(f, "txt免税区分").Visible)
                    Assert.True(Txt(f, "txt部門原価率").Visible)
                    Assert.Equal("部門コード:", f.lbl部門.Text)
                    ' Only visible controls whose Top lies from 112 to 591 are checked. Each must
                    ' sit inside the client area and overlap no other control in that band.
                    objLayout.AddRange(f.Controls.Cast(Of Control).Where(Function(c) c.Visible AndAlso c.Top >= 112 AndAlso c.Top < 592))
                    For Each c As Control In objLayout
                        Assert.True(f.ClientRectangle.Contains(c.Bounds), c.Name)
                        Assert.DoesNotContain(objLayout, Function(d) d IsNot c AndAlso d.Bounds.IntersectsWith(c.Bounds))
                    Next
                    ' F1 hides the form, and the reload after subMain shows it also wrote the
                    ' settings back.
                    subKey(Keys.F1)
                    Assert.False(f.Visible)
                End Sub, Sub(s) s.Xml初期設定.Xml担当Level = "3")
        Assert.Equal(27, objLayout.OfType(Of TextBox).Count())
        ' A fresh mclsCommDB reads the settings again from gstrBin. Xml担当Level comes back as "1"
        ' although "3" was set before start, so F1 saved the values of the session.
        Dim objCommDB As New clsCommDB.mclsCommDB With {.mstrPATH = gstrBin}
        objCommDB.pfc共通開始(Nothing)
        Assert.Equal({"1", "1", "/tmp/"}, {objCommDB.Xml初期設定.Xml担当者, objCommDB.Xml初期設定.Xml担当Level, objCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast})
    End Sub

    <Fact>
    Public Sub Start_EndsWhenTheDatabaseIsDown()
        ' One OK is queued for the single message this test expects.
        subAnswerMsg("OK")
        ' Moving the port to 1 makes the connection fail. No screen callback is passed because the
        ' screen is not expected to open.
        subMain(Nothing, Sub(s) s.Xml初期設定.Xmlオラクル = s.Xml初期設定.Xmlオラクル.Replace("Port=54321", "Port=1"))
        Assert.Equal({"データベースに接続できませんでした。強制終了いたします。"}, gMessages)
    End Sub

    <Fact>
    Public Sub Start_EndsWhenTheSettingsFileIsMissing()
        ' fncSettings is called only for its side effects, and its result is thrown away before
        ' the settings XML is deleted.
        fncSettings()
        IO.File.Delete(IO.Path.Combine(gstrBin, "INI", "初期設定.xml"))
        subAnswerMsg("OK")
        ' main is called directly with a new mclsCommDB rather than through subMain, so no
        ' settings lambda is applied.
        ModMT1205_Main.gobjCommDB = New clsCommDB.mclsCommDB
        ModMT1205_Main.main()
        subCheck()
        Assert.Equal({"プログラム開始できませんでした。強制終了いたします。"}, gMessages)
    End Sub

    <Fact>
    Public Sub Code_ShowsTheDepartmentInChange_OrANewEntry()
        subMain(Sub(f)
                    ' In free mode the typed code decides the mode: the existing code 20 loads in
                    ' change mode with its names and rate. The code field is then disabled.
                    subType("20")
                    subKey(Keys.Enter)
                    Assert.Equal({"婦人衣料", "ﾌｼﾞﾝｲﾘｮｳ", "55.50"}, {Txt(f, "txt漢字").Text, Txt(f, "txt仮名").Text, Txt(f, "txt部門原価率").Text})
                    Assert.Equal({"衣料", "大阪物産", "標準税率", "ポイント2倍", "免税", "[ 変更処理 ]"},
                                 {f.lbl分類名称.Text, f.lbl委託仕入先名称.Text, f.lbl税番号名称.Text, f.lbl顧客ポイント名称.Text, f.lbl免税区分名称.Text, f.lbl処理区分.Text})
                    Assert.False(Txt(f, "txt部門").Enabled)

                    ' After F3, the unregistered code 960 opens a new entry with defaults "0001",
                    ' "01" and "0000/00/00".
                    subKey(Keys.F3)
                    subType("960")
                    subKey(Keys.Enter)
                    Assert.Equal("[ 新規処理 ]", f.lbl処理区分.Text)
                    Assert.Equal({"", "0001", "01", "0000/00/00"}, {Txt(f, "txt漢字").Text, Txt(f, "txt分類").Text, Txt(f, "txt税番号").Text, Txt(f, "txt売上値引開始").Text})
                End Sub)
    End Sub

    <Fact>
    Public Sub Code_MistakesAreRefused()
        subAnswerMsg("OK")
        subAnswerMsg("OK")
        subMain(Sub(f)
                    ' In new mode (F6) the existing code 10 is refused. The comment label pads it
                    ' to four digits, "0010", and the code field is emptied.
                    subKey(Keys.F6)
                    subType("10")
                    subKey(Keys.Enter)
                    Assert.Equal("0010 は登録済みです。", f.lbl部門コメント.Text)
                    Assert.Equal("", Txt(f, "txt部門").Text)

                    ' In change mode (F7) the missing code 960 is refused, and the label shows it
                    ' as typed, "960".
                    subKey(Keys.F7)
                    subType("960")
                    subKey(Keys.Enter)
                    Assert.Equal("960 は未登録です。", f.lbl部門コメント.Text)

                    ' Enter on the empty code field loads nothing and keeps focus on it.
                    subKey(Keys.Enter)
                    Assert.Same(Txt(f, "txt部門"), fncFocused())
                    Assert.Equal("", Txt(f, "txt漢字").Text)
                End Sub)
        Assert.Equal({"すでに部門登録済みです。", "部門は未登録です。"}, gMessages)
    End Sub

    <Fact>
    Public Sub ModeKeys_SetColourAndLabel()
        subMain(Sub(f)
                    ' Each tuple holds a key, the expected back colour and the expected label. F5
                    ' returns to free mode with an empty label.
                    For Each mode In {(Keys.F6, ModMT1205_Main.gcolB新規, "[ 新規処理 ]"), (Keys.F7, ModMT1205_Main.gcolB変更, "[ 変更処理 ]"),
                                      (Keys.F8, ModMT1205_Main.gcolB削除, "[ 削除処理 ]"), (Keys.F5, ModMT1205_Main.gcolBフリー, "")}
                        subKey(mode.Item1)
                        Assert.Equal(mode.Item2, f.BackColor)
                        Assert.Equal(mode.Item3, f.lbl処理区分.Text)
                    Next
                End Sub)
    End Sub

    <Fact>
    Public Sub F12_RegistersANewDepartment()
        ' "Yes" answers the confirmation that F12 raises before saving.
        subAnswerMsg("Yes")
        subMain(Sub(f)
                    subKey(Keys.F6)
                    subType("961")
                    subKey(Keys.Enter)
                    Txt(f, "txt漢字").Focus()
                    subType("新部門")
                    subKey(Keys.F12)
                    ' After a save the screen resets, and the code field is empty and enabled for
                    ' the next entry.
                    Assert.Equal("部門番号 : 961 を新規登録しました。", f.CntFP.mcntFPstrMsg)
                    Assert.Equal("", Txt(f, "txt部門").Text)
                    Assert.True(Txt(f, "txt部門").Enabled)
                End Sub)
        Assert.Equal({"　新規登録処理　を実行してもいいですか？　"}, gMessages)
        ' Reading back 961 gives NM "新部門", GRUP 1 and TAXNO 1, which match the "0001" and "01"
        ' defaults of a new entry. TANTO is 1 as a Long, the signed-in staff member.
        Assert.Equal(New Object() {"新部門", 1, 1L, 1}, clsCommDB.fncFirstRow(fncConnection(), "SELECT NM, GRUP, TANTO, TAXNO FROM BUMON WHERE KAISYA = 1 AND CD = 961"))
    End Sub

    <Fact>
    Public Sub F12_WithoutConfirmation_SavesABlankMinusDepartmentAs0()
        ' With Xml実行チェック set to "False", F12 saves without asking, so no answer is queued. The
        ' free-mode code 966 becomes a new entry.
        subMain(Sub(f)
                    subType("966")
                    subKey(Keys.Enter)
                    Txt(f, "txtマイナス部門").Focus()
                    subKey(Keys.Delete)
                    Assert.Equal("", Txt(f, "txtマイナス部門").Text)
                    subKey(Keys.F12)
                    Assert.Equal("部門番号 : 966 を新規登録しました。", f.CntFP.mcntFPstrMsg)
                End Sub, Sub(s) s.Xml初期設定.Xml実行チェック = "False")
        ' The emptied txtマイナス部門 is stored as MKUBN 0.
        Assert.Equal(0, fncScalar("SELECT MKUBN FROM BUMON WHERE KAISYA = 1 AND CD = 966"))
    End Sub

    <Fact>
    Public Sub F12_SavesAChange()
        ' subCopy puts a copy of department 10 at 962 for this change.
        subCopy(962)
        subAnswerMsg("Yes")
        subMain(Sub(f)
                    subType("962")
                    subKey(Keys.Enter)
                    subField(f, "txt漢字", "変更済")
                    subKey(Keys.F12)
                    Assert.Equal("部門番号 : 962 を変更登録しました。", f.CntFP.mcntFPstrMsg)
                    ' After a change is saved the name field is cleared as well.
                    Assert.Equal("", Txt(f, "txt漢字").Text)
                End Sub)
        Assert.Equal("変更済", fncNM(962))
    End Sub

    <Fact>
    Public Sub F12_AnsweredNo_LeavesTheTableAsItWas()
        subAnswerMsg("No")
        subMain(Sub(f)
                    subType("10")
                    subKey(Keys.Enter)
                    subField(f, "txt漢字", "保存しない")
                    subKey(Keys.F12)
                    Assert.Equal("保存しない", Txt(f, "txt漢字").Text)
                End Sub)
        Assert.Equal({"　変更登録処理　を実行してもいいですか？　"}, gMessages)
        Assert.Equal("生鮮食品", fncNM(10))
    End Sub

    <Fact>
    Public Sub F12_DeletesTheDepartment()
        ' 963 is a copy of 10, so the delete leaves department 10 in place.
        subCopy(963)
        subAnswerMsg("Yes")
        subMain(Sub(f)
                    subKey(Keys.F8)
                    subType("963")
                    subKey(Keys.Enter)
                    subKey(Keys.F12)
                    Assert.Equal("部門番号 : 963 を削除しました。", f.CntFP.mcntFPstrMsg)
                End Sub)
        ' Once 963 is deleted, fncNM finds no name for it.
        Assert.Null(fncNM(963))
    End Sub

    <Fact>
    Public Sub F3_ClearsTheScreen()
        subMain(Sub(f)
                    subType("10")
                    subKey(Keys.Enter)
                    subKey(Keys.F3)
                    Assert.Equal({"", "", ""}, {Txt(f, "txt部門").Text, Txt(f, "txt漢字").Text, f.lbl分類名称.Text})
                    Assert.True(Txt(f, "txt部門").Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub F3_FromTheClassification_ClearsTheScreen()
        subMain(Sub(f)
                    subType("10")
                    subKey(Keys.Enter)
                    Txt(f, "txt分類").Focus()
                    subKey(Keys.F3)
                    Assert.Same(Txt(f, "txt部門"), fncFocused())
                    Assert.Equal("", Txt(f, "txt漢字").Text)
                    subType("20")
                    subKey(Keys.Enter)
                    ' NnsErrValueSh is Shared, so it is one flag for every NnsTextBox. It must be
                    ' False here for code 20 to load without a field error carried over from
                    ' txt分類.
                    Assert.False(NnsTextBox.NnsTextBox.NnsErrValueSh)
                End Sub)
    End Sub

    <Fact>
    Public Sub FieldCheck_RefusesAValueOutOfRange_AndF12MovesOn()
        subMain(Sub(f)
                    subType("10")
                    subKey(Keys.Enter)
                    ' 5 is outside 0, 1 and 2, so the flag is set and focus stays on the field.
                    subField(f, "txt部門区分１", "5")
                    Assert.True(NnsTextBox.NnsTextBox.NnsErrValueSh)
                    Assert.Same(Txt(f, "txt部門区分１"), fncFocused())
                    ' F12 does not save while the field is wrong. Focus stays on the field and
                    ' NnsMsg gives the allowed values. gMessages stays empty because the save
                    ' prompt is never reached.
                    subKey(Keys.F12)
                    Assert.Same(Txt(f, "txt部門区分１"), fncFocused())
                    Assert.Equal("入力は 0,1,2　です。", Txt(f, "txt部門区分１").NnsMsg)
                    subField(f, "txt部門区分１", "1")
                    Assert.False(NnsTextBox.NnsTextBox.NnsErrValueSh)
                End Sub)
        Assert.Empty(gMessages)
    End Sub

    <Fact>
    Public Sub LeavingAField_ShowsItsName()
        subMain(Sub(f)
                    subType("10")
                    subKey(Keys.Enter)
                    ' Each code, once entered, shows its name: 分類 3 gives 住居, 税番号 3 gives 非課税,
                    ' 免税区分 2 gives 免税（消耗品）.
                    subField(f, "txt分類", "3")
                    subField(f, "txt委託仕入先", "2")
                    subField(f, "txt顧客ポイント", "2")
                    subField(f, "txt税番号", "3")
                    subField(f, "txt税番号２", "1")
                    subField(f, "txt税番号３", "2")
                    subField(f, "txt免税区分", "2")
                    Assert.Equal({"住居", "大阪物産", "ポイント2倍", "非課税", "標準税率", "軽減税率", "免税（消耗品）"},
                                 {f.lbl分類名称.Text, f.lbl委託仕入先名称.Text, f.lbl顧客ポイント名称.Text, f.lbl税番号名称.Text,
                                  f.lbl税番号名称２.Text, f.lbl税番号名称３.Text, f.lbl免税区分名称.Text})
                    ' Focusing a field puts its help text, with its range 0-99, into lblMemo1.
                    Txt(f, "txt税番号３").Focus()
                    Assert.Equal("税テーブルＮＯ３を入力してください　0-99", f.lblMemo1.Text)
                    ' 顧客ポイント 0 gives "ポイント付加しない", while 9 for 委託仕入先 and 分類 gives the "未登録" labels.
                    ' Focus stays on txt分類 after its 9.
                    subField(f, "txt顧客ポイント", "0")
                    subField(f, "txt委託仕入先", "9")
                    subField(f, "txt分類", "9")
                    Assert.Equal({"分類未登録", "委託仕入先未登録", "ポイント付加しない"}, {f.lbl分類名称.Text, f.lbl委託仕入先名称.Text, f.lbl顧客ポイント名称.Text})
                    Assert.Same(Txt(f, "txt分類"), fncFocused())
                End Sub)
    End Sub

    <Fact>
    Public Sub HomeAndF11_LookUpTheMaster()
        ' Look-up answers are used in queue order. The first picks 20 for F11 on the code, the
        ' second picks 3 for Home in txt分類.
        subAnswerForm(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(g) subPick(g, "20"))
        subAnswerForm(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(g) subPick(g, "3"))
        subMain(Sub(f)
                    subKey(Keys.F11)
                    Assert.Equal("婦人衣料", Txt(f, "txt漢字").Text)
                    Txt(f, "txt分類").Focus()
                    subKey(Keys.Home)
                    Assert.Equal({"3", "住居"}, {Txt(f, "txt分類").Text, f.lbl分類名称.Text})
                End Sub)
    End Sub

    <Fact>
    Public Sub WithSearch1_TheCodesLookUpIsTheDepartmentList()
        ' With Xml検索 set to "1", F11 on the code opens mFrmBUMON_OUT instead of mfrmMASTER_GET.
        subAnswerForm(Of frmBUMON_Out.mFrmBUMON_OUT)(Sub(g) subPick(g, "20"))
        subMain(Sub(f)
                    subKey(Keys.F11)
                    Assert.Equal("婦人衣料", Txt(f, "txt漢字").Text)
                End Sub, Sub(s) s.Xml初期設定.Xml検索 = "1")
    End Sub

    <Fact>
    Public Sub F9_WritesTheDepartmentList()
        Dim strPath As String = IO.Path.Combine(gstrBin, "bumon_list.csv")
        ' The file is deleted first, so the line count reflects only this run.
        IO.File.Delete(strPath)
        subAnswerForm(Of frmBUMON_Out.mFrmBUMON_OUT)(Sub(g)
                                                         ' The single TextBox on the panel docked at the
                                                         ' bottom takes the output path. F12 writes the file
                                                         ' and Escape closes the form.
                                                         g.Controls.OfType(Of Panel).Single(Function(p) p.Dock = DockStyle.Bottom).Controls.OfType(Of TextBox).Single().Focus()
                                                         subType(strPath)
                                                         subKey(Keys.F12)
                                                         subKey(Keys.Escape)
                                                     End Sub)
        subAnswerMsg("OK")
        subMain(Sub(f) subKey(Keys.F9))
        Dim intCount As Integer = CInt(fncScalar("SELECT count(*) FROM BUMON WHERE KAISYA = 1"))
        Assert.Equal({intCount & " 件出力しました。"}, gMessages)
        ' The file holds one line more than there are company-1 rows.
        Assert.Equal(intCount + 1, IO.File.ReadAllLines(strPath).Length)
    End Sub

    ''' <summary>Answers the staff look-up with staff 2 and the password prompt with strPassWord.</summary>
    Private Shared Sub subStaff2(ByVal strPassWord As String)
        ' Queues the two answers in the order the screen asks for them: staff look-up first, then
        ' the password.
        subAnswerForm(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(g) subPick(g, "2"))
        subAnswerForm(Of cls共通.mFrmPassWord)(Sub(p)
                                                  subType(strPassWord)
                                                  subKey(Keys.Enter)
                                              End Sub)
    End Sub

    <Fact>
    Public Sub ShiftF1_ChangesTheStaffWithThePassword()
        ' 1234 is staff 2's password, as the master test reads it.
        subStaff2("1234")
        subMain(Sub(f)
                    ' Staff 2 has level 5, which hides 原価率 and 委託仕入先 but not 漢字.
                    subKey(Keys.ShiftKey, Keys.F1)
                    Assert.Equal({"00002", "佐藤 花子"}, {f.CntHP.mcntHP_NAME(8), f.CntHP.mcntHP_NAME(9)})
                    Assert.False(Txt(f, "txt部門原価率").Visible)
                    Assert.False(Txt(f, "txt委託仕入先").Visible)
                    Assert.True(Txt(f, "txt漢字").Visible)
                End Sub)
        Assert.Equal(2L, ModMT1205_Main.glngIni担当者)
        Assert.Equal(5, ModMT1205_Main.gintIni担当Level)
    End Sub

    <Fact>
    Public Sub ShiftF1_RefusesAWrongPassword()
        ' 1111 is wrong. The OK answers the refusal, and a further look-up form is answered with
        ' Escape.
        subStaff2("1111")
        subAnswerMsg("OK")
        subAnswerForm(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(g) subKey(Keys.Escape))
        subMain(Sub(f)
                    subKey(Keys.ShiftKey, Keys.F1)
                    Assert.True(Txt(f, "txt部門原価率").Visible)
                End Sub)
        Assert.Equal({"パスワードが違います。担当者入力できません"}, gMessages)
        ' After the refusal, staff 1 and its visible fields remain.
        Assert.Equal(1L, ModMT1205_Main.glngIni担当者)
    End Sub

    <Fact>
    Public Sub ShiftF5_OpensTheSettingsScreenWithTheSupervisorPassword()
        Dim blnShown As Boolean
        ' The three answers are used in order. The first Shift+F5 takes 9999 and opens the
        ' settings screen, which F1 closes. The second takes 1111 and is refused.
        subAnswerForm(Of cls共通.mFrmPassWord)(Sub(p)
                                                  subType("9999")
                                                  subKey(Keys.Enter)
                                              End Sub)
        subAnswerForm(Of FrmMT1205_設定)(Sub(s)
                                           blnShown = True
                                           subKey(Keys.F1)
                                       End Sub)
        subAnswerForm(Of cls共通.mFrmPassWord)(Sub(p)
                                                  subType("1111")
                                                  subKey(Keys.Enter)
                                              End Sub)
        subAnswerMsg("OK")
        subMain(Sub(f)
                    subKey(Keys.ShiftKey, Keys.F5)
                    subKey(Keys.ShiftKey, Keys.F5)
                End Sub)
        Assert.True(blnShown)
        Assert.Equal({"パスワードが違います。処理を終了します。"}, gMessages)
    End Sub

    <Fact>
    Public Sub TypingTheName_FillsTheReading()
        subMain(Sub(f)
                    subKey(Keys.F6)
                    subType("964")
                    subKey(Keys.Enter)
                    Txt(f, "txt漢字").Focus()
                    ' The reading fills while typing, without Enter: hiragana ぶもん gives half-width
                    ' ﾌﾞﾓﾝ.
                    subType("ぶもん")
                    Assert.Equal("ﾌﾞﾓﾝ", Txt(f, "txt仮名").Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub Keys_MoveBetweenFields_AndShiftShowsTheSecondRow()
        subMain(Sub(f)
                    subType("10")
                    subKey(Keys.Enter)
                    Dim strMoves As New List(Of String)
                    ' After code 10 loads, the keys move focus in turn to 仮名, 分類, 仮名, ゾーン and back
                    ' to 漢字.
                    For Each key In {Keys.Down, Keys.Enter, Keys.Up, Keys.PageDown, Keys.PageUp}
                        subKey(key)
                        strMoves.Add(fncFocused().Name)
                    Next
                    Assert.Equal({"txt仮名", "txt分類", "txt仮名", "txtゾーン", "txt漢字"}, strMoves)
                    ' The leftmost function button is taken by its Left position, not by its order
                    ' in Controls.
                    Dim btnFirst As Button = f.CntFP.Controls.OfType(Of Button).OrderBy(Function(b) b.Left).First()
                    ' While Shift is only held down, the caption shows the staff change of
                    ' Shift+F1. A full press and release brings back 終了.
                    subKeyDown(Keys.ShiftKey)
                    Assert.Contains("担当者", btnFirst.Text)
                    subKey(Keys.ShiftKey)
                    Assert.Contains("終了", btnFirst.Text)
                End Sub)
    End Sub

End Class
