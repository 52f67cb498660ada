''' <summary>
''' Runs the department-master maintenance program and holds its shared state as module-level
''' globals. Start-up first runs pfc共通開始 and pfcDBOpen, and either failure shows a message and exits
''' before any form opens. Next it hands one connection and one helper object to every master-table
''' object, loads the settings into the globals and looks up the tax-free value. It then shows
''' mFrmMT1205 modally. When that form closes, it writes three settings back to Xml初期設定, runs the
''' common shutdown, closes the connection and releases the objects.
''' </summary>
Module ModMT1205_Main

    '共通クラス定義
    Public gobjCommDB As New clsCommDB.mclsCommDB

    Public gobjTenpo As New clsTENPO.mclsTENPO
    Public gobjBumon As New clsBUMON.mclsBUMON
    Public gobjTanto As New clsTANTO.mclsTANTO
    Public gobjBunri As New clsBUNRI.mclsBUNRI
    Public gobjTaxmf As New clsTAXMF.mclsTAXMF
    Public gobjSiire As New clsSIIRE.mclsSIIRE
    Public gobjSName As New clsSNAME.mclsSNAME
    '追加 070910
    Public gobjPassWord As New cls共通.mFrmPassWord

    '
    '****INIファイルを読み込む****
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    ''' <summary>
    ''' This field uses the Int prefix instead of Ini but is filled from Xml複数起動 like the other
    ''' settings.
    ''' </summary>
    Public gintInt複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    ''' <summary>
    ''' FrmMT1205_設定 compares the entered password against this value.
    ''' </summary>
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer         '追加 080716
    ' 0 → 店指定を行わない
    ' 1 → 店指定を行う
    '
    Public gintIni処理店舗 As Integer          '追加  080716
    ' 0 → 所属店のみ
    ' 1 → 全店

    Public gstrName As String = "WELVOLOR_MATE"
    Public gstrVER As String = ""

    Public gstrAPL_PATH As String

    Public gstrPGMID As String = "MT1205"

    'ユーザー色
    Public gcolFフリー As Color = Color.Black
    ''' <summary>
    ''' The foreground colours here and the background colours below form one pair per processing
    ''' mode, using the same suffixes as the gstr*処理 labels further down.
    ''' </summary>
    Public gcolF新規 As Color = Color.FromArgb(40, 255, 40)
    Public gcolF変更 As Color = Color.FromArgb(255, 130, 0)
    Public gcolF削除 As Color = Color.FromArgb(255, 0, 130)
    Public gcolF印字 As Color = Color.FromArgb(0, 130, 255)

    Public gcolBフリー As Color = Color.FromArgb(235, 235, 235)
    Public gcolB新規 As Color = Color.FromArgb(190, 255, 190)
    Public gcolB変更 As Color = Color.FromArgb(255, 255, 190)
    Public gcolB削除 As Color = Color.FromArgb(255, 190, 255)
    Public gcolB印字 As Color = Color.FromArgb(190, 255, 255)


    ''' <summary>
    ''' These are captured once at start-up from the database system date and time, not refreshed
    ''' later.
    ''' </summary>
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    ''' <summary>
    ''' This stays 0 unless the その他名 lookup in main finds a row.
    ''' </summary>
    Public gintTaxFree As Integer

    Public gstrフリー処理 As String = ""
    Public gstr新規処理 As String = "[ 新規処理 ]"
    Public gstr変更処理 As String = "[ 変更処理 ]"
    Public gstr削除処理 As String = "[ 削除処理 ]"
    Public gstr印字処理 As String = "[ 出力処理 ]"

    <STAThread()> _
    Public Sub main()

        Dim obj部門マスタメンテナンス As mFrmMT1205
        gstrAPL_PATH = System.Windows.Forms.Application.StartupPath
        gobjCommDB.mstrPATH = gstrAPL_PATH
        ' This is called with Nothing, and a failure ends the program before the database is
        ' opened.
        If gobjCommDB.pfc共通開始(Nothing) = False Then
            MsgBox("プログラム開始できませんでした。強制終了いたします。")
            Exit Sub
        End If

        If gobjCommDB.pfcDBOpen = False Then
            MsgBox("データベースに接続できませんでした。強制終了いたします。")
            Exit Sub
        End If

        '委譲
        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
        gobjBumon.mcnnMate = gobjCommDB.mcnnMate
        gobjTanto.mcnnMate = gobjCommDB.mcnnMate
        gobjBunri.mcnnMate = gobjCommDB.mcnnMate
        gobjTaxmf.mcnnMate = gobjCommDB.mcnnMate
        gobjSiire.mcnnMate = gobjCommDB.mcnnMate
        gobjSName.mcnnMate = gobjCommDB.mcnnMate
        ' Every master object receives the same connection object and the same helper instance, so
        ' this must follow a successful pfcDBOpen.
        gobjTenpo.mobjcommDB = gobjCommDB
        gobjBumon.mobjcommDB = gobjCommDB
        gobjTanto.mobjcommDB = gobjCommDB
        gobjBunri.mobjcommDB = gobjCommDB
        gobjTaxmf.mobjcommDB = gobjCommDB
        gobjSiire.mobjcommDB = gobjCommDB
        gobjSName.mobjcommDB = gobjCommDB

        '日付,時間セット

        gobjCommDB.pfcGetSysdate()

        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        ' CInt, CLng and CBool throw on a value they cannot convert, such as "abc", which would
        ' end start-up with an exception.
        gintIni会社 = CInt(gobjCommDB.Xml初期設定.Xml会社)
        gintIni店舗 = CInt(gobjCommDB.Xml初期設定.Xml店舗)
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = CInt(gobjCommDB.Xml初期設定.Xml端末)
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = CLng(gobjCommDB.Xml初期設定.Xml担当者)
        gintInt複数起動 = CInt(gobjCommDB.Xml初期設定.Xml複数起動)
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_READ_Last)
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last)
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = CInt(gobjCommDB.Xml初期設定.Xml端末Level)
        gintIni担当Level = CInt(gobjCommDB.Xml初期設定.Xml担当Level)
        gintIniメンテMode = CInt(gobjCommDB.Xml初期設定.XmlメンテMode)
        gblnIni実行chk = CBool(gobjCommDB.Xml初期設定.Xml実行チェック)
        gintIniSuperPassWord = CInt(gobjCommDB.Xml初期設定.XmlSuperPassWord)
        gintIniPrintNo = CInt(gobjCommDB.Xml初期設定.XmlPrintNo)
        gintIni検索 = CInt(gobjCommDB.Xml初期設定.Xml検索)
        gintIni処理店舗 = CInt(gobjCommDB.Xml初期設定.Xml処理店舗)
        '
        gintTaxFree = 0

        ' Slot 0 is cleared and then filled with the company and the keys 999 and 319 before the
        ' lookup runs.
        With gobjSName
            Call .subその他名_Clear_All()
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 319
            If .fncその他名_get Then
                ' Convert.ToInt32 on a Decimal rounds to the nearest whole number with ties to
                ' even, so 2.5 becomes 2 and 3.5 becomes 4.
                gintTaxFree = System.Convert.ToInt32(.mudtSNAME(0).mdecVALUE1)
            End If
        End With

        ' ShowDialog blocks, so the write-back and shutdown below run only after the maintenance
        ' form closes.
        obj部門マスタメンテナンス = New mFrmMT1205
        obj部門マスタメンテナンス.ShowDialog()
        obj部門マスタメンテナンス = Nothing

        '日付,時間セット
        gobjCommDB.Xml初期設定.Xml担当者 = Format(glngIni担当者, "####0")
        gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast

        '共通クラス終了
        gobjCommDB.psb共通終了()

        ' The connection is closed after the common shutdown, and then the shared objects are
        ' released.
        gobjCommDB.mcnnMate.Close()
        gobjCommDB = Nothing

        gobjTenpo = Nothing
        gobjBumon = Nothing
        gobjBunri = Nothing
        gobjTanto = Nothing
        gobjTaxmf = Nothing
        gobjSiire = Nothing
        gobjSName = Nothing

    End Sub

End Module
