''' <summary>
''' When loaded, the form takes its caption, caps its height to the parent window's space between
''' the ribbon and status strip, and applies the saved style index to both the style manager and its
''' own background colour.
''' </summary>
Public Class Sales_Display

    Private Sub Sales_Display_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = Naper
        ' With a parent 800 high, ribbon 150 and status strip 22, the cap is 598, so a 700-high
        ' form shrinks to 598 and keeps its width.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        StyleManager.ManagerStyle = My.Settings.Style
        ' A style index outside 0 to 9 leaves the background colour unchanged.
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = System.Drawing.Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = System.Drawing.Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = System.Drawing.Color.White

    End Sub
End Class
