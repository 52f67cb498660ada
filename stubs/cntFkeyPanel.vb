'********************************************************************************
' Stand-in for cntFkeyPanel, the larger system's function-key bar: twelve keys in a row (the
' Shift row holds keys 13-24) and a message line.
'********************************************************************************
Namespace cntFkeyPanel

    Public Class cntFkeyPanel
        Inherits UserControl

        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String

        Public Event cntFkey_Down(ByVal e As Integer)
        Public Event cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer)

        Private ReadOnly mbtnKey(11) As Button
        Private ReadOnly mlblMsg As New Label With {.Dock = DockStyle.Bottom, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft}
        ''' <summary>0 while keys 1-12 show, 12 while the Shift row shows.</summary>
        Private mintRow As Integer

        Public Sub New()
            For intI As Integer = 0 To 11
                Dim intKey As Integer = intI + 1
                mbtnKey(intI) = New Button With {.TabStop = False, .FlatStyle = FlatStyle.Flat}
                AddHandler mbtnKey(intI).Click, Sub() subKey_Down(mintRow + intKey)
                AddHandler mbtnKey(intI).MouseEnter, Sub() RaiseEvent cntFkey_Mouse(True, mintRow + intKey)
                AddHandler mbtnKey(intI).MouseLeave, Sub() RaiseEvent cntFkey_Mouse(False, mintRow + intKey)
            Next
            Controls.AddRange(mbtnKey)
            Controls.Add(mlblMsg)
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim intWidth As Integer = Width \ 12
            For intI As Integer = 0 To 11
                mbtnKey(intI).SetBounds(intI * intWidth + 2, 2, intWidth - 4, Height - mlblMsg.Height - 4)
            Next
        End Sub

        Public Sub mcntFP_Init()
            For intI As Integer = 0 To 24
                mcntFPintF_FUNC(intI) = False
                mcntFPstrL_NAME(intI) = ""
                mcntFPstrB_NAME(intI) = ""
                mcntFPcolBColor(intI) = SystemColors.Control
                mcntFPcolFColor(intI) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""
            cntsubFP_Disp(1)
            cntsubFP_Disp(5)
        End Sub

        ''' <summary>1: keys 1-12, 2: keys 13-24, 5: the message.</summary>
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            If intMode = 5 Then
                mlblMsg.Text = mcntFPstrMsg
                Exit Sub
            End If
            mintRow = If(intMode = 2, 12, 0)
            For intI As Integer = 0 To 11
                Dim intKey As Integer = mintRow + intI + 1
                With mbtnKey(intI)
                    .Text = mcntFPstrL_NAME(intKey) & vbCrLf & mcntFPstrB_NAME(intKey)
                    .BackColor = mcntFPcolBColor(intKey)
                    .ForeColor = mcntFPcolFColor(intKey)
                    .Enabled = mcntFPintF_FUNC(intKey)
                End With
            Next
        End Sub

        ''' <summary>Takes the F-key number of a key press; 1-12 mean 13-24 while the Shift row shows.</summary>
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If intKey <= 12 Then intKey += mintRow
            subKey_Down(intKey)
        End Sub

        Private Sub subKey_Down(ByVal intKey As Integer)
            If intKey >= 1 AndAlso intKey <= 24 AndAlso mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub

        Public Sub cntsubFP_Focus(ByVal intKey As Integer)
            mbtnKey((intKey - 1) Mod 12).Focus()
        End Sub

    End Class

End Namespace
