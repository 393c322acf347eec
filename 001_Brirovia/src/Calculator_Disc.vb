''' <summary>
''' Calculates a discounted unit cost and returns it to another form. The user enters a quantity, a
''' subtotal in txtHPP and two percentage discounts. Every text change reruns HITUNG, which writes
''' the per-unit figure into txtHPP_OK. The Enter key moves focus from quantity to subtotal, then to
''' each discount, and finally to Save. Save copies the result into the Purchase or Barang form,
''' depending on Source.
''' </summary>
Public Class Calculator_Disc
    ''' <summary>
    ''' Compared only against "Purchase" and "Barang" in btnSave_Click, so it must be set before
    ''' Save is pressed for the result to be copied anywhere.
    ''' </summary>
    Public Source As String
    Private Sub Find_Lokasi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Limits the height to the MDI parent's space between the ribbon and the status strip,
        ' with a 30-pixel margin; the width is left unchanged.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)

        StyleManager.ManagerStyle = My.Settings.Style

        ' Style values 0 to 9 each pick a background colour; any other value keeps the designer
        ' colour, and a theme name not listed below keeps the current background image.
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White


        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' Focus starts on quantity, the first step of the Enter-key sequence.
        txtQty.Select()

    End Sub
    ''' <summary>
    ''' Discounts cascade: the second applies to what remains after the first. For example, subtotal
    ''' 100000, discount 10 and discount 5 give 10000, then 4500, leaving 85500; with quantity 3,
    ''' that is 28500 per unit.
    ''' </summary>
    Private Sub HITUNG()
        Dim Total As Double
        Dim Potongan1, Potongan2, Jumlah As Double
        Dim nQty As Double

        If txtHPP.Text = "" Then
            Total = 0
        Else
            Total = txtHPP.Text
        End If
        If txtDisc1.Text = "" Then
            Potongan1 = 0
        Else
            Potongan1 = Convert.ToDouble(Convert.ToDecimal(txtDisc1.Text) / 100) * Total
        End If
        If txtDisc2.Text = "" Then
            Potongan2 = 0
        Else
            Potongan2 = Convert.ToDouble(Convert.ToDecimal(txtDisc2.Text) / 100) * (Total - Potongan1)
        End If
        Jumlah = Total - Potongan1 - Potongan2
        ' An empty quantity counts as 1, and a quantity of zero blanks the result instead of
        ' dividing.
        If txtQty.Text = "" Then nQty = 1 Else nQty = Convert.ToDecimal(txtQty.Text)
        If nQty = 0 Then
            txtHPP_OK.Text = ""
            Exit Sub
        End If
        txtHPP_OK.Text = Format(CDec(Jumlah / nQty), "###,##0.#0")
    End Sub

    Private Sub txtHPPex_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHPP.KeyDown
        ' Enter advances to the first discount only once a result has been shown.
        If e.KeyCode = Keys.Return And txtHPP_OK.Text <> "" Then
            txtDisc1.Select()
        End If
    End Sub
    Private Sub txtHPPex_TextChanged(sender As Object, e As EventArgs) Handles txtHPP.TextChanged
        If txtHPP.Text = "" Then
            ' An empty subtotal shows 0 directly instead of running HITUNG.
            txtHPP_OK.Text = 0
        Else
            HITUNG()
        End If
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Any other Source value closes the form without copying the result.
        If Source = "Purchase" Then
            Purchase.txtHPPSatuan.Text = txtHPP_OK.Text
        ElseIf Source = "Barang" Then
            Barang.txtHPP.Text = txtHPP_OK.Text
            Barang.txtHPP.SelectAll()
        End If
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtQty_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Return Then
            If txtQty.Text <> "" Then
                txtHPP.Select()
            Else
                ' Filling an empty quantity with 1 raises txtQty_TextChanged, which recalculates
                ' if a subtotal is present.
                txtQty.Text = 1
                txtHPP.Select()
            End If
        End If
    End Sub

    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles txtQty.TextChanged
        ' Like txtHPPex_TextChanged, an empty subtotal leaves the unit cost to that handler.
        If txtHPP.Text <> "" Then HITUNG()
    End Sub

    Private Sub txtDisc1_TextChanged(sender As Object, e As EventArgs) Handles txtDisc1.TextChanged
        ' This runs even with an empty subtotal, which HITUNG then treats as 0.
        HITUNG()
    End Sub

    Private Sub txtDisc2_TextChanged(sender As Object, e As EventArgs) Handles txtDisc2.TextChanged
        HITUNG()
    End Sub

    Private Sub txtDisc1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDisc1.KeyDown
        If e.KeyCode = Keys.Return Then
            txtDisc2.Select()
        End If
    End Sub

    Private Sub txtDisc2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDisc2.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter in the last discount saves and closes, ending the keyboard sequence.
            btnSave.PerformClick()
        End If
    End Sub
End Class
