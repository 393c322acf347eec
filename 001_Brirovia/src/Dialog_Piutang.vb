''' <summary>
''' Dialog form that, on load, applies the DotNetBar style stored in My.Settings.Style with a
''' matching background colour, and reports OK to its caller when the OK button is pressed.
''' </summary>
Public Class Dialog_Piutang
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set before Close so that a caller using ShowDialog receives OK as the
        ' outcome.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Dialog_Piutang_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' My.Settings.Style is cast straight to eStyle, so the same integer picks both the theme
        ' and the background colour below; values outside 0 to 9 keep the default background.
        StyleManager.ManagerStyle = CType(My.Settings.Style, DevComponents.DotNetBar.eStyle)

        ' Each value is tested by its own If block, but since the values differ, at most one block
        ' assigns BackColor; for example, a stored 2 gives grey 125,125,125.
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If

        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If

        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            ' Styles 4 and 7 both use WhiteSmoke, so the background alone does not tell which
            ' style is active.
            Me.BackColor = Color.WhiteSmoke
        End If

        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If

    End Sub
End Class
