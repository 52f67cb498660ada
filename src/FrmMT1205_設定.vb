''' <summary>
''' Sets up the header and function-key footer of the settings screen when it is first shown, then
''' puts the screen behind a password dialog. The Shown handler enables F1, F3 and F12 on CntFP,
''' copies the enabled flags into Fkey and draws the footer. Only after that does it call sub処理開始.
''' F1 to F12 key presses go to CntFP as numbers 1 to 12, CntFP raises cntFkey_Down back into this
''' form, and F1 closes it.
''' </summary>
Public Class FrmMT1205_設定

    '宣言
    Private Fkey(24) As Boolean

    ''' <summary>
    ''' These values are footer slot numbers that match the function-key numbers produced in the
    ''' KeyDown handler, so F1 is slot 1 and F12 is slot 12.
    ''' </summary>
    Const F終了 As Integer = 1
    Const F中止 As Integer = 3           ' F3
    Const F実行 As Integer = 12           ' F12

    Private Sub FrmMT1205_設定_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' ヘッダー部クリア
        CntHP.mcntHP_Init()
        ' フッター部クリア
        CntFP.mcntFP_Init()

        ' ヘッダー初期セット
        CntHP.mcntHP_NAME(0) = "＜＜ 部門マスター メンテナンス　設定 ＞＞"

        CntHP.mcntHP_Disp()

        ' フッター
        CntFP.mcntFPintF_FUNC(0) = True

        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black

        CntFP.mcntFPintF_FUNC(F中止) = True
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        CntFP.mcntFPintF_FUNC(F実行) = True
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

        Dim intI As Integer
        ' Fkey holds 25 elements (0 to 24), but the loop copies only slots 1 to 24, so slot 0 is
        ' not copied even though mcntFPintF_FUNC(0) was set above.
        For intI = 1 To 24
            Fkey(intI) = CntFP.mcntFPintF_FUNC(intI)
        Next
        CntFP.cntsubFP_Disp(1)
        ' PassWord入力
        Call sub処理開始()
    End Sub

    Private Sub FrmMT1205_設定_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode >= System.Windows.Forms.Keys.F1) And (e.KeyCode <= System.Windows.Forms.Keys.F12) Then
            ' Keys.F1 is 112, so subtracting 111 turns F1 into 1 and F12 into 12, the same numbers
            ' as F終了 and F実行.
            Call CntFP.cntFkey_Down_Chk(e.KeyCode - 111)
        End If

    End Sub

    Private Sub FrmMT1205_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
    End Sub

    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Select Case e
            Case F終了
                Call Me.Close()
            Case F中止
            Case F実行
        End Select
    End Sub

    Private Sub sub処理開始()
        ' パスワード入力 
        Call gobjPassWord.ShowDialog()
        ' The entered value is compared with gintIniSuperPassWord, which main reads from the
        ' settings. On a mismatch the form closes straight after the message.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            Call MsgBox("パスワードが違います。処理を終了します。")
            Call Me.Close()
            Exit Sub
        End If

    End Sub
End Class
