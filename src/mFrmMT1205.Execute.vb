Imports System.Data.OracleClient

Imports NnsTextBox.NnsTextBox
Imports cntHaedPanel.cntHaedPanel
Imports cntFkeyPanel.cntFkeyPanel
Imports cntHaedPanel86.cntHaedPanel
Imports cntFkeyPanel86.cntFkeyPanel


Partial Public Class mFrmMT1205
    Inherits System.Windows.Forms.Form

#Region "XML定義読込"
    '''**************************************************************
    '''* <メソッド名>  subXml_to_項目Data(XML )
    '''*
    '''*   <機能>        XMLをコントロールにセットする
    '''*   <備考>        
    '''*
    '''* <引数>        なし
    '''* <戻り値>        なし
    '''*
    '''**************************************************************
    Private Sub subXml_to_項目Data()
        Dim strItems() As String
        ' Slot 0 only gets a mintHome of 14 here and no other definition fields. Slots 1 to 25 are
        ' then filled in a fixed order, one screen item per slot. fnc新規登録処理 uses these same slot
        ' numbers as the mbln有効 index when it decides which text boxes feed the department record.
        mudt項目Data(0).mintHome = 14
        ' Each definition is one comma-separated string that sub各項目定義変換処理 reads by position, so
        ' the order of the values inside each XML entry matters, not any label.
        strItems = Split(mXml画面定義.Xml会社, ",")
        sub各項目定義変換処理(strItems, 1)

        strItems = Split(mXml画面定義.Xml部門, ",")
        sub各項目定義変換処理(strItems, 2)

        strItems = Split(mXml画面定義.Xml漢字, ",")
        sub各項目定義変換処理(strItems, 3)

        strItems = Split(mXml画面定義.Xml仮名, ",")
        sub各項目定義変換処理(strItems, 4)

        strItems = Split(mXml画面定義.Xml分類, ",")
        sub各項目定義変換処理(strItems, 5)

        strItems = Split(mXml画面定義.Xml部門区分1, ",")
        sub各項目定義変換処理(strItems, 6)

        strItems = Split(mXml画面定義.Xml部門区分2, ",")
        sub各項目定義変換処理(strItems, 7)

        strItems = Split(mXml画面定義.Xml在庫更新, ",")
        sub各項目定義変換処理(strItems, 8)

        strItems = Split(mXml画面定義.Xmlマイナス部門, ",")
        sub各項目定義変換処理(strItems, 9)

        strItems = Split(mXml画面定義.Xml部門原価率, ",")
        sub各項目定義変換処理(strItems, 10)

        strItems = Split(mXml画面定義.Xml委託区分, ",")
        sub各項目定義変換処理(strItems, 11)

        strItems = Split(mXml画面定義.Xml消化区分, ",")
        sub各項目定義変換処理(strItems, 12)

        strItems = Split(mXml画面定義.Xml委託仕入先, ",")
        sub各項目定義変換処理(strItems, 13)

        strItems = Split(mXml画面定義.Xml顧客履歴, ",")
        sub各項目定義変換処理(strItems, 14)

        strItems = Split(mXml画面定義.Xml顧客更新, ",")
        sub各項目定義変換処理(strItems, 15)

        strItems = Split(mXml画面定義.Xml顧客ポイント, ",")
        sub各項目定義変換処理(strItems, 16)

        strItems = Split(mXml画面定義.Xml税区分売上, ",")
        sub各項目定義変換処理(strItems, 17)

        strItems = Split(mXml画面定義.Xml税区分仕入, ",")
        sub各項目定義変換処理(strItems, 18)

        strItems = Split(mXml画面定義.Xml税番号, ",")
        sub各項目定義変換処理(strItems, 19)

        strItems = Split(mXml画面定義.Xml売上値引, ",")
        sub各項目定義変換処理(strItems, 20)

        strItems = Split(mXml画面定義.Xml売上値引開始, ",")
        sub各項目定義変換処理(strItems, 21)

        strItems = Split(mXml画面定義.Xml売上値引終了, ",")
        sub各項目定義変換処理(strItems, 22)

        strItems = Split(mXml画面定義.Xml値引対象1, ",")
        sub各項目定義変換処理(strItems, 23)

        strItems = Split(mXml画面定義.Xml値引対象2, ",")
        sub各項目定義変換処理(strItems, 24)

        strItems = Split(mXml画面定義.Xmlゾーン, ",")
        sub各項目定義変換処理(strItems, 25)

        ' In VB, a String compared with Nothing is also equal when it is an empty string. Both an
        ' absent entry and an empty one therefore skip conversion and leave slot 28 as it was.
        If mXml画面定義.Xml免税区分 = Nothing Then
            'データが空白の場合は、XMLに項目がない為、処理を行わない 
        Else
            strItems = Split(mXml画面定義.Xml免税区分, ",")
            sub各項目定義変換処理(strItems, 28)
        End If

        ' Same rule for slot 33. This method never fills slots 26, 27 or 29 to 32.
        If mXml画面定義.Xml税番号2 = Nothing Then
            'データが空白の場合は、XMLに項目がない為、処理を行わない 
        Else
            strItems = Split(mXml画面定義.Xml税番号2, ",")
            sub各項目定義変換処理(strItems, 33)
        End If


        ' Slot 34 follows the same rule, so each of the three optional items is loaded only when
        ' its entry has text.
        If mXml画面定義.Xml税番号3 = Nothing Then
            'データが空白の場合は、XMLに項目がない為、処理を行わない 
        Else
            strItems = Split(mXml画面定義.Xml税番号3, ",")
            sub各項目定義変換処理(strItems, 34)
        End If

    End Sub

    '''**************************************************************
    '''* <メソッド名>  sub各項目定義変換処理()
    '''*
    '''*   <機能>        各項目定義変換処理
    '''*   <備考>        
    '''*
    '''* <引数>        strData　：Stringデータ
    '''*               intI     ：コントロール配列番号
    '''* <戻り値>        なし
    '''*
    '''**************************************************************
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        ' Values are taken strictly by position: index 0 is the name, indexes 1 to 10 pass through
        ' CInt, and 11 to 13 stay text. A definition with fewer than 14 comma-separated parts
        ' raises IndexOutOfRangeException. A non-numeric value in positions 1 to 10 makes CInt
        ' throw, and that stops the whole load at that item.
        mudt項目Data(intI).mstrName = strData(0)
        mudt項目Data(intI).mintLevel = CInt(strData(1))
        mudt項目Data(intI).mintTag = CInt(strData(2))

        mudt項目Data(intI).mintLine = CInt(strData(3))
        mudt項目Data(intI).mintPos1 = CInt(strData(4))
        mudt項目Data(intI).mintPos2 = CInt(strData(5))
        mudt項目Data(intI).mintPos3 = CInt(strData(6))
        mudt項目Data(intI).mintPos4 = CInt(strData(7))
        mudt項目Data(intI).mintIndex = CInt(strData(8))
        mudt項目Data(intI).mintTabStop = CInt(strData(9))
        mudt項目Data(intI).mintHome = CInt(strData(10))
        ' Only this value has trailing blanks removed, so "X " becomes "X", while both memo values
        ' keep their spaces exactly as split.
        mudt項目Data(intI).mstrNewSet = strData(11).TrimEnd()
        mudt項目Data(intI).mstrMemo1 = strData(12)
        mudt項目Data(intI).mstrMemo2 = strData(13)
    End Sub
#End Region

    '******************************************************************************
    '* イベント名 : subTextBox_MouseClick
    '*
    '*   機能     : TextBox MouseClick 反転
    '*   備考     :
    '******************************************************************************
    Private Sub subTextBox_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Selecting all the text on click means the next keystroke replaces the whole value
        ' instead of inserting into it. DirectCast throws if this handler is attached to a control
        ' that is not a TextBox or a subclass of one.
        DirectCast(sender, TextBox).SelectAll()
    End Sub

    '''******************************************************************************
    '''* <メソッド名>  sub実行処理()
    '''*
    '''* <機能>        ファンクションキー１ｂが押された時の処理
    '''* <備考>        
    '''*
    '''* <引数>        なし
    '''* <戻り値>        なし
    '''*
    '''******************************************************************************
    Private Sub sub実行処理()
        Dim strMsg As String
        Dim MsgBox_ret As DialogResult
        Dim ret As Boolean
        Dim blnRet As Boolean
        strMsg = ""
        'サーバー日付取得
        gobjCommDB.pfcGetSysdate()
        ' The Yes/No question is asked only when this flag is True; otherwise the operation runs
        ' straight away. If mint処理区分 matches none of the three modes, strMsg stays empty and the
        ' question box shows no text.
        If gblnIni実行chk = True Then
            If mint処理区分 = 新規 Then
                strMsg = "　新規登録処理　を実行してもいいですか？　"
            ElseIf mint処理区分 = 変更 Then
                strMsg = "　変更登録処理　を実行してもいいですか？　"
            ElseIf mint処理区分 = 削除 Then
                strMsg = "　削除処理　を実行してもいいですか？　"
            End If
            MsgBox_ret = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo)
            If MsgBox_ret = Windows.Forms.DialogResult.No Then
                ' Answering No returns before any read, write or screen reset, so the values typed
                ' on the form stay as they are.
                Exit Sub
            End If
        End If
        With gobjBumon
            '部門読込
            .mudtBUMON(0).mintKAISYA = gintIni会社
            .mudtBUMON(0).mintCD = mintBumon
            ret = gobjBumon.fnc部門_get()
        End With
        'トランザクションデータを作成する 
        If mint処理区分 = 新規 Then
            ' A new registration proceeds only if the code is still absent. If someone else
            ' registered it meanwhile, nothing is written and blnRet is False.
            If ret = True Then
                MsgBox("すでに登録されています。" & vbCrLf & vbCrLf & "メンテナンス中に他で登録されたと思われます。", MsgBoxStyle.OkOnly, "警告")
                blnRet = False
            Else
                blnRet = fnc新規登録処理()
            End If
        Else
            ' Change and delete both need the record to still exist. In the test below, every mode
            ' other than 変更 goes to fnc削除処理.
            If ret = False Then
                MsgBox("まだ登録されていません。" & vbCrLf & vbCrLf & "メンテナンス中に他で削除されたと思われます。", MsgBoxStyle.OkOnly, "警告")
                blnRet = False
            Else
                If mint処理区分 = 変更 Then
                    blnRet = fnc変更処理()
                Else
                    blnRet = fnc削除処理()
                End If
            End If
        End If

        ' blnRet carries the Boolean returned by the chosen handler. It is False without any write
        ' when the existence check fails.
        If blnRet = True Then
            If mint処理区分 = 新規 Then
                CntFP.mcntFPstrMsg = "部門番号 : " & mintBumon & " を新規登録しました。"
            ElseIf mint処理区分 = 変更 Then
                CntFP.mcntFPstrMsg = "部門番号 : " & mintBumon & " を変更登録しました。"
            ElseIf mint処理区分 = 削除 Then
                CntFP.mcntFPstrMsg = "部門番号 : " & mintBumon & " を削除しました。"
            End If
            ' On success the message goes to the function-key panel. On failure a modal MsgBox is
            ' used instead, and it names both registration and deletion.
            CntFP.cntsubFP_Disp(5)
        Else
            MsgBox("部門番号 : " & mintBumon & " の登録(削除)に失敗しました。")
        End If
        ' The screen is reset after every attempt, whether it succeeded or not, so a failed entry
        ' has to be typed again. Only the No answer above skips this reset.
        Call sub画面初期化()
        Exit Sub
    End Sub

#Region "新規登録時トランザクション処理"

    '''******************************************************************************
    '''* <メソッド名>  fnc新規登録処理()
    '''*
    '''* <機能>        新規用のトランザクションデータの作成
    '''* <備考>        
    '''*
    '''* <引数>        なし
    '''* <戻り値>        True:処理成功/False:処理失敗）
    '''*
    '''******************************************************************************
    Private Function fnc新規登録処理() As Boolean
        '部門クラス初期化
        gobjBumon.sub部門_Clear_All()

        '担当者得
        gobjBumon.mlngTANTO = glngIni担当者

        ' gobjBumon was just used for the existence lookup and is cleared before this point.
        ' Company and code are always set. Every other column is copied only when mbln有効 for its
        ' item slot is True; otherwise it keeps whatever sub部門_Clear_All left.
        With gobjBumon
            .mudtBUMON(0).mintKAISYA = gintIni会社
            .mudtBUMON(0).mintCD = mintBumon
            If mbln有効(3) = True Then
                .mudtBUMON(0).mstrNM = txt漢字.Text.Trim
            End If
            If mbln有効(4) = True Then
                .mudtBUMON(0).mstrKANA = txt仮名.Text.Trim
            End If
            If mbln有効(5) = True Then
                ' An empty box stores Nothing, which for a numeric member is zero, so a blank box
                ' and 0 are written alike. Non-empty text goes through CInt, which rounds
                ' fractions (for example "3.6" becomes 4) and throws on non-numeric text.
                If txt分類.Text = "" Then
                    .mudtBUMON(0).mintGRUP = Nothing
                Else
                    .mudtBUMON(0).mintGRUP = CInt(txt分類.Text.Trim)
                End If
            End If
            If mbln有効(6) = True Then
                If txt部門区分１.Text = "" Then
                    .mudtBUMON(0).mintBKUBN1 = Nothing
                Else
                    .mudtBUMON(0).mintBKUBN1 = CInt(txt部門区分１.Text.Trim)
                End If
            End If
            If mbln有効(7) = True Then
                If txt部門区分２.Text = "" Then
                    .mudtBUMON(0).mintBKUBN2 = Nothing
                Else
                    .mudtBUMON(0).mintBKUBN2 = CInt(txt部門区分２.Text.Trim)
                End If
            End If
            If mbln有効(8) = True Then
                If txt在庫更新.Text = "" Then
                    .mudtBUMON(0).mintZKUBN = Nothing
                Else
                    .mudtBUMON(0).mintZKUBN = CInt(txt在庫更新.Text.Trim)
                End If
            End If
            If mbln有効(9) = True Then
                If txtマイナス部門.Text = "" Then
                    .mudtBUMON(0).mintMKUBN = Nothing
                Else
                    .mudtBUMON(0).mintMKUBN = CInt(txtマイナス部門.Text.Trim)
                End If
            End If
            ' The cost rate uses CDec instead of CInt, so a value such as "35.5" keeps its
            ' fraction rather than being rounded.
            If mbln有効(10) = True Then
                If txt部門原価率.Text = "" Then
                    .mudtBUMON(0).mdecGENKARITU = Nothing
                Else
                    .mudtBUMON(0).mdecGENKARITU = CDec(txt部門原価率.Text.Trim)
                End If
            End If
            If mbln有効(11) = True Then
                If txt委託区分.Text = "" Then
                    .mudtBUMON(0).mintIKUBN = Nothing
                Else
                    .mudtBUMON(0).mintIKUBN = CInt(txt委託区分.Text.Trim)
                End If
            End If
            If mbln有効(12) = True Then
                If txt消化区分.Text = "" Then
                    .mudtBUMON(0).mintSYOKA = Nothing
                Else
                    .mudtBUMON(0).mintSYOKA = CInt(txt消化区分.Text.Trim)
                End If
            End If

            If mbln有効(13) = True Then
                If txt委託仕入先.Text = "" Then
                    .mudtBUMON(0).mintISIIRE = Nothing
                Else
                    .mudtBUMON(0).mintISIIRE = CInt(txt委託仕入先.Text.Trim)
                End If
            End If
            If mbln有効(14) = True Then
                If txt顧客履歴.Text = "" Then
                    .mudtBUMON(0).mintKRRKI = Nothing
                Else
                    .mudtBUMON(0).mintKRRKI = CInt(txt顧客履歴.Text.Trim)
                End If
            End If
            If mbln有効(15) = True Then
                If txt顧客更新.Text = "" Then
                    .mudtBUMON(0).mintKYKF = Nothing
                Else
                    .mudtBUMON(0).mintKYKF = CInt(txt顧客更新.Text.Trim)
                End If
            End If
            If mbln有効(16) = True Then
                If txt顧客ポイント.Text = "" Then
                    .mudtBUMON(0).mintPBAISU = Nothing
                Else
                    .mudtBUMON(0).mintPBAISU = CInt(txt顧客ポイント.Text.Trim)
                End If
            End If

            If mbln有効(17) = True Then
                If txt税区分売上.Text = "" Then
                    .mudtBUMON(0).mintURITAX = Nothing
                Else
                    .mudtBUMON(0).mintURITAX = CInt(txt税区分売上.Text.Trim)
                End If
            End If
            If mbln有効(18) = True Then
                If txt税区分仕入.Text = "" Then
                    .mudtBUMON(0).mintSIRTAX = Nothing
                Else
                    .mudtBUMON(0).mintSIRTAX = CInt(txt税区分仕入.Text.Trim)
                End If
            End If
            If mbln有効(19) = True Then
                If txt税番号.Text = "" Then
                    .mudtBUMON(0).mintTAXNO = Nothing
                Else
                    .mudtBUMON(0).mintTAXNO = CInt(txt税番号.Text.Trim)
                End If
            End If
            If mbln有効(20) = True Then
                ' The sales discount rate is also converted with CDec, so its fraction is
                ' preserved.
                If txt売上値引率.Text = "" Then
                    .mudtBUMON(0).mDECNBRITU = Nothing
                Else
                    .mudtBUMON(0).mDECNBRITU = CDec(txt売上値引率.Text.Trim)
                End If
            End If
            If mbln有効(21) = True Then
                If txt売上値引開始.Text = "" Then
                    .mudtBUMON(0).mintNBSDATE = Nothing
                Else
                    ' Slashes are removed, so text in YYYY/MM/DD form becomes the eight-digit
                    ' integer YYYYMMDD. Any other separator left in the text makes CInt throw.
                    .mudtBUMON(0).mintNBSDATE = CInt(Replace(txt売上値引開始.Text.Trim, "/", ""))
                End If
            End If
            If mbln有効(22) = True Then
                If txt売上値引終了.Text = "" Then
                    .mudtBUMON(0).mintNBEDATE = Nothing
                Else
                    ' The end date uses the same conversion. Nothing here checks that it falls on
                    ' or after the start date.
                    .mudtBUMON(0).mintNBEDATE = CInt(Replace(txt売上値引終了.Text.Trim, "/", ""))
                End If
            End If
            If mbln有効(23) = True Then
                If txt値引対象１.Text = "" Then
                    .mudtBUMON(0).mintNKUBN1 = Nothing
                Else
                    .mudtBUMON(0).mintNKUBN1 = CInt(txt値引対象１.Text.Trim)
                End If
            End If
            If mbln有効(24) = True Then
                If txt値引対象２.Text = "" Then
                    .mudtBUMON(0).mintNKUBN2 = Nothing
                Else
                    .mudtBUMON(0).mintNKUBN2 = CInt(txt値引対象２.Text.Trim)
                End If
            End If
            If mbln有効(25) = True Then
                If txtゾーン.Text = "" Then
                    .mudtBUMON(0).mintZONE = Nothing
                Else
                    .mudtBUMON(0).mintZONE = CInt(txtゾーン.Text.Trim)
                End If
            End If
            ' Slot 28 is only filled when the screen definition has a 免税区分 entry. If mbln有効(28) is
            ' False, this column keeps its cleared value.
            If mbln有効(28) = True Then
                If txt免税区分.Text = "" Then
                    .mudtBUMON(0).mintMENKUBN = Nothing
                Else
                    .mudtBUMON(0).mintMENKUBN = CInt(txt免税区分.Text.Trim)
                End If
            End If
            If mbln有効(33) = True Then
                If txt税番号２.Text = "" Then
                    .mudtBUMON(0).mintTAXNO2 = Nothing
                Else
                    .mudtBUMON(0).mintTAXNO2 = CInt(txt税番号２.Text.Trim)
                End If
            End If
            If mbln有効(34) = True Then
                If txt税番号３.Text = "" Then
                    ' The third tax number box is written to mintTAXNO_D, not to a member numbered
                    ' like the other two.
                    .mudtBUMON(0).mintTAXNO_D = Nothing
                Else
                    .mudtBUMON(0).mintTAXNO_D = CInt(txt税番号３.Text.Trim)
                End If
            End If

            ' The terminal and program id are stamped after the item values and are not gated by
            ' mbln有効, so every new record carries them.
            .mudtBUMON(0).mintTNMTNO = gintIni端末
            .mudtBUMON(0).mstrPGMID = gstrPGMID
            ' The Boolean from fncCreateTransa becomes this function's result. sub実行処理 uses it to
            ' choose between the panel success message and the failure box.
            fnc新規登録処理 = gobjBumon.fncCreateTransa(1, "")
        End With
        Exit Function
    End Function

#End Region

End Class
