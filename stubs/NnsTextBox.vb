'********************************************************************************
' Stand-in for NnsTextBox, the larger system's input control library: a TextBox that filters
' what is typed, checks the value when it is left and hands on the reading of what is typed.
'********************************************************************************
Imports System.Text
Imports System.Text.RegularExpressions

Namespace NnsTextBox

    Public Class NnsTextBox
        Inherits TextBox

        Public Enum USE_MODE
            DefaultMode
            NumericMode
            DateMode
            HankakuZenkakuMode
        End Enum

        Public Enum CHAR_MODE
            DefaultMode
            KanaOnly
        End Enum

        Public Property NnsMode As USE_MODE
        Public Property NnsCharMode As CHAR_MODE
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean = True
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean
        Public Property Nnsﾏｲﾅｽ As Boolean

        ''' <summary>The reading of what is typed (Mono has no input method to hand it over).</summary>
        Public Event NnsFurigana(ByVal strFurigana As String)

        ''' <summary>The boxes whose last check failed.</summary>
        Private Shared ReadOnly mErrBoxes As New HashSet(Of NnsTextBox)
        Private Shared ReadOnly mToolTip As New ToolTip
        Private Shared ReadOnly Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")

        ''' <summary>True while any box on a screen that shows holds an error.</summary>
        Public Shared ReadOnly Property NnsErrValueSh As Boolean
            Get
                Return mErrBoxes.Any(Function(objBox) objBox.Visible)
            End Get
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) Then
                Dim strNew As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                If Not fnc文字OK(e.KeyChar) OrElse (NnsMaxByte > 0 AndAlso Shift_JIS.GetByteCount(strNew) > NnsMaxByte) Then
                    e.Handled = True
                ElseIf Regex.IsMatch(e.KeyChar, "[\p{IsHiragana}\p{IsKatakana}\uFF66-\uFF9F]") Then
                    RaiseEvent NnsFurigana(StrConv(e.KeyChar, VbStrConv.Katakana Or VbStrConv.Narrow, &H411))
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Private Function fnc文字OK(ByVal chr As Char) As Boolean
            If NnsOnlyChar <> "" Then Return NnsOnlyChar.Contains(chr)
            Select Case NnsMode
                Case USE_MODE.NumericMode
                    Return Char.IsDigit(chr) OrElse (chr = "."c AndAlso NnsDecimal > 0) OrElse (chr = "-"c AndAlso Nnsﾏｲﾅｽ)
                Case USE_MODE.DateMode
                    Return Char.IsDigit(chr) OrElse chr = "/"c
            End Select
            If NnsCharMode = CHAR_MODE.KanaOnly Then Return Regex.IsMatch(chr, "[\u30A1-\u30F6\uFF66-\uFF9Fー 　]")
            Return True
        End Function

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Text = "" AndAlso Focused Then RaiseEvent NnsFurigana("")
            ' A value that the program puts in is not the user's mistake.
            If Not Focused AndAlso NnsErrValue Then NnsErrValue = False : mErrBoxes.Remove(Me)
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso NnsNextFocus Then
                e.SuppressKeyPress = True
                FindForm().SelectNextControl(Me, True, True, True, True)
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            If NnsMode = USE_MODE.DateMode Then Text = Text.Replace("/", "")
            If NnsSelAll Then SelectAll()
            MyBase.OnGotFocus(e)
        End Sub

        ''' <summary>The check runs before the form hears of the focus loss.</summary>
        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            If NnsExitCheck AndAlso Not mblnFocusBack Then
                NnsErrValue = Not fnc入力Check()
                If NnsErrValue Then
                    mErrBoxes.Add(Me)
                    mToolTip.Show(NnsMsg, Me, 0, Height, 3000)
                    Beep()
                    BeginInvoke(New MethodInvoker(AddressOf subFocus_Back))
                Else
                    mErrBoxes.Remove(Me)
                End If
            End If
            MyBase.OnLostFocus(e)
        End Sub

        ''' <summary>True while the box takes the focus back: when the program moves it on again at once,
        ''' the box stays in error and does not take it back again.</summary>
        Private mblnFocusBack As Boolean

        ''' <summary>Once the focus has moved on, takes it back to the box in error.</summary>
        Private Sub subFocus_Back()
            mblnFocusBack = True
            Focus()
            mblnFocusBack = False
        End Sub

        ''' <summary>Takes the default into an empty box, checks the range or date and formats a good value.</summary>
        Private Function fnc入力Check() As Boolean
            If Text.Trim = "" Then Text = NnsDefault
            Dim strValue As String = Text.Trim
            If strValue = "" Then Return True
            Dim decValue As Decimal
            Select Case NnsMode
                Case USE_MODE.NumericMode
                    If Not Decimal.TryParse(strValue, decValue) OrElse decValue < NnsMinValue OrElse decValue > NnsMaxValue Then Return False
                Case USE_MODE.DateMode
                    strValue = strValue.Replace("/", "")
                    If Not Decimal.TryParse(strValue, decValue) Then Return False
                    If decValue <> 0 AndAlso Not Date.TryParseExact(strValue, "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, Nothing) Then Return False
                Case Else
                    Return True
            End Select
            If NnsFormat <> "" Then Text = Format(decValue, NnsFormat)
            Return True
        End Function

    End Class

End Namespace
