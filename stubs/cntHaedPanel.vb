'********************************************************************************
' Stand-in for cntHaedPanel, the larger system's screen header: title, system name, version,
' store, terminal and staff.
'********************************************************************************
Namespace cntHaedPanel

    Public Class cntHeadPanel
        Inherits UserControl

        ''' <summary>0 title, 1 system name, 2 version, 3/4 store, 5/6 terminal, 7/8 staff code, 9 staff name.</summary>
        Public mcntHP_NAME(9) As String

        Private ReadOnly mlblTitle As New Label With {.Dock = DockStyle.Top, .Height = 36, .TextAlign = ContentAlignment.MiddleCenter,
                                                      .Font = New Font(SystemFonts.DefaultFont.FontFamily, 16, FontStyle.Bold)}
        Private ReadOnly mlblSystem As New Label With {.Location = New Point(8, 40), .AutoSize = True}
        Private ReadOnly mlblTerminal As New Label With {.AutoSize = True, .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

        Public Sub New()
            BackColor = Color.FromArgb(220, 230, 245)
            Controls.AddRange(New Control() {mlblSystem, mlblTerminal, mlblTitle})
        End Sub

        Public Sub mcntHP_Init()
            For intI As Integer = 0 To 9
                mcntHP_NAME(intI) = ""
            Next
            mcntHP_Disp()
        End Sub

        Public Sub mcntHP_Disp()
            mlblTitle.Text = mcntHP_NAME(0)
            mlblSystem.Text = mcntHP_NAME(1) & "  " & mcntHP_NAME(2)
            mlblTerminal.Text = String.Join(" ", mcntHP_NAME, 3, 7)
            mlblTerminal.Location = New Point(Width - mlblTerminal.PreferredWidth - 8, 40)
        End Sub

    End Class

End Namespace
