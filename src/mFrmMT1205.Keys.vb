' Runs the keyboard, function-key and lookup handling for the 部門 (department) master maintenance
' form. The Shown handler builds the cntTextBox array, wires focus handlers, fills the header and
' function-key panel, and takes a snapshot of the key enable flags into Fkey; subFkey_Function
' later restores that snapshot. Key presses and CntFP events lead into mode switching
' (sub処理区分画面設定), master lookups (subHome_Key_Down) and execution. mblnChk_Cancel is shared state:
' it is set before focus moves away on purpose, makes txt部門_LostFocus skip its validation once,
' and is then cleared. mconCONTROL records where focus should return.
Option Strict Off
Option Explicit On

Imports MT1205.ModMT1205_Main

Partial Public Class mFrmMT1205
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These four boxes are declared here with WithEvents and fill cntTextBox slots 25, 28, 33 and
    ''' 34 in the Shown handler.
    ''' </summary>
    Private WithEvents txtゾーン As NnsTextBox.NnsTextBox
    Private WithEvents txt免税区分 As NnsTextBox.NnsTextBox
    Private WithEvents txt税番号２ As NnsTextBox.NnsTextBox
    Private WithEvents txt税番号３ As NnsTextBox.NnsTextBox

#Region " ﾌｫｰﾑ導入処理 "
    '**********************************************************************
    '*                     Form Load 時の処理
    '*
    '*          機能:  バージョン情報を設定する
    '*
    '*          入力:  なし
    '*
    '*          出力:  なし
    '**********************************************************************
    Private Sub mFrmMT1205_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load runs before Shown, so this string is ready when the Shown handler writes it into
        ' header slot 2.
        gstrVER = "Ver " & Me.ProductVersion

    End Sub
#End Region

#Region " Form Activate 処理 "
    '**********************************************************************
    '*                     Form Activate 時の処理
    '*
    '*          機能:  クラスの初期設定処理を行う
    '*
    '*          入力:  なし
    '*
    '*          出力:  なし
    '**********************************************************************
    Private Sub FrmMT1205_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        '------------------------------
        'テキストボックスコントロール設定
        '------------------------------
        cntTextBox(2) = txt部門
        ' Each array index matches the Tag number that subTextBox_GotFocus and CntFP_cntFkey_Mouse
        ' read back, so txt部門 at 2 pairs with Case 2 there.
        cntTextBox(3) = txt漢字
        cntTextBox(4) = txt仮名
        cntTextBox(5) = txt分類
        cntTextBox(6) = txt部門区分１
        cntTextBox(7) = txt部門区分２
        cntTextBox(8) = txt在庫更新
        cntTextBox(9) = txtマイナス部門
        cntTextBox(10) = txt部門原価率
        cntTextBox(11) = txt委託区分
        cntTextBox(12) = txt消化区分
        cntTextBox(13) = txt委託仕入先
        cntTextBox(14) = txt顧客履歴
        cntTextBox(15) = txt顧客更新
        cntTextBox(16) = txt顧客ポイント
        cntTextBox(17) = txt税区分売上
        cntTextBox(18) = txt税区分仕入
        cntTextBox(19) = txt税番号
        cntTextBox(20) = txt売上値引率
        cntTextBox(21) = txt売上値引開始
        cntTextBox(22) = txt売上値引終了
        cntTextBox(23) = txt値引対象１
        cntTextBox(24) = txt値引対象２
        cntTextBox(25) = txtゾーン
        cntTextBox(28) = txt免税区分
        cntTextBox(33) = txt税番号２
        cntTextBox(34) = txt税番号３

        Dim intI As Integer
        ' Every handler is attached once per Shown event. The same three shared handlers serve all
        ' the boxes and tell them apart by Tag.
        For intI = 2 To mintMax_項目
            Select Case intI
                ' Only these indices are left unassigned above. Every other slot from 2 to
                ' mintMax_項目 must hold a text box, or AddHandler fails.
                Case 26, 27, 29, 30, 31, 32
                Case Else
                    AddHandler cntTextBox(intI).Leave, AddressOf subTextBox_Leave
                    AddHandler cntTextBox(intI).GotFocus, AddressOf subTextBox_GotFocus
                    AddHandler cntTextBox(intI).MouseClick, AddressOf subTextBox_MouseClick
            End Select
        Next

        '---------------------
        'ヘッダー情報画面表示
        '---------------------
        CntHP.mcntHP_Init()

        '---------------------
        'ファンクションキー表示
        '---------------------
        CntFP.mcntFP_Init()

        ' Header slots 4, 6 and 8 use "####0", which drops leading zeros: a terminal number of 7
        ' shows as "7".
        CntHP.mcntHP_NAME(0) = "部門マスタ  メンテナンス"
        CntHP.mcntHP_NAME(1) = gstrName
        CntHP.mcntHP_NAME(2) = gstrVER
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        CntHP.mcntHP_NAME(4) = Format(gintIni店舗, "####0")
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = Format(gintIni端末, "####0")
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")

        CntHP.mcntHP_Disp()

        ' Slot 0 is set here, but it falls outside the 1-to-24 range that is copied into Fkey
        ' below.
        CntFP.mcntFPintF_FUNC(0) = True

        'F1キー
        CntFP.mcntFPintF_FUNC(F終了) = True
        'F1キー名称
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        'F1キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        'F1キーボタン上文字色
        CntFP.mcntFPcolBColor(F終了) = System.Drawing.Color.LightCoral
        'F1キー名称文字色
        CntFP.mcntFPcolFColor(F終了) = System.Drawing.Color.Black

        'F3キー
        CntFP.mcntFPintF_FUNC(F中止) = True
        'F3キー名称
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        'F3キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        'F3キーボタン上部色
        CntFP.mcntFPcolBColor(F中止) = System.Drawing.Color.LightPink
        'F3キー名称文字色
        CntFP.mcntFPcolFColor(F中止) = System.Drawing.Color.Red

        'F5キー
        CntFP.mcntFPintF_FUNC(Fフリー) = True
        'F5キー名称
        CntFP.mcntFPstrL_NAME(Fフリー) = "F5"
        'F5キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(Fフリー) = "フリー"
        'F5キーボタン上部色
        CntFP.mcntFPcolBColor(Fフリー) = gcolBフリー
        'F5キー名称文字色
        CntFP.mcntFPcolFColor(Fフリー) = gcolFフリー

        'F6キー
        CntFP.mcntFPintF_FUNC(F新規) = True
        'F6キー名称
        CntFP.mcntFPstrL_NAME(F新規) = "F6"
        'F6キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F新規) = "新規"
        'F6キーボタン上部色
        CntFP.mcntFPcolBColor(F新規) = gcolB新規
        'F6キー名称文字色
        CntFP.mcntFPcolFColor(F新規) = gcolF新規

        'F7キー
        CntFP.mcntFPintF_FUNC(F変更) = True
        'F7キー名称
        CntFP.mcntFPstrL_NAME(F変更) = "F7"
        'F7キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F変更) = "変更"
        'F7キーボタン上部色
        CntFP.mcntFPcolBColor(F変更) = gcolB変更
        'F7キー名称文字色
        CntFP.mcntFPcolFColor(F変更) = gcolF変更

        'F8キー
        CntFP.mcntFPintF_FUNC(F削除) = True
        'F8キー名称
        CntFP.mcntFPstrL_NAME(F削除) = "F8"
        'F8キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F削除) = "削除"
        'F8キーボタン上部色
        CntFP.mcntFPcolBColor(F削除) = gcolB削除
        'F8キー名称文字色
        CntFP.mcntFPcolFColor(F削除) = gcolF削除

        'F9キー
        CntFP.mcntFPintF_FUNC(F出力) = True
        'F9キー名称
        CntFP.mcntFPstrL_NAME(F出力) = "F9"
        'F9キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F出力) = "出力"
        'F9キーボタン上部色
        CntFP.mcntFPcolBColor(F出力) = gcolB印字
        'F9キー名称文字色
        CntFP.mcntFPcolFColor(F出力) = gcolF印字

        'F11キー
        CntFP.mcntFPintF_FUNC(F検索) = False
        'F11キー名称
        CntFP.mcntFPstrL_NAME(F検索) = "F11"
        'F11キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F検索) = "検索"
        'F11キーボタン上部色
        CntFP.mcntFPcolBColor(F検索) = System.Drawing.Color.LightGray
        'F11キー名称文字色
        CntFP.mcntFPcolFColor(F検索) = System.Drawing.Color.Black

        'F12キー
        CntFP.mcntFPintF_FUNC(F実行) = False
        'F12キー名称
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        'F12キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        'F12キーボタン上部色
        CntFP.mcntFPcolBColor(F実行) = System.Drawing.Color.WhiteSmoke
        'F12キー名称文字色
        CntFP.mcntFPcolFColor(F実行) = System.Drawing.Color.DarkGreen

        'SHIFT + F1キー
        CntFP.mcntFPintF_FUNC(F担当) = True
        'SHIFT + F1キー名称
        CntFP.mcntFPstrL_NAME(F担当) = "F1 "
        'SHIFT + F1キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F担当) = "担当者"
        'SHIFT + F1キーボタン上部色
        CntFP.mcntFPcolBColor(F担当) = System.Drawing.Color.LightGray
        'SHIFT + F1キー名称文字色
        CntFP.mcntFPcolFColor(F担当) = System.Drawing.Color.Black

        'SHIFT + F5キー
        CntFP.mcntFPintF_FUNC(F設定) = True
        'SHIFT + F5キー名称
        CntFP.mcntFPstrL_NAME(F設定) = "F5 "
        'SHIFT + F5キーボタン上表示名称
        CntFP.mcntFPstrB_NAME(F設定) = "設定"
        'SHIFT + F5キーボタン上部色
        CntFP.mcntFPcolBColor(F設定) = System.Drawing.Color.LightGray
        'SHIFT + F5キー名称文字色
        CntFP.mcntFPcolFColor(F設定) = System.Drawing.Color.Black

        ' The enabled flags for keys 1 to 24 are saved into Fkey at this point. subFkey_Function
        ' copies them back after a staff lookup has changed the panel.
        For intI = 1 To 24
            Fkey(intI) = CntFP.mcntFPintF_FUNC(intI)
        Next intI

        ' Display set 1 is the unshifted key row. Set 2 is shown only while Shift is held down
        ' (see the KeyDown handler).
        CntFP.cntsubFP_Disp(1)

        '場所情報
        mconCONTROL = txt部門

        '初期処理区分設定
        mint処理区分 = フリー
        ' mconCONTROL was set to txt部門 just above. It must be set before this call, because
        ' sub処理区分画面設定 ends by focusing it.
        Call sub処理区分画面設定()

        'テキストボックスデーター取得
        Call subXml_画面定義_Read()
        '項目初期表示
        Call sub画面初期化()

        'カーソル有効
        mblnChk_Cancel = False

        '担当者
        Call subTANTO_Get(False)

        ' Header slot 8 is refreshed from the staff number that subTANTO_Get may have just set.
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")

        ' The loop ends only when header slot 8 parses as a positive number, so subTANTO_Get keeps
        ' being called until a staff number above zero is in place.
        While CLng(CntHP.mcntHP_NAME(8)) <= 0
            Call subTANTO_Get(False)
        End While

        CntHP.mcntHP_Disp()

        txt部門.Focus()
        txt部門.Enabled = True
    End Sub
#End Region

#Region " 機能設定処理 "
    'F機能設定処理
    Private Sub subFkey_Function()
        ' Restores the key enable flags saved at Shown time and shows set 1 again.
        Dim intI As Integer

        For intI = 1 To 24
            CntFP.mcntFPintF_FUNC(intI) = Fkey(intI)
        Next intI

        CntFP.cntsubFP_Disp(1)

    End Sub
#End Region

#Region " フォーカス・ロスト処理 "
    'フォーカス
    Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim intIndex As Integer
        ' The Tag of the focused box is its index into mudt項目Data, so its memo text appears in
        ' lblMemo1.
        intIndex = CInt(CType(sender, TextBox).Tag)
        lblMemo1.Text = mudt項目Data(intIndex).mstrMemo1
    End Sub

    'フォーカスアウト
    Private Sub subTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The Leave handler records where focus moved to, rather than the box being left, because
        ' ActiveControl has already changed by the time Leave fires.
        mconCONTROL = Me.ActiveControl
    End Sub

#End Region

#Region " キーダウン処理 "

    Private Sub FrmMT1205_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Holding Shift switches the panel to set 2, where the shifted keys such as 担当者 and 設定
        ' appear. KeyUp switches it back.
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(2)
            Exit Sub
        End If

        ' Keys.F1 is 112, so subtracting 111 maps F1 to 1 and F24 (135) to 24. This matches the
        ' 1-to-24 slots of the key panel.
        If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then

            'ファンクションキー以外が押された場合、処理を読み飛ばす
            Call CntFP.cntFkey_Down_Chk(e.KeyCode - 111)

        ElseIf e.KeyCode = Keys.Home Then
            ' Home opens a lookup only for fields whose mudt項目Data entry has a positive mintHome.
            ' That value then chooses which master is searched.
            Dim intTag As Integer

            '場所情報
            intTag = CType(Me.ActiveControl.Tag, Integer)

            '使用出来る？
            If mudt項目Data(intTag).mintHome > 0 Then
                Call subHome_Key_Down(intTag)
            End If

        ElseIf e.KeyCode = Keys.Up Then

            ' Moving up out of txt分類 sets the cancel flag, so a LostFocus check that tests
            ' mblnChk_Cancel, such as the one on txt部門, is skipped on the way back.
            If Me.ActiveControl.Name = "txt分類" Then
                mblnChk_Cancel = True
            End If

            ' The arguments are forward=False, tab stops only, nested controls included and
            ' wrap=True, so Up moves to the previous tab stop and wraps at the start.
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

        ElseIf e.KeyCode = Keys.Down Then

            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.PageUp Then
            ' PageUp returns to txt部門 when it can take input. Otherwise it moves to the first tab
            ' stop after txt部門.
            If txt部門.Enabled Then
                '固定
                txt部門.Focus()
            Else
                Me.SelectNextControl(txt部門, True, True, True, True)
            End If
        ElseIf e.KeyCode = Keys.PageDown Then

            ' Searching backward from txt部門 with wrap on reaches the tab stop just before it. If
            ' txt部門 is first, that is the last control on the form.
            Me.SelectNextControl(txt部門, False, True, True, True)

        End If

    End Sub

    '実行ボタンへ
    Private Sub subForcus実行(ByVal intTabIndex As Integer)
        ' 9999 is the only value acted on. It moves focus to the 実行 key button, and any other
        ' value does nothing.
        If intTabIndex = 9999 Then
            CntFP.cntsubFP_Focus(F実行)
            Exit Sub
        End If
    End Sub

    Private Sub FrmMT1205_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(1)
        End If
        ' Every key-up is marked handled, not only Shift.
        e.Handled = True
    End Sub

#End Region

#Region " ｶｰｿﾙ制御エントリー処理 "
    '**********************************************************************
    '* 機能:
    '*      ﾌｧﾝｸｼｮﾝｷｰのOn/ｵﾌﾁｪｯｸを行う
    '*
    '* 入力:
    '*      e = True  : ｶｰｿﾙ制御エントリーON
    '*        = False : ｶｰｿﾙ制御エントリOFF
    '*      intI      :  ファンクションキーの位置
    '*                   1,2,3....
    '*
    '* 出力:
    '*
    '**********************************************************************
    Private Sub CntFP_cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer) Handles CntFP.cntFkey_Mouse
        Dim intTab As Integer

        ' False restores normal state: both flags are cleared and NnsExitCheck is turned back on
        ' for each listed box.
        If e = False Then
            '終了
            mblnChk_Cancel = False
            'マウスフラグ
            mblnFButton_On = False
            'カーソル制御　通常
            txt部門.NnsExitCheck = True
            txt分類.NnsExitCheck = True
            txt部門区分１.NnsExitCheck = True
            txt部門区分２.NnsExitCheck = True
            txt在庫更新.NnsExitCheck = True
            txtマイナス部門.NnsExitCheck = True
            txt部門原価率.NnsExitCheck = True
            txt委託区分.NnsExitCheck = True
            txt消化区分.NnsExitCheck = True
            txt委託仕入先.NnsExitCheck = True
            txt顧客履歴.NnsExitCheck = True
            txt顧客更新.NnsExitCheck = True
            txt顧客ポイント.NnsExitCheck = True
            txt税区分売上.NnsExitCheck = True
            txt税区分仕入.NnsExitCheck = True
            txt税番号.NnsExitCheck = True
            txt売上値引率.NnsExitCheck = True
            txt売上値引開始.NnsExitCheck = True
            txt売上値引終了.NnsExitCheck = True
            txt値引対象１.NnsExitCheck = True
            txt値引対象２.NnsExitCheck = True
            txtゾーン.NnsExitCheck = True
            txt免税区分.NnsExitCheck = True
            txt税番号２.NnsExitCheck = True
            txt税番号３.NnsExitCheck = True
            Exit Sub
        End If

        ' Only 終了, 中止 and 担当 turn off the exit check on the active box, so the field is not
        ' checked when it is left to press one of those keys.
        If Not (intI = F終了 Or intI = F中止 Or intI = F担当) Then
            Exit Sub
        End If

        ' The active control's Tag picks the box. Tags that are not in the list below change
        ' nothing.
        intTab = CType(Me.ActiveControl.Tag, Integer)

        '強制OFF
        Select Case intTab
            Case 2
                txt部門.NnsExitCheck = False
            Case 5
                txt分類.NnsExitCheck = False
            Case 6
                txt部門区分１.NnsExitCheck = False
            Case 7
                txt部門区分２.NnsExitCheck = False
            Case 8
                txt在庫更新.NnsExitCheck = False
            Case 9
                txtマイナス部門.NnsExitCheck = False
            Case 10
                txt部門原価率.NnsExitCheck = False
            Case 11
                txt委託区分.NnsExitCheck = False
            Case 12
                txt消化区分.NnsExitCheck = False
            Case 13
                txt委託仕入先.NnsExitCheck = False
            Case 14
                txt顧客履歴.NnsExitCheck = False
            Case 15
                txt顧客更新.NnsExitCheck = False
            Case 16
                txt顧客ポイント.NnsExitCheck = False
            Case 17
                txt税区分売上.NnsExitCheck = False
            Case 18
                txt税区分仕入.NnsExitCheck = False
            Case 19
                txt税番号.NnsExitCheck = False
            Case 20
                txt売上値引率.NnsExitCheck = False
            Case 21
                txt売上値引開始.NnsExitCheck = False
            Case 22
                txt売上値引終了.NnsExitCheck = False
            Case 23
                txt値引対象１.NnsExitCheck = False
            Case 24
                txt値引対象２.NnsExitCheck = False
            Case 25
                txtゾーン.NnsExitCheck = False
            Case 28
                txt免税区分.NnsExitCheck = False
            Case 33
                txt税番号２.NnsExitCheck = False
            Case 34
                txt税番号３.NnsExitCheck = False
        End Select

        ' When an error is already flagged and no button flag is set, the cancel flag makes the
        ' next guarded LostFocus skip its validation.
        If mblnERR_On = True And mblnFButton_On = False Then
            mblnChk_Cancel = True
        End If

    End Sub

#End Region

#Region " ファンクションキー押下時処理 "
    '**********************************************************************
    '* 機能:
    '*      ﾌｧﾝｸｼｮﾝｷｰのON設定のあるキーが押された場合に処理を行なう。
    '*
    '* 入力:
    '*      e         :  ファンクションキーの位置
    '*                   1,2,3....
    '*
    '* 出力:
    '*
    '**********************************************************************
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        ' The value received is the key position already mapped by CntFP, for example 1 for F1
        ' from the KeyDown arithmetic.
        If e = F終了 Then
            '終了
            Me.Close()
        ElseIf e = F中止 Then
            ' 中止 clears the screen through sub画面初期化 and leaves the current mode as it is.
            Call sub画面初期化()

        ElseIf e = Fフリー Then
            'フリー設定
            mint処理区分 = フリー
            ' Each mode key only stores the mode and calls sub処理区分画面設定, which recolours the form
            ' and refocuses mconCONTROL.
            Call sub処理区分画面設定()

        ElseIf e = F新規 Then
            '新規設定
            mint処理区分 = 新規
            Call sub処理区分画面設定()
        ElseIf e = F変更 Then
            '変更設定
            mint処理区分 = 変更
            Call sub処理区分画面設定()
        ElseIf e = F削除 Then
            '削除設定
            mint処理区分 = 削除
            Call sub処理区分画面設定()
        ElseIf e = F出力 Then
            '印刷
            Dim objOUT As New frmBUMON_Out.mFrmBUMON_OUT
            With objOUT
                ' Output mode 1 against master kind 5 is opened, with condition 1 labelled 分類 and
                ' covering 0 to 9999 as its starting range.
                .mintInMode = 1                                         'モード選択
                .mintInMaster = 5                                       '問い合わせるマスターの種類
                .mintInKaisya = gintIni会社

                ' The cancel flag is set before the modal dialog takes focus, so txt部門_LostFocus
                ' skips its check when focus leaves.
                mblnChk_Cancel = True

                Dim intI As Integer
                ' All 50 有効 flags are switched on for the output dialog.
                For intI = 1 To 50
                    .mblnIn有効(intI) = True
                Next intI
                .mblnInCond1_Flag = True                                '抽出条件が使用可能か
                .mstrInCond1_Name = "分類:"                           '抽出条件の項目名称
                .mlngInCond1_From = 0                                   '抽出条件の初期値
                .mlngInCond1_To = 9999                                  '抽出条件の初期値

                .mblnInCond2_Flag = False                               '抽出条件が使用可能か
                .mstrInCond2_Name = ""                                  '抽出条件の項目名称
                .mlngInCond2_From = 0                                   '抽出条件の初期値
                .mlngInCond2_To = 9999                                  '抽出条件の初期値

                .mcnnMate = gobjCommDB.mcnnMate                         'コネクション

                .ShowDialog()
                objOUT = Nothing
                .mintInMode = 0
            End With

        ElseIf e = F検索 Then
            '場所情報
            Call subHome_Key_Down(2)

        ElseIf e = F実行 Then
            ' When the NnsTextBox error flag is set, execution is refused and focus moves to the
            ' next control. Otherwise sub実行処理 runs.
            If NnsTextBox.NnsTextBox.NnsErrValueSh Then
                'エラー
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Else
                Call sub実行処理()
            End If

        ElseIf e = F担当 Then
            ' Index 0 of mudt項目Data drives the staff lookup. subHome_Key_Down treats intTag 0
            ' specially when the lookup is cancelled.
            mblnChk_Cancel = True
            Call subHome_Key_Down(0)

        ElseIf e = F設定 Then
            ' The settings dialog is modal and disposed straight after it closes.
            Dim objOUT As New FrmMT1205_設定
            objOUT.ShowDialog()
            objOUT.Dispose()
            objOUT = Nothing

            ' The panel is forced back to set 1 after the dialog, whatever Shift state was last
            ' seen.
            CntFP.cntsubFP_Disp(1)
        End If

        e = 0

    End Sub

#End Region

#Region "ｴﾃﾞｨｯﾄﾓｰﾄﾞ設定処理 "
    '*******************************************************************************
    '* 機能： ｴﾃﾞｨｯﾄﾓｰﾄﾞ設定処理
    '*          (Form Inital時に呼ばれる)
    '******************************************************************************
    Private Sub sub処理区分画面設定()

        'タイトル
        Select Case mint処理区分
            ' Each mode sets the form background and the mode label's colour and text from the
            ' shared gcolB*, gcolF* and gstr* values.
            Case フリー
                BackColor = gcolBフリー
                lbl処理区分.ForeColor = gcolFフリー
                lbl処理区分.Text = gstrフリー処理

            Case 新規
                BackColor = gcolB新規
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF新規
                lbl処理区分.Text = gstr新規処理


            Case 変更
                BackColor = gcolB変更
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF変更
                lbl処理区分.Text = gstr変更処理

            Case 削除
                BackColor = gcolB削除
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF削除
                lbl処理区分.Text = gstr削除処理

            Case 出力
                BackColor = gcolB印字
                lbl処理区分.Text = gstr印字処理
                lbl処理区分.ForeColor = gcolF印字
                lbl処理区分.Text = gstr印字処理

        End Select

        ' mconCONTROL must refer to a focusable control before this method runs, because every
        ' mode change ends by focusing it.
        mconCONTROL.Focus()

    End Sub
#End Region

#Region "Ｈｏｍｅキー押下時（詳細検索）処理"
    '**********************************************************************
    '* 機能：指定項目の詳細検索処理
    '*
    '* 入力：intTag  :  検索対象項目
    '*
    '* 出力：なし
    '*
    '**********************************************************************
    Private Sub subHome_Key_Down(ByVal intTag As Integer)

        Dim intHome As Integer

        ' intHome is the master kind for the field with this Tag: 5 for 部門, 6 for 分類, 8 for the
        ' consignment supplier, 14 for staff and 25 for the tax number, as the result handling
        ' below shows.
        intHome = mudt項目Data(intTag).mintHome

        ' A 部門 search uses the BUMON output form in selection mode only when gintIni検索 is 1. Every
        ' other case goes to the generic master lookup form.
        If intHome = 5 And gintIni検索 = 1 Then
            Dim objOUT As New frmBUMON_Out.mFrmBUMON_OUT
            With objOUT
                '--------------------
                '抽出条件選択区分
                '--------------------
                .mblnInCond1_Flag = True    '条件１を使用する
                .mstrInCond1_Name = "分類:" '条件１の項目名称設定
                .mlngInCond1_From = 0       '条件１の初期値設定
                .mlngInCond1_To = 9999      '条件１の初期値設定

                .mblnInCond2_Flag = False   '条件２を使用しない
                .mstrInCond2_Name = ""      '条件２の項目名称設定
                .mlngInCond2_From = 0       '条件２の初期値設定
                .mlngInCond2_To = 0      '条件２の初期値設定

                .mintInMode = 0          'モード選択
                .mintInMaster = intHome  '問い合わせるマスターの種類
                .mintInKaisya = gintIni会社  '会社
                mblnChk_Cancel = True

                ' Slot 0 of the form-level mbln有効 array is switched on before the array is handed
                ' to the dialog.
                mbln有効(0) = True
                .mblnIn有効 = mbln有効
                .mbln選択 = True

                .mcnnMate = gobjCommDB.mcnnMate '　コネクション
                .ShowDialog()

                objOUT = Nothing

                .mbln選択 = False
                ' A chosen code fills txt部門 with four digits, so 12 becomes "0012", and focus then
                ' moves on.
                If .mblnOutFlag = True Then
                    txt部門.Text = Format(.mlngOutCD, "0000")
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If
            End With

        Else
            Dim objHOME As New frmMASTER_GET.mfrmMASTER_GET

            With objHOME
                '共通クラス
                .mobjCmn = gobjCommDB
                '　コネクション
                .mcnnMate = gobjCommDB.mcnnMate
                '条件１
                .mblnInCond1_Flag = False
                .mstrInCond1_Name = ""
                .mlngInCond1_From = 0
                .mlngInCond1_To = 0
                '条件２
                .mblnInCond2_Flag = False
                .mstrInCond2_Name = ""
                .mlngInCond2_From = 0
                .mlngInCond2_To = 0
                '問い合わせるマスターの種類
                .mintInMaster = intHome
                '会社
                .mintInKaisya = gintIni会社

                mblnChk_Cancel = True

                ' Master kind 5 also gets a 分類 condition with a 0 to 9999 range. Other kinds keep
                ' both conditions switched off.
                Select Case .mintInMaster
                    Case 5
                        '--------------------
                        '抽出条件選択区分
                        '--------------------
                        .mblnInCond1_Flag = True    '条件１を使用する
                        .mstrInCond1_Name = "分類:" '条件１の項目名称設定
                        .mlngInCond1_From = 0       '条件１の初期値設定
                        .mlngInCond1_To = 9999      '条件１の初期値設定
                End Select

                ' The dialog is made taller when conditions are shown: 500 for condition 1, and
                ' 525 when condition 2 is also on.
                If .mblnInCond1_Flag = True Then
                    .Height = 500
                    If .mblnInCond2_Flag = True Then
                        .Height = 525
                    End If
                End If
                .ShowDialog()


                ' Each returned code goes to its own field, formatted as four digits. The tax
                ' number uses "00", so 3 becomes "03".
                If .mblnOutFlag = True Then

                    Select Case .mintInMaster
                        Case 5
                            txt部門.Text = Format(.mlngOutCD, "0000")
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case 6
                            txt分類.Text = Format(.mlngOutCD, "0000")
                            lbl分類名称.Text = objHOME.mstrOutNM
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case 8
                            txt委託仕入先.Text = Format(.mlngOutCD, "0000")
                            lbl委託仕入先名称.Text = objHOME.mstrOutNM
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case 14
                            ' The chosen staff number is written to header slot 8 before
                            ' subTANTO_Get(True) runs. The function keys are then restored from
                            ' the Fkey snapshot and focus goes back to txt部門.
                            CntHP.mcntHP_NAME(8) = Format(.mlngOutCD, "0000")
                            Call subTANTO_Get(True)
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                            Call subFkey_Function()
                            txt部門.Focus()
                        Case 25
                            '税番号
                            txt税番号.Text = Format(.mlngOutCD, "00")
                            lbl税番号名称.Text = objHOME.mstrOutNM
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case Else
                    End Select

                Else
                    ' When a staff lookup (intTag 0) is cancelled, the saved key enable flags are
                    ' restored too.
                    If intTag = 0 Then
                        Call subFkey_Function()
                    End If


                End If

                objHOME = Nothing
            End With

        End If

    End Sub
#End Region

#Region "部門・ロストフォーカス処理"
    '**********************************************************************
    '*                部門・ロストフォーカス処理
    '*
    '*      機能:   入力された部門が適正かをチェックする
    '*              漢字・仮名等を表示する
    '*      入力:   なし
    '*
    '**********************************************************************
    Private Sub txt部門_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門.LostFocus

        Dim int部門 As Integer
        Dim bln部門判定 As Boolean

        ' The control that is taking focus is recorded first, so it is updated even when
        ' validation is skipped.
        mconCONTROL = Me.ActiveControl

        '項目チェック
        If mblnChk_Cancel = True Or txt部門.NnsErrValue = True Then

        ElseIf txt部門.Text = Nothing Then
            '必須入力です
            txt部門.Focus()
            ' An empty 部門 is refused: focus is pulled back and the error flag is raised, which
            ' CntFP_cntFkey_Mouse later reads.
            mblnERR_On = True

        Else
            '入力された部門を取得
            int部門 = CInt(Mid(txt部門.Text, 1, 5))

            '部門オブジェクトにキーをセット
            ReDim gobjBumon.mudtBUMON(0)
            ' gobjBumon is re-dimensioned to a single record keyed by company and code before the
            ' read. For "0012", Mid takes up to 5 characters and CInt gives 12.
            With gobjBumon
                .mudtBUMON(0).mintKAISYA = gintIni会社
                .mudtBUMON(0).mintCD = int部門
            End With

            '部門マスタをリードする
            bln部門判定 = gobjBumon.fnc部門_get()
            ' A found record goes to sub部門判定_Get and a missing one to sub部門判定_Noget, both given
            ' the parsed code.
            If bln部門判定 = True Then
                Call sub部門判定_Get(int部門)
            Else
                Call sub部門判定_Noget(int部門)
            End If
        End If
        ' The cancel flag is cleared on every path, so each time it is set it covers exactly one
        ' LostFocus.
        mblnChk_Cancel = False

    End Sub
#End Region


End Class
