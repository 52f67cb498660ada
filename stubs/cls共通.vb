'********************************************************************************
' Stand-in for cls共通, the larger system's common dialogs: the password prompt.
'********************************************************************************
Namespace cls共通

    Public Class mFrmPassWord
        Inherits Form

        ''' <summary>The number typed; -1, which matches no password, until Enter is pressed.</summary>
        Public mintPassWord As Integer

        Private ReadOnly mtxtPassWord As New TextBox With {.Location = New Point(110, 20), .Width = 120, .PasswordChar = "*"c}

        Public Sub New()
            Text = "パスワード入力"
            ClientSize = New Size(260, 64)
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            Controls.Add(New Label With {.Text = "パスワード:", .Location = New Point(16, 23), .AutoSize = True})
            Controls.Add(mtxtPassWord)
            AddHandler mtxtPassWord.KeyDown, AddressOf subPassWord_KeyDown
        End Sub

        ''' <summary>The control that had the focus when the prompt opened.</summary>
        Private mctlOwnerFocus As Control

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            If Visible Then
                mctlOwnerFocus = frmMASTER_GET.mfrmMASTER_GET.fncOwnerFocus(Me)
                mtxtPassWord.Text = ""
                mintPassWord = -1
                mtxtPassWord.Select()
            End If
            MyBase.OnVisibleChanged(e)
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            If mctlOwnerFocus IsNot Nothing Then mctlOwnerFocus.Focus()
        End Sub

        Private Sub subPassWord_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                If Not Integer.TryParse(mtxtPassWord.Text, mintPassWord) Then mintPassWord = -1
                Close()
            ElseIf e.KeyCode = Keys.Escape Then
                Close()
            End If
        End Sub

    End Class

End Namespace
