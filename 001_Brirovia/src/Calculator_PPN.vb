''' <summary>
''' A Windows form that turns a total cost, two cascading percentage discounts, a PPN tax rate and a
''' quantity into a per-unit cost including tax, then copies it into the calling form. Load fits the
''' window inside the parent, applies the saved style and theme, and restores the last tax rate.
''' Edits to the cost, discount or quantity fields rerun HITUNG, which fills the net and per-unit
''' boxes. Enter moves focus from quantity to cost to the first discount to the second discount and
''' then saves. The caller sets Source before showing the form, and Source picks which form receives
''' the result.
''' </summary>
Public Class Calculator_PPN
    ''' <summary>
    ''' Only "Purchase" and "Barang" send the result anywhere on save; any other value just closes
    ''' the form.
    ''' </summary>
    Public Source As String

    Private Sub Find_Lokasi_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Caps the height to the parent's height minus its ribbon, its status strip and a 30-pixel
        ' margin, and leaves the width unchanged.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - 
                                 MDI_Parent.ribbonControl.Height - 
                                 MDI_Parent.StatusStrip.Height - 30)
        End If
        ' Style values 0 to 9 each set a back colour; any other value keeps the designer colour.
        StyleManager.ManagerStyle = My.Settings.Style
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
        '' Theme Background Image '''''''''''''''''''''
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
            ' Theme names not listed here leave the current background image as it is.
            Me.BackgroundImage = Nothing
        End If
        txtQty.Select()
        ' Assigning this fires txtPPN_TextChanged, which writes the same value back to the
        ' settings.
        txtPPN.Text = My.Settings.PPN_Cal
    End Sub

    ''' <summary>
    ''' Example: cost 1,000,000, discounts 10 and 5, PPN 11, quantity 10 gives a net of 855,000 and
    ''' a unit price of 85,500 × 1.11 = 94,905.00. Empty discounts count as zero and an empty rate
    ''' as no tax. Parse failures go to the error handler.
    ''' </summary>
    Private Sub HITUNG()
        Try
            Dim hppEx, ppnFactor, disc1, disc2, hppNet As Double

            If txtHPPex.Text = "" Then
                hppEx = 0
            Else
                hppEx = CDbl(txtHPPex.Text)
            End If

            If txtDisc1.Text = "" Then
                disc1 = 0
            Else
                disc1 = CDec(txtDisc1.Text) / 100 * hppEx
            End If

            If txtDisc2.Text = "" Then
                disc2 = 0
            Else
                ' The second discount applies to the amount left after the first, so 10% then 5%
                ' removes 14.5% rather than 15%.
                disc2 = CDec(txtDisc2.Text) / 100 * (hppEx - disc1)
            End If

            If txtPPN.Text = "" Then
                ppnFactor = 1
            Else
                ppnFactor = (txtPPN.Text / 100) + 1
            End If

            hppNet = hppEx - disc1 - disc2
            ' The pattern gives thousands separators and always two decimals.
            txtHPPEx2.Text = Format(CDec(hppNet), "###,##0.#0")
            txtHPPIncl.Text = Format(CDec(hppNet / CDec(txtQty.Text) * ppnFactor), "###,##0.#0")

        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub txtHPPex_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtHPPex.KeyDown
        ' Enter only advances once a result has been shown.
        If e.KeyCode = Keys.Enter And txtHPPIncl.Text <> "" Then txtDisc1.Select()
    End Sub

    Private Sub txtHPPex_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtHPPex.TextChanged
        If txtHPPex.Text = "" Then
            ' Clearing the cost resets both outputs without calling HITUNG.
            txtHPPIncl.Text = 0
            txtHPPEx2.Text = 0
        Else
            HITUNG()
        End If
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If Source = "Purchase" Then
            ' The formatted text is copied as shown, separators included.
            Purchase.txtHPPSatuan.Text = txtHPPIncl.Text
        ElseIf Source = "Barang" Then
            Barang.txtHPP.Text = txtHPPIncl.Text
            Barang.txtHPP.SelectAll()
        End If
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtQty_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtQty.Text <> "" Then
                txtHPPex.Select()
            Else
                ' An empty quantity becomes 1. The assignment fires txtQty_TextChanged, which
                ' recalculates if a cost is present.
                txtQty.Text = 1
                txtHPPex.Select()
            End If
        End If
    End Sub

    Private Sub txtQty_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtQty.TextChanged
        ' A quantity still being typed, such as "0" of "0.5", would divide by zero in HITUNG.
        If Val(txtQty.Text) <> 0 AndAlso txtHPPex.Text <> "" Then HITUNG()
    End Sub

    Private Sub txtDisc1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDisc1.KeyDown
        If e.KeyCode = Keys.Enter Then txtDisc2.Select()
    End Sub

    Private Sub txtDisc1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDisc1.TextChanged
        HITUNG()
    End Sub


    Private Sub txtDisc2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDisc2.KeyDown
        ' Enter in the last discount ends the chain by saving.
        If e.KeyCode = Keys.Enter Then btnSave.PerformClick()
    End Sub

    Private Sub txtDisc2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDisc2.TextChanged
        HITUNG()
    End Sub

    Private Sub txtPPN_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPPN.TextChanged
        ' Only a numeric rate is stored. Changing the rate does not recalculate until another
        ' field changes.
        If Not IsNumeric(txtPPN.Text) Then Exit Sub
        My.Settings.PPN_Cal = txtPPN.Text
        My.Settings.Save()
    End Sub
End Class
