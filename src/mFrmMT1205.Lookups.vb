' Handles the lookups on the 部門 maintenance form once a code is entered or a field loses focus.
' sub部門判定_Get and sub部門判定_Noget check the current 処理区分 to decide whether to edit an existing
' record or start a new one. They then fill the text boxes either from gobjBumon or from the
' mstrNewSet defaults in mudt項目Data, and set the function keys. The other handlers check one code
' field each against a shared global lookup object and show the name found in a label. mblnERR_On
' reports whether the last check failed, and a set mblnChk_Cancel skips the next lookup; each
' check resets mblnChk_Cancel at its end.
Option Strict Off
Option Explicit On

Imports cntFkeyPanel
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Text

Partial Public Class mFrmMT1205
    Inherits System.Windows.Forms.Form

    '部門判定処理
    Private Sub sub部門判定_Get(ByVal intBumon As Integer)

        ' A found record is accepted only in フリー, 変更 or 削除 mode. In any other mode the Else branch
        ' reports the code as already registered, clears it and returns focus for re-entry.
        If mint処理区分 = フリー Or mint処理区分 = 変更 Or mint処理区分 = 削除 Then
            Call sub部門内容表示()

            lbl部門コメント.Text = ""

            ' フリー is promoted to 変更 before sub処理区分画面設定 runs, so the screen is set up in edit mode.
            ' 削除 is left as it is.
            If mint処理区分 = フリー Then mint処理区分 = 変更

            '画面項目設定ファンクション
            Call sub処理区分画面設定()

            'ファンクションキー設定
            Fkey(F終了) = False
            ' In edit or delete mode only 中止, 変更, 削除 and 実行 are enabled. The array takes effect
            ' only when subFkey_Function is called below.
            Fkey(F中止) = True
            Fkey(Fフリー) = False
            Fkey(F新規) = False
            Fkey(F変更) = True
            Fkey(F削除) = True
            Fkey(F出力) = False
            Fkey(F検索) = False
            Fkey(F実行) = True
            Fkey(F担当) = False
            Fkey(F設定) = False

            Call subFkey_Function()

            mblnERR_On = False
            txt漢字.Focus()
            ' The code box is locked once a code is accepted, so the key cannot change while the
            ' record is edited. mintBumon keeps the accepted code.
            txt部門.Enabled = False
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
            mintBumon = intBumon

        Else
            ' The code is padded to four digits here, for example 12 becomes "0012".
            lbl部門コメント.Text = Format(intBumon, "0000") & " は登録済みです。"
            Call MsgBox("すでに部門登録済みです。", MsgBoxStyle.OkOnly, "注意")
            mblnERR_On = True
            txt部門.Text = ""
            txt部門.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Counterpart for a code with no record. It runs only in フリー or 新規 mode, switches to 新規, and
    ''' loads each field from the mstrNewSet default at that item's index in mudt項目Data.
    ''' </summary>
    Private Sub sub部門判定_Noget(ByVal intBumon As Integer)

        If mint処理区分 = フリー Or mint処理区分 = 新規 Then
            lbl部門コメント.Text = ""
            mint処理区分 = 新規
            txt漢字.Text = mudt項目Data(3).mstrNewSet
            txt仮名.Text = mudt項目Data(4).mstrNewSet
            ' Each default is trimmed and converted with CInt or CDec before formatting, so a
            ' blank or non-numeric default throws. Only item 28 is guarded below. For example "5"
            ' formatted with "0000" gives "0005".
            txt分類.Text = Format(CInt(mudt項目Data(5).mstrNewSet.Trim), "0000")
            txt部門区分１.Text = Format(CInt(mudt項目Data(6).mstrNewSet.Trim), "0")
            txt部門区分２.Text = Format(CInt(mudt項目Data(7).mstrNewSet.Trim), "0")
            txt在庫更新.Text = Format(CInt(mudt項目Data(8).mstrNewSet.Trim), "0")
            txtマイナス部門.Text = Format(CInt(mudt項目Data(9).mstrNewSet.Trim), "0")
            ' With "####0.00", a default of 3.5 is shown as "3.50".
            txt部門原価率.Text = Format(CDec(mudt項目Data(10).mstrNewSet.Trim), "####0.00")
            txt委託区分.Text = Format(CInt(mudt項目Data(11).mstrNewSet.Trim), "0")
            txt消化区分.Text = Format(CInt(mudt項目Data(12).mstrNewSet.Trim), "0")
            txt委託仕入先.Text = Format(CInt(mudt項目Data(13).mstrNewSet.Trim), "000000")
            txt顧客履歴.Text = Format(CInt(mudt項目Data(14).mstrNewSet.Trim), "0")
            txt顧客更新.Text = Format(CInt(mudt項目Data(15).mstrNewSet.Trim), "0")
            txt顧客ポイント.Text = Format(CInt(mudt項目Data(16).mstrNewSet.Trim), "00")
            txt税区分売上.Text = Format(CInt(mudt項目Data(17).mstrNewSet.Trim), "0")
            txt税区分仕入.Text = Format(CInt(mudt項目Data(18).mstrNewSet.Trim), "0")
            txt税番号.Text = Format(CInt(mudt項目Data(19).mstrNewSet.Trim), "00")
            txt売上値引率.Text = Format(CDec(mudt項目Data(20).mstrNewSet.Trim), "####0.00")
            ' Dates are held as eight-digit integers, so 12345678 is shown as "1234/56/78".
            txt売上値引開始.Text = Format(CInt(mudt項目Data(21).mstrNewSet.Trim), "0000/00/00")
            txt売上値引終了.Text = Format(CInt(mudt項目Data(22).mstrNewSet.Trim), "0000/00/00")
            txt値引対象１.Text = Format(CInt(mudt項目Data(23).mstrNewSet.Trim), "0")
            txt値引対象２.Text = Format(CInt(mudt項目Data(24).mstrNewSet.Trim), "0")
            txtゾーン.Text = Format(CInt(mudt項目Data(25).mstrNewSet.Trim), "000")

            ' A blank default for item 28 is replaced with "0" in mudt項目Data itself, so later new
            ' entries also see "0".
            If Trim(mudt項目Data(28).mstrNewSet) = "" Then
                mudt項目Data(28).mstrNewSet = "0"
            End If

            txt免税区分.Text = Format(CInt(mudt項目Data(28).mstrNewSet.Trim), "0")
            Call Sub免税区分名称_Get(CInt(txt免税区分.Text))

            txt税番号２.Text = Format(CInt(mudt項目Data(33).mstrNewSet.Trim), "00")
            txt税番号３.Text = Format(CInt(mudt項目Data(34).mstrNewSet.Trim), "00")

            '画面項目設定ファンクション
            Call sub処理区分画面設定()

            'ファンクションキー設定
            Fkey(F終了) = False
            ' In new-entry mode only 中止 and 実行 are enabled.
            Fkey(F中止) = True
            Fkey(Fフリー) = False
            Fkey(F新規) = False
            Fkey(F変更) = False
            Fkey(F削除) = False
            Fkey(F出力) = False
            Fkey(F検索) = False
            Fkey(F実行) = True
            Fkey(F担当) = False
            Fkey(F設定) = False
            mblnERR_On = False
            txt部門.Enabled = False
            Call subFkey_Function()

            txt部門.Focus()
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
            mintBumon = intBumon
        Else
            lbl部門コメント.Text = CStr(intBumon) & " は未登録です。"
            Call MsgBox("部門は未登録です。", MsgBoxStyle.OkOnly, "注意")
            mblnERR_On = True
            txt部門.Text = ""
            txt部門.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Copies the first element of gobjBumon.mudtBUMON into the fields. The name lookups are called
    ''' with True, so an unknown stored code only sets a "未登録" label and does not hold focus or
    ''' leave mblnERR_On set.
    ''' </summary>
    Private Sub sub部門内容表示()

        ' 部門内容表示
        With gobjBumon
            txt漢字.Text = .mudtBUMON(0).mstrNM
            txt仮名.Text = .mudtBUMON(0).mstrKANA
            txt分類.Text = Format(.mudtBUMON(0).mintGRUP, "0000")

            ' The category name is looked up right after txt分類 is filled. subBUNRI_Get writes the
            ' code back unpadded, so "0012" becomes "12".
            Call subBUNRI_Get(True)

            txt部門区分１.Text = Format(.mudtBUMON(0).mintBKUBN1, "0")
            txt部門区分２.Text = Format(.mudtBUMON(0).mintBKUBN2, "0")
            txt在庫更新.Text = Format(.mudtBUMON(0).mintZKUBN, "0")
            txtマイナス部門.Text = Format(.mudtBUMON(0).mintMKUBN, "0")
            txt部門原価率.Text = Format(.mudtBUMON(0).mdecGENKARITU, "####0.00")
            txt委託区分.Text = Format(.mudtBUMON(0).mintIKUBN, "0")
            txt消化区分.Text = Format(.mudtBUMON(0).mintSYOKA, "0")
            txt委託仕入先.Text = Format(.mudtBUMON(0).mintISIIRE, "000000")

            Call subSiire_Get(True)

            txt顧客履歴.Text = Format(.mudtBUMON(0).mintKRRKI, "0")
            txt顧客更新.Text = Format(.mudtBUMON(0).mintKYKF, "0")
            txt顧客ポイント.Text = Format(.mudtBUMON(0).mintPBAISU, "00")

            Call subPoint_Get(True)

            txt税区分売上.Text = Format(.mudtBUMON(0).mintURITAX, "0")
            txt税区分仕入.Text = Format(.mudtBUMON(0).mintSIRTAX, "0")
            txt税番号.Text = Format(.mudtBUMON(0).mintTAXNO, "00")
            txt税番号２.Text = Format(.mudtBUMON(0).mintTAXNO2, "00")
            txt税番号３.Text = Format(.mudtBUMON(0).mintTAXNO_D, "00")

            ' Only txt税番号 is checked here. The labels for 税番号２ and 税番号３ are filled only by their
            ' own LostFocus handlers.
            Call subTaxmf_Get(True)
            txt売上値引率.Text = Format(.mudtBUMON(0).mDECNBRITU, "####0.00")
            txt売上値引開始.Text = Format(.mudtBUMON(0).mintNBSDATE, "0000/00/00")
            txt売上値引終了.Text = Format(.mudtBUMON(0).mintNBEDATE, "0000/00/00")
            txt値引対象１.Text = Format(.mudtBUMON(0).mintNKUBN1, "0")
            txt値引対象２.Text = Format(.mudtBUMON(0).mintNKUBN2, "0")
            txtゾーン.Text = Format(.mudtBUMON(0).mintZONE, "000")
            txt免税区分.Text = Format(.mudtBUMON(0).mintMENKUBN, "0")
            Call Sub免税区分名称_Get(CInt(txt免税区分.Text))
        End With

    End Sub

    ''' <summary>
    ''' Reads the 担当 code from slot 8 of CntHP and checks it through gobjTanto. When blnCheck is
    ''' True and the person has a non-zero password, a modal gobjPassWord dialog is shown and the
    ''' two values must match before subTANTO_OK runs.
    ''' </summary>
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)

        Dim blnRtn As Boolean
        Dim lngTANTO As Long

        ' The flag starts as failed and is cleared only inside subTANTO_OK.
        mblnERR_On = True

        If mblnChk_Cancel = False Then
            lngTANTO = CLng(CntHP.mcntHP_NAME(8))
            gobjTanto.mintKAISYA = gintIni会社
            gobjTanto.mlngCD = lngTANTO
            blnRtn = gobjTanto.fncTANTO_Check()

            If blnRtn = True Then
                If blnCheck = False Then
                    Call subTANTO_OK(lngTANTO)
                Else
                    ' A stored password of 0 means no password prompt is shown.
                    If gobjTanto.mintPassWord = 0 Then
                        Call subTANTO_OK(lngTANTO)
                    Else
                        gobjPassWord.ShowDialog()
                        If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                            Call subTANTO_OK(lngTANTO)
                        Else
                            Call MsgBox("パスワードが違います。担当者入力できません", MsgBoxStyle.OkOnly)
                            mblnERR_On = True
                            Call subHome_Key_Down(0)
                        End If
                    End If
                End If
            Else
                ' For an unknown code, the name slot shows a message and subHome_Key_Down(0) is
                ' called.
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                mblnERR_On = True
                Call subHome_Key_Down(0)
            End If
        End If

        ' The panel is redrawn and the cancel flag cleared even when the check was skipped.
        CntHP.mcntHP_Disp()
        mblnChk_Cancel = False

    End Sub

    ''' <summary>
    ''' Writes the code back padded to five digits (42 becomes "00042") with the person's name. It
    ''' stores the code and level in the globals glngIni担当者 and gintIni担当Level, then calls
    ''' sub画面項目セット処理.
    ''' </summary>
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)

        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "00000")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel

        mblnERR_On = False
        '2009/09/08    Start
        If txt部門.Enabled = True Then
            '2009/09/08    End
            txt部門.Focus()
            '2009/09/08   Start
        Else
            ' When the code box is locked because a code was already accepted, focus moves to the
            ' next tab-stop control after it instead.
            SelectNextControl(txt部門, True, True, True, True)
        End If
        '2009/09/08   End

        Call sub画面項目セット処理()

    End Sub

    Private Sub txt分類_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt分類.LostFocus

        Call subBUNRI_Get(False)

    End Sub

    ''' <summary>
    ''' Blank input is skipped. Any other text must convert with CInt.
    ''' </summary>
    Private Sub txt免税区分_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt免税区分.LostFocus
        If Trim(txt免税区分.Text) = Nothing Then
            Exit Sub
        End If

        Call Sub免税区分名称_Get(CInt(txt免税区分.Text))
    End Sub

    ''' <summary>
    ''' Looks up the given number under main key 60 of gobjSName. A miss leaves the label empty, and
    ''' mblnERR_On is not changed.
    ''' </summary>
    Private Sub Sub免税区分名称_Get(ByVal intSub As Integer)

        Dim blnRtn As Boolean

        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = 60
            .mlngSub = intSub
            blnRtn = .fncSname_Check()
            If blnRtn = True Then
                lbl免税区分名称.Text = .mstrSname_Name
            Else
                lbl免税区分名称.Text = ""
            End If
        End With

    End Sub

    ''' <summary>
    ''' Shared pattern for the code checks. A found code sets the name label, clears mblnERR_On and
    ''' moves focus on. An unknown code shows "未登録"; with ERR_OK True focus still moves on and the
    ''' error is cleared, and with False focus stays and the error remains.
    ''' </summary>
    Private Sub subBUNRI_Get(ByVal ERR_OK As Boolean)

        Dim intBunri As Integer
        Dim blnRTN As Boolean

        mblnERR_On = True

        ' The empty branch skips the lookup on cancel or when the control reports its own input
        ' error, so mblnERR_On stays True.
        If mblnChk_Cancel = True Or txt分類.NnsErrValue = True Then
        ElseIf txt分類.Text = Nothing Then
            txt分類.Focus()
            mblnERR_On = True
        Else
            ' Only the first six characters are converted, and the result is written back without
            ' padding.
            intBunri = CInt(Mid(txt分類.Text, 1, 6))
            gobjBunri.mintKAISYA = gintIni会社
            gobjBunri.mintCD = intBunri
            blnRTN = gobjBunri.fncBUNRI_Check()

            If blnRTN = True Then
                txt分類.Text = CStr(intBunri)
                lbl分類名称.Text = gobjBunri.mstrBUNRI_Name
                mblnERR_On = False
                Call SelectNextControl(txt分類, True, True, True, True)
            Else
                lbl分類名称.Text = "分類未登録"
                txt分類.SelectAll()
                If ERR_OK = True Then
                    mblnERR_On = False
                    Call SelectNextControl(txt分類, True, True, True, True)
                Else
                    txt分類.Focus()
                    mblnERR_On = True
                End If
            End If
        End If

        mblnChk_Cancel = False

    End Sub

    ''' <summary>
    ''' The furigana is appended to txt仮名. Characters are then dropped from the end until the
    ''' Shift_JIS byte count is at most 20, with full-width kana counting 2 bytes each. For example,
    ''' 11 full-width characters make 22 bytes, so one is removed. Empty furigana clears the field.
    ''' </summary>
    Private Sub Txt漢字_NnsFurigana(ByVal strFurigana As String) Handles txt漢字.NnsFurigana

        If strFurigana <> "" Then
            txt仮名.Text = txt仮名.Text & strFurigana
            Do While Shift_JIS.GetByteCount(txt仮名.Text) > 20
                txt仮名.Text = Mid(txt仮名.Text, 1, Len(txt仮名.Text) - 1)
            Loop
        Else
            txt仮名.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' An empty field keeps focus. Otherwise, when 委託区分 is 0 an unknown supplier is tolerated; any
    ''' other value makes the check strict. CInt on a blank 委託区分 throws.
    ''' </summary>
    Private Sub txt委託仕入先_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt委託仕入先.LostFocus
        If txt委託仕入先.Text = Nothing Then
            txt委託仕入先.Focus()
            mblnERR_On = True
            Exit Sub
        Else
            If CInt(txt委託区分.Text) = 0 Then
                Call subSiire_Get(True)
            Else
                Call subSiire_Get(False)
            End If
        End If
    End Sub

    Private Sub subSiire_Get(ByVal ERR_OK As Boolean)
        Dim intSIIRE As Integer
        Dim blnRTN As Boolean

        mblnERR_On = True

        If mblnChk_Cancel = True Or txt委託仕入先.NnsErrValue = True Then
        ElseIf txt委託仕入先.Text = Nothing Then
            txt委託仕入先.Focus()
            mblnERR_On = True
        Else
            ' The first six characters are used as the supplier code, which is written back
            ' without padding when found.
            intSIIRE = CInt(Mid(txt委託仕入先.Text, 1, 6))
            gobjSiire.mintKAISYA = gintIni会社
            gobjSiire.mintCD = intSIIRE
            blnRTN = gobjSiire.fncSIIRE_Check()

            If blnRTN = True Then
                txt委託仕入先.Text = CStr(intSIIRE)
                lbl委託仕入先名称.Text = gobjSiire.mstrSIIRE_Name
                mblnERR_On = False
                Call SelectNextControl(txt委託仕入先, True, True, True, True)
            Else
                lbl委託仕入先名称.Text = "委託仕入先未登録"
                txt委託仕入先.SelectAll()
                If ERR_OK = True Then
                    mblnERR_On = False
                    Call SelectNextControl(txt委託仕入先, True, True, True, True)
                Else
                    txt委託仕入先.Focus()
                    mblnERR_On = True
                End If
            End If
        End If

        mblnChk_Cancel = False

    End Sub

    Private Sub txt税番号_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt税番号.LostFocus

        Call subTaxmf_Get(False)

    End Sub

    Private Sub txt税番号２_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt税番号２.LostFocus

        ' These two tax numbers only get a name label. Focus and mblnERR_On are not affected.
        lbl税番号名称２.Text = FncTAX名称_Get(txt税番号２.Text)

    End Sub

    Private Sub txt税番号３_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt税番号３.LostFocus

        lbl税番号名称３.Text = FncTAX名称_Get(txt税番号３.Text)

    End Sub

    Private Sub subTaxmf_Get(ByVal ERR_OK As Boolean)
        Dim intTaxmf As Integer
        Dim blnRTN As Boolean

        mblnERR_On = True

        If mblnChk_Cancel = True Or txt税番号.NnsErrValue = True Then
        ElseIf txt税番号.Text = Nothing Then
            txt税番号.Focus()
            mblnERR_On = True
        Else
            ' A found code is written back as two digits, for example "5" becomes "05".
            intTaxmf = CInt(Mid(txt税番号.Text, 1, 6))
            gobjTaxmf.mintKAISYA = gintIni会社
            gobjTaxmf.mintCD = intTaxmf
            blnRTN = gobjTaxmf.fncTAXMF_Check()

            If blnRTN = True Then
                txt税番号.Text = Format(intTaxmf, "00")
                lbl税番号名称.Text = gobjTaxmf.mstrTAXMF_Name
                mblnERR_On = False
                Call SelectNextControl(txt税番号, True, True, True, True)
            Else
                lbl税番号名称.Text = "税番号未登録"
                txt税番号.SelectAll()
                If ERR_OK = True Then
                    mblnERR_On = False
                    Call SelectNextControl(txt税番号, True, True, True, True)
                Else
                    txt税番号.Focus()
                    mblnERR_On = True
                End If
            End If
        End If

        mblnChk_Cancel = False

    End Sub

    ''' <summary>
    ''' Returns "" for blank input or an unknown number. It reuses gobjTaxmf, so it overwrites the
    ''' key fields used by subTaxmf_Get.
    ''' </summary>
    Private Function FncTAX名称_Get(ByVal strTAXNO As String) As String

        Dim strName As String = ""
        Dim blnRtn As Boolean

        If Trim(strTAXNO) = Nothing Then
            Return strName
        End If

        With gobjTaxmf
            .mintKAISYA = gintIni会社
            .mintCD = CInt(strTAXNO)
            blnRtn = .fncTAXMF_Check()
            If blnRtn = True Then
                strName = Trim(.mstrTAXMF_Name)
            End If
        End With

        Return strName

    End Function

    Private Sub txt顧客ポイント_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt顧客ポイント.LostFocus
        ' Always called with True, so an unknown value never holds focus here.
        Call subPoint_Get(True)
    End Sub

    Private Sub subPoint_Get(ByVal ERR_OK As Boolean)
        Dim intTONO As Integer
        Dim blnRTN As Boolean

        mblnERR_On = True
        If mblnChk_Cancel = True Or txt顧客ポイント.NnsErrValue = True Then
        ElseIf txt顧客ポイント.Text = Nothing Then
            txt顧客ポイント.Focus()
            mblnERR_On = True
        Else
            intTONO = CInt(txt顧客ポイント.Text)

            ' A value of 0 needs no lookup and shows a fixed label instead.
            If intTONO = 0 Then
                lbl顧客ポイント名称.Text = "ポイント付加しない"
                mblnERR_On = False
                Call SelectNextControl(txt顧客ポイント, True, True, True, True)
            Else

                With gobjSName
                    .mintKaisya = gintIni会社
                    ' Points are looked up under main key 28 of gobjSName.
                    .mintMain = 28
                    .mlngSub = intTONO
                    blnRTN = .fncSname_Check()
                End With

                If blnRTN = True Then
                    lbl顧客ポイント名称.Text = gobjSName.mstrSname_Name
                    mblnERR_On = False
                    Call SelectNextControl(txt顧客ポイント, True, True, True, True)
                Else
                    lbl顧客ポイント名称.Text = "顧客ポイント　未登録"
                    txt顧客ポイント.SelectAll()
                    If ERR_OK = True Then
                        mblnERR_On = False
                        Call SelectNextControl(txt顧客ポイント, True, True, True, True)
                    Else
                        txt顧客ポイント.Focus()
                        mblnERR_On = True
                    End If
                End If
            End If
        End If

        mblnChk_Cancel = False

    End Sub

    Private Sub lbl値引対象２コメント_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl値引対象２コメント.Click

    End Sub

#Region "Xml"

    ''' <summary>
    ''' When gintSYS_TYPE is 1, the definition file is first looked for in mstrSYSTEM_DIR and then
    ''' in gstrAPL_PATH if it is not there. Any other type uses gstrAPL_PATH directly. The file is
    ''' read as Shift_JIS.
    ''' </summary>
    Private Sub subXml_画面定義_Read()

        Dim objStreamReader As System.IO.StreamReader

        With gobjCommDB
            If .gintSYS_TYPE = 1 Then
                mstrXml画面定義_File = .mstrSYSTEM_DIR & mstr画面定義_File

                If System.IO.File.Exists(mstrXml画面定義_File) = False Then
                    mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File
                End If

            Else
                mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File
            End If
        End With

        objStreamReader = New System.IO.StreamReader(mstrXml画面定義_File, Shift_JIS)

        Try
            ' The result is cast to XmlData. The reader is closed before conversion to item data,
            ' and conversion runs only when deserializing succeeds. On failure, message 90/90 is
            ' shown if it can be fetched, and the reader is still closed.
            mXml画面定義 = CType(serializer.Deserialize(objStreamReader), XmlData)

            '読込んだデータを項目定義形式に変換
            objStreamReader.Close()
            subXml_to_項目Data()
        Catch ex As Exception
            With gobjCommDB
                If .FncGET_MSG(90, 90) Then MsgBox(.mstrMsg_1)
            End With
            objStreamReader.Close()
        End Try

    End Sub

#End Region

End Class
