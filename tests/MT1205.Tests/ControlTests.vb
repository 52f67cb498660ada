''' <summary>The input controls on a screen of their own.</summary>
Public Class ControlTests
    Implements IDisposable

    ''' <summary>
    ''' KeyPreview lets the host form see each key before the boxes do, as on a real screen.
    ''' </summary>
    Private ReadOnly mfrmHost As New Form With {.KeyPreview = True}
    ''' <summary>
    ''' A second box placed below, so the tests can see where the focus goes after Enter.
    ''' </summary>
    Private ReadOnly mtxtNext As New NnsTextBox.NnsTextBox With {.Top = 200}

    ''' <summary>Shows the box with a second one after it, and puts the focus in it.</summary>
    Private Function fncShow(ByVal objBox As NnsTextBox.NnsTextBox) As NnsTextBox.NnsTextBox
        ' With NnsNextFocus set, an accepted Enter moves the focus on to mtxtNext.
        objBox.NnsNextFocus = True
        mfrmHost.Controls.AddRange({objBox, mtxtNext})
        mfrmHost.Show()
        objBox.Focus()
        ' Lets the show and focus messages be handled before any keys are sent.
        Application.DoEvents()
        Return objBox
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mfrmHost.Close()
        mfrmHost.Dispose()
    End Sub

    ''' <summary>Selects everything in the focused box, types the text and presses Enter.</summary>
    Private Sub subEnter(ByVal objBox As TextBox, ByVal strText As String)
        ' Selecting everything first makes the typed text replace the old value instead of adding
        ' to it.
        objBox.SelectAll()
        subType(strText)
        subKey(Keys.Enter)
    End Sub

    <Fact>
    Public Sub Numeric_OutOfRangeIsKeptUntilMended_AndAGoodValueIsFormatted()
        Dim objBox = fncShow(New NnsTextBox.NnsTextBox With {.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode,
                                                             .NnsMinValue = 1, .NnsMaxValue = 99, .NnsFormat = "000", .NnsMaxByte = 3, .NnsMsg = "1-99"})
        ' 120 is above NnsMaxValue 99. The box flags the error on itself and in the shared flag,
        ' and it keeps the focus so the value can be mended.
        subEnter(objBox, "120")
        Assert.True(objBox.NnsErrValue)
        Assert.True(NnsTextBox.NnsTextBox.NnsErrValueSh)
        Assert.Same(objBox, fncFocused())

        ' 12 lies within 1..99, so both flags clear. The "000" format shows it as 012, and the
        ' focus moves on.
        subEnter(objBox, "12")
        Assert.False(objBox.NnsErrValue)
        Assert.False(NnsTextBox.NnsTextBox.NnsErrValueSh)
        Assert.Equal("012", objBox.Text)
        Assert.Same(mtxtNext, fncFocused())
    End Sub

    <Fact>
    Public Sub Date_MustBeARealDate_AndShowsDigitsWhileFocused()
        Dim objBox = fncShow(New NnsTextBox.NnsTextBox With {.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DateMode, .NnsFormat = "0000/00/00", .NnsMaxByte = 8})
        ' Eight digits is not enough: 20260230 is not a real date, so it is refused.
        subEnter(objBox, "20260230")
        Assert.True(objBox.NnsErrValue)
        Assert.Same(objBox, fncFocused())

        subEnter(objBox, "20261231")
        Assert.False(objBox.NnsErrValue)
        Assert.Equal("2026/12/31", objBox.Text)
        ' Taking the focus again shows the bare digits without the slashes.
        objBox.Focus()
        Assert.Equal("20261231", objBox.Text)
        ' Entering 0 raises no error.
        subEnter(objBox, "0")
        Assert.False(objBox.NnsErrValue)
    End Sub

    <Fact>
    Public Sub EmptyBox_TakesTheDefault_WhichIsCheckedToo()
        Dim objBox = fncShow(New NnsTextBox.NnsTextBox With {.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode,
                                                             .NnsMinValue = 1, .NnsMaxValue = 9, .NnsDefault = "0"})
        ' Enter in an empty box fills in NnsDefault. A default of 0 is below NnsMinValue 1, so it
        ' is checked like typed input and refused.
        subKey(Keys.Enter)
        Assert.Equal("0", objBox.Text)
        Assert.True(objBox.NnsErrValue)
        Assert.Same(objBox, fncFocused())

        objBox.NnsDefault = "5"
        objBox.Text = ""
        subKey(Keys.Enter)
        Assert.Equal("5", objBox.Text)
        Assert.False(objBox.NnsErrValue)
    End Sub

    <Fact>
    Public Sub Typing_IsFilteredByModeAndShiftJisBytes()
        Dim objBox = fncShow(New NnsTextBox.NnsTextBox With {.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode, .NnsDecimal = 1})
        ' In numeric mode with one decimal place, the letter and the minus sign are dropped, so
        ' 1a.-2 becomes 1.2.
        subType("1a.-2")
        Assert.Equal("1.2", objBox.Text)

        objBox.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DefaultMode
        objBox.NnsMaxByte = 5
        objBox.Text = ""
        ' NnsMaxByte counts Shift_JIS bytes. ぶ and も take two bytes each, for 4 in all. ん would
        ' make 6, so it is refused, while the one-byte a still fits as the fifth byte.
        subType("ぶもんa")
        Assert.Equal("ぶもa", objBox.Text)

        objBox.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.KanaOnly
        objBox.NnsMaxByte = 0
        objBox.Text = ""
        ' KanaOnly keeps the half-width and full-width katakana, the space and the long mark, and
        ' drops the hiragana, the letter and the digit. With NnsMaxByte 0 all 13 bytes are taken.
        subType("ﾌﾞﾓﾝ ブモンーぶa1")
        Assert.Equal("ﾌﾞﾓﾝ ブモンー", objBox.Text)
    End Sub

    <Fact>
    Public Sub Furigana_IsTheHalfWidthReadingOfWhatIsTyped_AndEmptyWhenCleared()
        Dim objBox = fncShow(New NnsTextBox.NnsTextBox)
        Dim lstReadings As New List(Of String)
        ' Records every reading the box raises, in order.
        AddHandler objBox.NnsFurigana, Sub(strFurigana) lstReadings.Add(strFurigana)
        subType("ぶもん1")
        objBox.SelectAll()
        subType(vbBack)
        ' Each hiragana raises its half-width reading, with ぶ giving the two characters ﾌﾞ. The
        ' digit raises nothing, and clearing the box raises an empty string.
        Assert.Equal({"ﾌﾞ", "ﾓ", "ﾝ", ""}, lstReadings)
    End Sub

    <Fact>
    Public Sub FkeyPanel_ShiftRowMapsKeys_AndDisabledKeysRaiseNothing()
        Dim objPanel As New cntFkeyPanel.cntFkeyPanel With {.Width = 600, .Height = 80}
        Dim lstKeys As New List(Of Integer)
        AddHandler objPanel.cntFkey_Down, Sub(e) lstKeys.Add(e)
        mfrmHost.Controls.Add(objPanel)
        mfrmHost.Show()
        objPanel.mcntFP_Init()
        objPanel.mcntFPintF_FUNC(17) = True
        objPanel.mcntFPstrB_NAME(17) = "設定"
        objPanel.mcntFPintF_FUNC(3) = True
        ' Key 17 is named and enabled, and key 3 is enabled. Display row 2 is the shift row, where
        ' F5 stands for key 17. So Chk(5) raises 17, while Chk(3) maps to a key that is not
        ' enabled and raises nothing.
        objPanel.cntsubFP_Disp(2)
        objPanel.cntFkey_Down_Chk(5)
        objPanel.cntFkey_Down_Chk(3)
        Dim btnF5 As Button = objPanel.Controls.OfType(Of Button).First(Function(b) b.Text.Contains("設定"))
        ' Clicking the shift-row F5 button raises 17 a second time.
        btnF5.PerformClick()
        ' Back on row 1 the same button stands for key 5, which is not enabled, so it turns
        ' disabled. The click and Chk(5) then raise nothing, and Chk(3) raises 3, which gives the
        ' list 17, 17, 3.
        objPanel.cntsubFP_Disp(1)
        Assert.False(btnF5.Enabled)
        btnF5.PerformClick()
        objPanel.cntFkey_Down_Chk(5)
        objPanel.cntFkey_Down_Chk(3)
        Assert.Equal({17, 17, 3}, lstKeys)
    End Sub

End Class
