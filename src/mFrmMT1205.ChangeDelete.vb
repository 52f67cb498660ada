' Copies the department maintenance form's inputs into the first record of the shared gobjBumon
' object, then submits them through fncCreateTransa as a change (code 2) or a delete (code 3). The
' Boolean result of that call is returned to the caller. A third routine resets the form to its
' starting state. Both submit routines stamp the operator, company, department code (mintBumon),
' terminal and program ID before submitting. The reset sets mintBumon back to 0, so a submit made
' after a reset would be keyed with department 0.
Imports System.Data.OracleClient
Imports WelvolorTextBox
Imports frmMASTER_GET.mFrmMasterGet
Imports MT1205.GMT1205
Imports MT1205.ModMT1205_Main


Partial Public Class mFrmMT1205
    Inherits System.Windows.Forms.Form


    '----------------------------------------------------------------------------------------------------------------------------------
    '   画面モード
    '----------------------------------------------------------------------------------------------------------------------------------

    '----------------------------------------------------------------------------------------------------------------------------------
    '   画面項目
    '----------------------------------------------------------------------------------------------------------------------------------

    '----------------------------------------------------------------------------------------------------------------------------------
    '   メンバー定数
    '----------------------------------------------------------------------------------------------------------------------------------

    ''************************************************************************************************
    ''機能      : 変更処理
    ''
    ''機能説明  : 変更処理を行う
    ''
    ''備考      :
    ''************************************************************************************************
    Private Function fnc変更処理() As Boolean

        ' The operator goes on the object itself rather than on the record. It is set before the
        ' record fields are filled, so the transaction sent at the end carries it.
        gobjBumon.mlngTANTO = glngIni担当者

        With gobjBumon
            ' Company and department code together key the record being changed. mintBumon is the
            ' code the form currently holds.
            .mudtBUMON(0).mintKAISYA = gintIni会社
            .mudtBUMON(0).mintCD = mintBumon

            .mudtBUMON(0).mstrNM = txt漢字.Text.Trim
            .mudtBUMON(0).mstrKANA = txt仮名.Text.Trim

            ' Every optional numeric field follows the same rule. A text box whose Text is exactly
            ' empty stores 0. Otherwise the trimmed text is converted with CInt, so "3" gives 3.
            If txt分類.Text = "" Then
                .mudtBUMON(0).mintGRUP = 0
            Else
                .mudtBUMON(0).mintGRUP = CInt(txt分類.Text.Trim)
            End If

            If txt部門区分１.Text = "" Then
                .mudtBUMON(0).mintBKUBN1 = 0
            Else
                .mudtBUMON(0).mintBKUBN1 = CInt(txt部門区分１.Text.Trim)
            End If

            If txt部門区分２.Text = "" Then
                .mudtBUMON(0).mintBKUBN2 = 0
            Else
                .mudtBUMON(0).mintBKUBN2 = CInt(txt部門区分２.Text.Trim)
            End If

            If txt在庫更新.Text = "" Then
                .mudtBUMON(0).mintZKUBN = 0
            Else
                .mudtBUMON(0).mintZKUBN = CInt(txt在庫更新.Text.Trim)
            End If

            If txtマイナス部門.Text = "" Then
                .mudtBUMON(0).mintMKUBN = 0
            Else
                .mudtBUMON(0).mintMKUBN = CInt(txtマイナス部門.Text.Trim)
            End If

            ' The cost rate uses CDec rather than CInt, so a fractional entry such as "12.5" keeps
            ' its decimal part instead of being rounded to an integer.
            If txt部門原価率.Text = "" Then
                .mudtBUMON(0).mdecGENKARITU = 0
            Else
                .mudtBUMON(0).mdecGENKARITU = CDec(txt部門原価率.Text.Trim)
            End If

            If txt委託区分.Text = "" Then
                .mudtBUMON(0).mintIKUBN = 0
            Else
                .mudtBUMON(0).mintIKUBN = CInt(txt委託区分.Text.Trim)
            End If

            If txt消化区分.Text = "" Then
                .mudtBUMON(0).mintSYOKA = 0
            Else
                .mudtBUMON(0).mintSYOKA = CInt(txt消化区分.Text.Trim)
            End If

            If txt委託仕入先.Text = "" Then
                .mudtBUMON(0).mintISIIRE = 0
            Else
                .mudtBUMON(0).mintISIIRE = CInt(txt委託仕入先.Text.Trim)
            End If

            If txt顧客履歴.Text = "" Then
                .mudtBUMON(0).mintKRRKI = 0
            Else
                .mudtBUMON(0).mintKRRKI = CInt(txt顧客履歴.Text.Trim)
            End If

            If txt顧客更新.Text = "" Then
                .mudtBUMON(0).mintKYKF = 0
            Else
                .mudtBUMON(0).mintKYKF = CInt(txt顧客更新.Text.Trim)
            End If

            If Me.txt顧客ポイント.Text = "" Then
                .mudtBUMON(0).mintPBAISU = 0
            Else
                .mudtBUMON(0).mintPBAISU = CInt(Me.txt顧客ポイント.Text.Trim)
            End If

            If txt税区分売上.Text = "" Then
                .mudtBUMON(0).mintURITAX = 0
            Else
                .mudtBUMON(0).mintURITAX = CInt(txt税区分売上.Text.Trim)
            End If

            If txt税区分仕入.Text = "" Then
                .mudtBUMON(0).mintSIRTAX = 0
            Else
                .mudtBUMON(0).mintSIRTAX = CInt(txt税区分仕入.Text.Trim)
            End If

            If txt税番号.Text = "" Then
                .mudtBUMON(0).mintTAXNO = 0
            Else
                .mudtBUMON(0).mintTAXNO = CInt(txt税番号.Text.Trim)
            End If

            ' The sales discount rate is a decimal field like the cost rate, so an entry such as
            ' "7.5" is stored as 7.5.
            If txt売上値引率.Text = "" Then
                .mudtBUMON(0).mDECNBRITU = 0
            Else
                .mudtBUMON(0).mDECNBRITU = CDec(txt売上値引率.Text.Trim)
            End If

            ' Slashes are removed before conversion, so a value typed as digits separated 4/2/2
            ' becomes one 8-digit integer. An entry typed without slashes is converted as is.
            If txt売上値引開始.Text = "" Then
                .mudtBUMON(0).mintNBSDATE = 0
            Else
                ' 2005.2.23 /入り日付対応
                .mudtBUMON(0).mintNBSDATE = CInt(Replace(txt売上値引開始.Text.Trim, "/", ""))
            End If

            ' The end value uses the same slash-stripping conversion as the start value, so both
            ' are stored in the same integer form.
            If txt売上値引終了.Text = "" Then
                .mudtBUMON(0).mintNBEDATE = 0
            Else
                ' 2005.2.23 /入り日付対応
                .mudtBUMON(0).mintNBEDATE = CInt(Replace(txt売上値引終了.Text.Trim, "/", ""))
            End If

            If txt値引対象１.Text = "" Then
                .mudtBUMON(0).mintNKUBN1 = 0
            Else
                .mudtBUMON(0).mintNKUBN1 = CInt(txt値引対象１.Text.Trim)
            End If

            If txt値引対象２.Text = "" Then
                .mudtBUMON(0).mintNKUBN2 = 0
            Else
                .mudtBUMON(0).mintNKUBN2 = CInt(txt値引対象２.Text.Trim)
            End If

            ' The zone and exemption fields are converted from Text without Trim, unlike the other
            ' numeric fields.
            If txtゾーン.Text = "" Then
                .mudtBUMON(0).mintZONE = 0
            Else
                .mudtBUMON(0).mintZONE = CInt(txtゾーン.Text)
            End If

            If txt免税区分.Text = "" Then
                .mudtBUMON(0).mintMENKUBN = 0
            Else
                .mudtBUMON(0).mintMENKUBN = CInt(txt免税区分.Text)
            End If

            If txt税番号２.Text = "" Then
                .mudtBUMON(0).mintTAXNO2 = 0
            Else
                .mudtBUMON(0).mintTAXNO2 = CInt(txt税番号２.Text.Trim)
            End If

            If txt税番号３.Text = "" Then
                .mudtBUMON(0).mintTAXNO_D = 0
            Else
                .mudtBUMON(0).mintTAXNO_D = CInt(txt税番号３.Text.Trim)
            End If



            ' マスタ関連情報設定
            .mudtBUMON(0).mintTNMTNO = gintIni端末
            ' Terminal and program ID are recorded alongside the data. The 2 passed next tells
            ' fncCreateTransa this is a change, and its result becomes this function's success
            ' flag.
            .mudtBUMON(0).mstrPGMID = gstrPGMID
            ' トランザクション発生
            Return gobjBumon.fncCreateTransa(2, "")

        End With

    End Function

    ''************************************************************************************************
    ''機能      : 削除処理
    ''
    ''機能説明  : 削除処理を行う
    ''
    ''備考      :
    ''************************************************************************************************
    Private Function fnc削除処理() As Boolean

        ' The operator is set before the clear call below.
        gobjBumon.mlngTANTO = glngIni担当者

        ' The clear is called before the key fields are written. Because of that order, whatever
        ' it resets cannot overwrite the company and department code set after it.
        gobjBumon.sub部門_Clear_All()

        With gobjBumon

            ' Only the key and the terminal and program ID are filled for a delete. Passing 3 to
            ' fncCreateTransa marks the transaction as a deletion.
            .mudtBUMON(0).mintKAISYA = gintIni会社
            .mudtBUMON(0).mintCD = mintBumon

            .mudtBUMON(0).mintTNMTNO = gintIni端末
            .mudtBUMON(0).mstrPGMID = gstrPGMID
            ' トランザクション発生
            Return gobjBumon.fncCreateTransa(3, "")

        End With

    End Function

    '画面コントロールの初期化
    Private Sub sub画面初期化()

        ' Every input box and its matching name label is emptied, so no value from the previous
        ' record carries into the next one.
        txt部門.Text = ""
        txt漢字.Text = ""
        txt仮名.Text = ""
        txt分類.Text = ""
        lbl分類名称.Text = ""
        txt部門区分１.Text = ""
        txt部門区分２.Text = ""
        txt在庫更新.Text = ""
        txtマイナス部門.Text = ""
        txt部門原価率.Text = ""
        txt委託区分.Text = ""
        txt消化区分.Text = ""
        txt委託仕入先.Text = ""
        lbl委託仕入先名称.Text = ""
        txt顧客履歴.Text = ""
        txt顧客更新.Text = ""
        txt顧客ポイント.Text = ""
        txt税区分売上.Text = ""
        txt税区分仕入.Text = ""
        txt税番号.Text = ""
        lbl税番号名称.Text = ""
        txt売上値引率.Text = ""
        txt売上値引開始.Text = ""
        txt売上値引終了.Text = ""
        txt値引対象１.Text = ""
        txt値引対象２.Text = ""
        txtゾーン.Text = ""
        txt免税区分.Text = ""
        lbl免税区分名称.Text = ""

        txt税番号２.Text = ""
        txt税番号３.Text = ""
        lbl税番号名称２.Text = ""
        lbl税番号名称３.Text = ""


        With Me
            ' Every function key is flagged on except F実行, which is flagged off. subFkey_Function
            ' is called only after all the flags are set.
            Fkey(F終了) = True
            Fkey(F中止) = True
            Fkey(Fフリー) = True
            Fkey(F新規) = True
            Fkey(F変更) = True
            Fkey(F削除) = True
            Fkey(F出力) = True
            Fkey(F検索) = True
            Fkey(F実行) = False
            Fkey(F担当) = True
            Fkey(F設定) = True

            Call subFkey_Function()

            ' The cancel-check flag is reset to False as part of returning to the starting state.
            .mblnChk_Cancel = False
            ' The configured maintenance mode is adopted as the processing mode only when it is
            ' below eMode.DisplayMode, and the screen is then laid out for that mode. Otherwise
            ' mint処理区分 and the layout are left as they were.
            If gintIniメンテMode < eMode.DisplayMode Then
                .mint処理区分 = gintIniメンテMode
                .sub処理区分画面設定()
            End If


            ' The department comment label is cleared along with the input fields.
            .lbl部門コメント.Text = ""

            ' The department code box is enabled and focused first. SelectNextControl then moves
            ' focus forward from the active control to the next tab-stop control, wrapping around
            ' if needed.
            .txt部門.Enabled = True
            .txt部門.Focus()
            .SelectNextControl(ActiveControl, True, True, True, True)

            ' Zeroing mintBumon leaves no department selected. fnc変更処理 and fnc削除処理 both read it as
            ' the record key.
            mintBumon = 0
        End With

    End Sub


End Class
