'********************************************************************************
' Stand-in for frmBUMON_Out, the larger system's department list: the company's departments
' within a classification range, with the items of the screen that are flagged; picks a code,
' or writes the list to a CSV file.
'********************************************************************************
Imports System.IO

Namespace frmBUMON_Out

    Public Class mFrmBUMON_OUT
        Inherits frmMASTER_GET.mfrmMASTER_GET

        ''' <summary>0 pick, 1 output.</summary>
        Public mintInMode As Integer
        Public mblnIn有効(50) As Boolean
        Public mbln選択 As Boolean

        ''' <summary>Item number of the screen: column of BUMON and caption.</summary>
        Private Shared ReadOnly mItems As New SortedDictionary(Of Integer, String()) From {
            {3, {"NM", "部門名（漢字）"}}, {4, {"KANA", "部門名（仮名）"}}, {5, {"GRUP", "分類"}}, {6, {"BKUBN1", "部門区分1"}},
            {7, {"BKUBN2", "部門区分2"}}, {8, {"ZKUBN", "在庫更新"}}, {9, {"MKUBN", "マイナス部門"}}, {10, {"GENKARITU", "部門原価率"}},
            {11, {"IKUBN", "委託区分"}}, {12, {"SYOKA", "消化区分"}}, {13, {"ISIIRE", "委託仕入先"}}, {14, {"KRRKI", "顧客履歴"}},
            {15, {"KYKF", "顧客更新"}}, {16, {"PBAISU", "顧客ポイント倍数"}}, {17, {"URITAX", "税区分（売上）"}},
            {18, {"SIRTAX", "税区分（仕入）"}}, {19, {"TAXNO", "税番号"}}, {20, {"NBRITU", "売上値引率"}},
            {21, {"NBSDATE", "売上値引開始日"}}, {22, {"NBEDATE", "売上値引終了日"}}, {23, {"NKUBN1", "値引対象1"}},
            {24, {"NKUBN2", "値引対象2"}}, {25, {"ZONE", "ゾーン"}}, {28, {"MENKUBN", "免税区分"}}, {33, {"TAXNO2", "税番号2"}},
            {34, {"TAXNO_D", "税番号3"}}}

        Private ReadOnly mtxtPath As New TextBox With {.Location = New Point(70, 6), .Width = 500}

        Public Sub New()
            ClientSize = New Size(960, 560)
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If mintInMode = 1 Then
                Dim pnlOut As New Panel With {.Dock = DockStyle.Bottom, .Height = 32}
                Dim btnOut As New Button With {.Text = "F12 出力", .Location = New Point(580, 4), .Width = 100}
                AddHandler btnOut.Click, Sub() subCSV_Write()
                pnlOut.Controls.AddRange({New Label With {.Text = "出力先:", .Location = New Point(8, 9), .AutoSize = True}, mtxtPath, btnOut})
                Controls.Add(pnlOut)
            End If
            MyBase.OnLoad(e)
        End Sub

        Protected Overrides Function fnc項目() As String
            Dim strItems As New List(Of String) From {"CD AS ""部門コード"""}
            For Each item As KeyValuePair(Of Integer, String()) In mItems
                If mblnIn有効(item.Key) Then strItems.Add(item.Value(0) & " AS """ & item.Value(1) & """")
            Next
            Return String.Join(", ", strItems)
        End Function

        Protected Overrides Function fnc選択可() As Boolean
            Return mbln選択
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.F12 AndAlso mintInMode = 1 Then subCSV_Write()
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>Writes the listed departments, a header line first, to the path typed (Shift_JIS).</summary>
        Private Sub subCSV_Write()
            If mtxtPath.Text.Trim = "" Then
                MsgBox("出力先を入力してください。", MsgBoxStyle.OkOnly, "注意")
                mtxtPath.Select()
                Exit Sub
            End If
            Using objWriter As New StreamWriter(mtxtPath.Text.Trim, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                objWriter.WriteLine(String.Join(",", mtblData.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each row As DataRow In mtblData.Rows
                    objWriter.WriteLine(String.Join(",", row.ItemArray))
                Next
            End Using
            MsgBox(mtblData.Rows.Count & " 件出力しました。", MsgBoxStyle.OkOnly, "出力")
        End Sub

    End Class

End Namespace
