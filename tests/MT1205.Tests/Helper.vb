Imports System.Reflection
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Test database, settings and a way to drive the screens as a user would.</summary>
Module Helper

    Public ReadOnly gstrBin As String = IO.Path.GetDirectoryName(GetType(Helper).Assembly.Location)
    Private ReadOnly mAnswers As New List(Of Func(Of Form, Boolean))
    Private mTimer As Timer
    ''' <summary>The first failure inside a screen, raised again once the screens are closed.</summary>
    Private mError As Exception
    Private mLastAnswer As Date
    ''' <summary>The texts of the message boxes answered.</summary>
    Public ReadOnly gMessages As New List(Of String)

    ''' <summary>Writes INI/初期設定.xml beside the tests from the shipped one, pointed at the test database.</summary>
    Public Function fncSettings(Optional ByVal setup As Action(Of clsCommDB.mclsCommDB) = Nothing) As clsCommDB.mclsCommDB
        Dim objCommDB As New clsCommDB.mclsCommDB With {.mstrPATH = IO.Path.Combine(gstrBin, "Shipped")}
        Assert.True(objCommDB.pfc共通開始(Nothing))
        objCommDB.Xml初期設定.Xmlオラクル = objCommDB.Xml初期設定.Xmlオラクル.Replace("Database=mt1205", "Database=mt1205_test")
        objCommDB.mstrPATH = gstrBin
        If setup IsNot Nothing Then setup(objCommDB)
        objCommDB.psb共通終了()
        Return objCommDB
    End Function

    ''' <summary>A connection of the tests' own to the test database.</summary>
    Public Function fncConnection() As NpgsqlConnection
        Dim cnn As New NpgsqlConnection(fncSettings().Xml初期設定.Xmlオラクル)
        cnn.Open()
        Return cnn
    End Function

    Public Function fncScalar(ByVal strSQL As String, ByVal ParamArray values() As Object) As Object
        Using cnn As NpgsqlConnection = fncConnection()
            Dim objRow() As Object = clsCommDB.fncFirstRow(cnn, strSQL, values)
            Return If(objRow Is Nothing, Nothing, objRow(0))
        End Using
    End Function

    ''' <summary>Runs main() as the program starts, with the settings (changed by setup) and new shared
    ''' objects each time, and the scenario on the maintenance screen once it shows; closes the screen after it.</summary>
    Public Sub subMain(ByVal scenario As Action(Of mFrmMT1205), Optional ByVal setup As Action(Of clsCommDB.mclsCommDB) = Nothing)
        fncSettings(setup)
        ModMT1205_Main.gobjCommDB = New clsCommDB.mclsCommDB
        ModMT1205_Main.gobjTenpo = New clsTENPO.mclsTENPO
        ModMT1205_Main.gobjBumon = New clsBUMON.mclsBUMON
        ModMT1205_Main.gobjTanto = New clsTANTO.mclsTANTO
        ModMT1205_Main.gobjBunri = New clsBUNRI.mclsBUNRI
        ModMT1205_Main.gobjTaxmf = New clsTAXMF.mclsTAXMF
        ModMT1205_Main.gobjSiire = New clsSIIRE.mclsSIIRE
        ModMT1205_Main.gobjSName = New clsSNAME.mclsSNAME
        If scenario IsNot Nothing Then
            ' The screen opens before the dialogs that the test has already lined up answers for.
            subAnswer(Function(objForm)
                          If Not TypeOf objForm Is mFrmMT1205 Then Return False
                          Try
                              scenario(CType(objForm, mFrmMT1205))
                          Finally
                              objForm.Close()
                          End Try
                          Return True
                      End Function, True)
        End If
        ModMT1205_Main.main()
        subCheck()
    End Sub

    Public Sub subReset()
        mAnswers.Clear()
        gMessages.Clear()
        mError = Nothing
        mLastAnswer = Now
    End Sub

    ''' <summary>Raises what failed inside the screens, and fails when an answer was not used.</summary>
    Public Sub subCheck()
        If mError IsNot Nothing Then Throw New Exception("failed on a screen", mError)
        Assert.Empty(mAnswers)
    End Sub

    ''' <summary>Answers the next message box with the button strButton; its text goes to gMessages.</summary>
    Public Sub subAnswerMsg(ByVal strButton As String)
        subAnswer(Function(objForm)
                      If fncMsg(objForm) Is Nothing Then Return False
                      gMessages.Add(fncMsg(objForm))
                      subClick(objForm, strButton)
                      Return True
                  End Function)
    End Sub

    ''' <summary>Answers the next dialog of type T with the scenario; it must close the dialog.</summary>
    Public Sub subAnswerForm(Of T As Form)(ByVal scenario As Action(Of T))
        subAnswer(Function(objForm)
                      If Not TypeOf objForm Is T Then Return False
                      scenario(CType(objForm, T))
                      Return True
                  End Function)
    End Sub

    ''' <summary>Answers the next dialog that opens: the handler gets it and says whether it is done.</summary>
    Public Sub subAnswer(ByVal handler As Func(Of Form, Boolean), Optional ByVal blnFirst As Boolean = False)
        mAnswers.Insert(If(blnFirst, 0, mAnswers.Count), handler)
        If mTimer Is Nothing Then mTimer = fncTimer()
    End Sub

    Private Function fncTimer() As Timer
        Dim objTimer As New Timer With {.Interval = 100}
        AddHandler objTimer.Tick, AddressOf subTick
        objTimer.Start()
        Return objTimer
    End Function

    Private Sub subTick(ByVal sender As Object, ByVal e As EventArgs)
        If Application.OpenForms.Count = 0 Then Exit Sub
        Dim objForm As Form = Application.OpenForms(Application.OpenForms.Count - 1)
        If Not objForm.Visible Then Exit Sub
        ' Mono's finalizer of a form that was shown as a dialog and never disposed fails (GDI+
        ' InvalidParameter) and ends the process; the program disposes only the settings screen.
        GC.SuppressFinalize(objForm)
        If (Now - mLastAnswer).TotalSeconds > 20 Then
            ' Nothing answered this screen: close it rather than wait for ever.
            If mError Is Nothing Then mError = New TimeoutException("no answer for " & objForm.Text & " " & fncMsg(objForm))
            objForm.Close()
            Exit Sub
        End If
        If mAnswers.Count = 0 Then Exit Sub
        ' Taken off the list while it runs, so that the dialogs it opens meet the next answers.
        Dim handler As Func(Of Form, Boolean) = mAnswers(0)
        mAnswers.RemoveAt(0)
        ' A timer does not tick again while its handler runs: another one serves the dialogs this one opens.
        Dim objTimer As Timer = mTimer
        mTimer = fncTimer()
        Try
            If handler(objForm) Then
                mLastAnswer = Now
            Else
                mAnswers.Insert(0, handler)
            End If
        Catch ex As Exception
            If mError Is Nothing Then mError = ex
            objForm.Close()
        Finally
            mTimer.Dispose()
            mTimer = objTimer
        End Try
    End Sub

    ''' <summary>The text of a message box.</summary>
    Public Function fncMsg(ByVal objForm As Form) As String
        Dim objField As FieldInfo = objForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(objField Is Nothing, Nothing, CStr(objField.GetValue(objForm)))
    End Function

    ''' <summary>Clicks the button of a message box whose caption is strButton.</summary>
    Public Sub subClick(ByVal objForm As Form, ByVal strButton As String)
        For Each objButton As Button In objForm.Controls.OfType(Of Button)()
            If objButton.Text.Replace("&", "") = strButton Then objButton.PerformClick() : Exit Sub
        Next
        Throw New InvalidOperationException(strButton & " not found")
    End Sub

    Public Function Ctl(Of T As Control)(ByVal objForm As Control, ByVal strName As String) As T
        Return CType(objForm.Controls.Find(strName, True)(0), T)
    End Function

    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_KEYUP As Integer = &H101
    Private Const WM_CHAR As Integer = &H102
    Private ReadOnly mWndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)

    ''' <summary>The control that has the focus on the screen shown last.</summary>
    Public Function fncFocused() As Control
        Dim objCtl As Control = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible)
        Do While objCtl IsNot Nothing
            Dim objChild As Control = objCtl.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.ContainsFocus)
            If objChild Is Nothing Then Return objCtl
            objCtl = objChild
        Loop
        Return Nothing
    End Function

    ''' <summary>Hands a keyboard message to the focused control as the message loop does.</summary>
    Private Sub subMessage(ByVal intMsg As Integer, ByVal intParam As Integer)
        Dim objCtl As Control = fncFocused()
        If objCtl Is Nothing Then Exit Sub
        Dim msg As Message = Message.Create(objCtl.Handle, intMsg, New IntPtr(intParam), IntPtr.Zero)
        If Not objCtl.PreProcessMessage(msg) Then mWndProc.Invoke(objCtl, New Object() {msg})
        Application.DoEvents()
    End Sub

    ''' <summary>Presses and releases keys, in order, like a user: Keys.ShiftKey is held until the end.</summary>
    Public Sub subKey(ByVal ParamArray keyList() As Keys)
        For Each key As Keys In keyList
            subMessage(WM_KEYDOWN, key)
            If key <> Keys.ShiftKey Then subMessage(WM_KEYUP, key)
        Next
        If keyList.Contains(Keys.ShiftKey) Then subMessage(WM_KEYUP, Keys.ShiftKey)
    End Sub

    Public Sub subKeyDown(ByVal key As Keys)
        subMessage(WM_KEYDOWN, key)
    End Sub

    ''' <summary>Selects the row of the code in a look-up and presses Enter on the list.</summary>
    Public Sub subPick(ByVal objForm As Form, ByVal strCD As String)
        Dim lstData As ListView = objForm.Controls.OfType(Of ListView).Single()
        lstData.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = strCD).Selected = True
        lstData.Focus()
        subKey(Keys.Enter)
    End Sub

    ''' <summary>Types characters into the focused control: key down, the character, key up.</summary>
    Public Sub subType(ByVal strText As String)
        For Each chr As Char In strText
            Dim intKey As Integer = If(Char.IsLetterOrDigit(chr) AndAlso AscW(chr) < 128, AscW(Char.ToUpper(chr)), Keys.ProcessKey)
            subMessage(WM_KEYDOWN, intKey)
            subMessage(WM_CHAR, AscW(chr))
            subMessage(WM_KEYUP, intKey)
        Next
    End Sub

End Module
