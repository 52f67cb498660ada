'********************************************************************************
' Stand-in for frmMASTER_GET, the larger system's master look-up dialog: lists code and name of
' a master for the company, narrowed by the condition rows; Enter or a double-click picks a row.
'********************************************************************************
Imports Npgsql

Namespace frmMASTER_GET

    Public Class mfrmMASTER_GET
        Inherits Form

        Public mobjCmn As clsCommDB.mclsCommDB
        Public mcnnMate As NpgsqlConnection
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mintInMaster As Integer
        Public mintInKaisya As Integer
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String

        ''' <summary>Master number: table, title, and the columns that conditions 1 and 2 narrow.</summary>
        Private Shared ReadOnly mMasters As New Dictionary(Of Integer, String()) From {
            {5, {"BUMON", "部門", "GRUP", Nothing}}, {6, {"BUNRI", "分類", Nothing, Nothing}},
            {8, {"SIIRE", "仕入先", Nothing, Nothing}}, {14, {"TANTO", "担当者", Nothing, Nothing}},
            {25, {"TAXMF", "税番号", Nothing, Nothing}}}

        Protected ReadOnly mlstData As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True,
                                                          .MultiSelect = False, .HideSelection = False, .GridLines = True}
        ''' <summary>The rows listed now.</summary>
        Protected mtblData As DataTable
        Private ReadOnly mtxtFrom(1) As TextBox
        Private ReadOnly mtxtTo(1) As TextBox

        Public Sub New()
            ClientSize = New Size(480, 440)
            StartPosition = FormStartPosition.CenterScreen
            KeyPreview = True
            Controls.Add(mlstData)
            AddHandler mlstData.DoubleClick, Sub() subPick()
        End Sub

        ''' <summary>The control that had the focus when the dialog opened.</summary>
        Private mctlOwnerFocus As Control

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            Text = mMasters(mintInMaster)(1) & " 検索"
            mctlOwnerFocus = fncOwnerFocus(Me)
            subCond_Add(1, mblnInCond2_Flag, mstrInCond2_Name, mlngInCond2_From, mlngInCond2_To)
            subCond_Add(0, mblnInCond1_Flag, mstrInCond1_Name, mlngInCond1_From, mlngInCond1_To)
            subList()
            MyBase.OnLoad(e)
        End Sub

        ''' <summary>Hands the focus back as Windows does when a dialog closes (Mono without a window manager does not).</summary>
        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            If mctlOwnerFocus IsNot Nothing Then mctlOwnerFocus.Focus()
        End Sub

        ''' <summary>The focused control of the screen under the dialog.</summary>
        Public Shared Function fncOwnerFocus(ByVal frmDialog As Form) As Control
            Dim frmOwner As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f IsNot frmDialog AndAlso f.Visible)
            Return If(frmOwner Is Nothing, Nothing, frmOwner.ActiveControl)
        End Function

        ''' <summary>A row of From/To boxes for a condition that is set and that the master can narrow.</summary>
        Private Sub subCond_Add(ByVal intI As Integer, ByVal blnFlag As Boolean, ByVal strName As String, ByVal lngFrom As Long, ByVal lngTo As Long)
            If Not blnFlag OrElse mMasters(mintInMaster)(2 + intI) Is Nothing Then Exit Sub
            Dim pnlCond As New Panel With {.Dock = DockStyle.Top, .Height = 28}
            mtxtFrom(intI) = New TextBox With {.Text = CStr(lngFrom), .Location = New Point(100, 3), .Width = 70}
            mtxtTo(intI) = New TextBox With {.Text = CStr(lngTo), .Location = New Point(200, 3), .Width = 70}
            pnlCond.Controls.Add(New Label With {.Text = strName, .Location = New Point(8, 6), .AutoSize = True})
            pnlCond.Controls.Add(New Label With {.Text = "～", .Location = New Point(176, 6), .AutoSize = True})
            pnlCond.Controls.AddRange({mtxtFrom(intI), mtxtTo(intI)})
            Controls.Add(pnlCond)
        End Sub

        ''' <summary>The select list: code first, then what is shown beside it.</summary>
        Protected Overridable Function fnc項目() As String
            Return "CD AS ""コード"", NM AS ""名称"""
        End Function

        ''' <summary>Lists the master's rows for the company within the condition ranges, in code order.</summary>
        Protected Sub subList()
            Dim strSQL As String = "SELECT " & fnc項目() & " FROM " & mMasters(mintInMaster)(0) & " WHERE KAISYA = @p0"
            Dim values As New List(Of Object) From {mintInKaisya}
            For intI As Integer = 0 To 1
                If mtxtFrom(intI) IsNot Nothing Then
                    strSQL &= " AND " & mMasters(mintInMaster)(2 + intI) & " BETWEEN @p" & values.Count & " AND @p" & (values.Count + 1)
                    values.Add(CLng(Val(mtxtFrom(intI).Text)))
                    values.Add(CLng(Val(mtxtTo(intI).Text)))
                End If
            Next
            mtblData = clsCommDB.fncTable(mcnnMate, strSQL & " ORDER BY CD", values.ToArray())
            mlstData.Clear()
            For Each col As DataColumn In mtblData.Columns
                mlstData.Columns.Add(col.ColumnName, If(mlstData.Columns.Count = 0, 80, 160))
            Next
            For Each row As DataRow In mtblData.Rows
                mlstData.Items.Add(New ListViewItem(Array.ConvertAll(row.ItemArray, Function(o) CStr(o))))
            Next
            If mlstData.Items.Count > 0 Then mlstData.Items(0).Selected = True
            mlstData.Select()
        End Sub

        ''' <summary>Whether Enter or a double-click picks a row.</summary>
        Protected Overridable Function fnc選択可() As Boolean
            Return True
        End Function

        Private Sub subPick()
            If Not fnc選択可() OrElse mlstData.SelectedItems.Count = 0 Then Exit Sub
            mlngOutCD = CLng(mlstData.SelectedItems(0).Text)
            mstrOutNM = mlstData.SelectedItems(0).SubItems(1).Text
            mblnOutFlag = True
            Close()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Escape Then
                Close()
            ElseIf e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                If mlstData.Focused Then subPick() Else subList()
            End If
            MyBase.OnKeyDown(e)
        End Sub

    End Class

End Namespace
