' Handles sales-order entry on this form. Key handlers send Enter in the item, quantity, price and
' discount boxes to the matching entry routines, and F5 in the item boxes opens the Find_Barang
' lookup form. KeyPress filters limit those boxes to digits, a dot and backspace. Each discount is
' capped by My.Settings.MaxDisc, read as a percent or as that percent of the typed price.
' INS_MANY_History copies the invoice's JualDetailTemp rows into History and GET_Parameter fills
' the parameters of the Crystal report cryRpt. Sales_Load applies settings, theme and sizing and
' sets Sales_Form_Status2 to 1, which FormClosed puts back to 0.
Imports System.Data.SqlClient

Partial Public Class Sales_Order
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Inserts one History row for each temp detail row of the invoice in txtNoFak. The header
    ''' values (lblDate, txtNama_C, lblUserID) are the same for every row of one call, while item
    ''' code, name, price, discount and qty come from columns 4, 5, 7, 8 and 9 of each temp row.
    ''' </summary>
    Sub INS_MANY_History()
        Dim dt As New DataTable
        Dim CMD As New SqlCommand
        Dim SQL As String

        Dim DR As DataRow

        Try
            ' Single quotes in the invoice number are doubled so the literal stays closed, and
            ' rows come back in Idx order so History receives them in line order.
            SQL = "Select * From JualDetailTemp Where NoFak='" & txtNoFak.Text.Replace("'", "''") & "' Order By Idx"
            DTCreate(SQL, dt)

            For Each DR In dt.Rows
                ' DoEvents lets the form repaint and take input between rows while a long invoice
                ' is copied.
                Application.DoEvents()

                With CMD
                    ' No column list is given, so the twelve values must match History's column
                    ' order and count. The last value joins NoFak, Idx, TglFak and Jam into one
                    ' string: invoice "F001", Idx 3 gives "F0013" followed by the date text and
                    ' the time text.
                    .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
                    ' The same SqlCommand is reused for every row, so the previous row's
                    ' parameters must be cleared first, or the names would be added twice.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@NoFak", DR(0))
                    .Parameters.AddWithValue("@Idx", DR(1))
                    .Parameters.AddWithValue("@TglFak", lblDate.Text)
                    ' Now is read again for each row, so rows of one invoice can carry different
                    ' times if the loop crosses a second, and their joined key changes with them.
                    .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
                    .Parameters.AddWithValue("@Customer", txtNama_C.Text)
                    .Parameters.AddWithValue("@KodeBrg", DR(4))
                    .Parameters.AddWithValue("@NamaBrg", DR(5))
                    ' These conversions sit outside the inner Try. A value that can't become a
                    ' Decimal goes to the outer handler, which shows a message and stops copying
                    ' the remaining rows.
                    .Parameters.AddWithValue("@Harga", Convert.ToDecimal(DR(7)))
                    .Parameters.AddWithValue("@Discount", Convert.ToDecimal(DR(8)))
                    .Parameters.AddWithValue("@Qty", Convert.ToDecimal(DR(9)))
                    .Parameters.AddWithValue("@UserID", lblUserID.Text)
                    ' A failure in the insert or upload of one row goes to HandleError, and the
                    ' loop carries on with the next row.
                    Try
                        ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        ' This runs only after ExecuteNonQuerySafe returns. If the insert throws,
                        ' that row is not uploaded.
                        Uploader_INS("History", "NoFak", DR(0), "Insert", "", "") '//Upload ke Cabang
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End With
            Next
        Catch ex As Exception
            MsgBox("Program Error" & vbNewLine & Err.Description)
        End Try

    End Sub

    ''' <summary>
    ''' Gives each named parameter of cryRpt one discrete value, so every name used here must exist
    ''' in the report definition. Cust and Pay are first refreshed from the form, and the other
    ''' values come from shared variables that are read as they stand.
    ''' </summary>
    Sub GET_Parameter()
        Cust = txtNama_C.Text.ToString
        Pay = txtBayar.Text
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields

        ' Every block repeats four steps: find the field, take its CurrentValues, add a new
        ' discrete value, and commit it with ApplyCurrentValues.
        crParameterFieldLocation = crParameterFieldDefinitions("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Promo")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Promo
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Cust")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Cust
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Pay")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Pay
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("KEMBALI")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' KEMBALI always receives the fixed text "SISA", not an amount.
        crParameterDiscreteValue.Value = "SISA"
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("NPWP")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = NPWP
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat_C")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat_C
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Region")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telepon_C
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("JT")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Only the date part of dtKirim is passed, so the time of day is dropped.
        crParameterDiscreteValue.Value = dtKirim.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Reprint")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' A new sale prints with an empty Reprint value, and any other Jenis_Sales value prints
        ' the word "Reprint".
        If Jenis_Sales = "New" Then
            crParameterDiscreteValue.Value = ""
        Else
            crParameterDiscreteValue.Value = "Reprint"
        End If
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' With Usaha_Jasa on, Barang and Jasa get the goods and service totals as the text in
        ' their boxes. Otherwise both get 0, so the report still receives a value for each field.
        If My.Settings.Usaha_Jasa = True Then '//Usaha Jasa
            crParameterFieldLocation = crParameterFieldDefinitions("Barang")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = txtTotalBrg.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            crParameterFieldLocation = crParameterFieldDefinitions("Jasa")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = txtTotalJasa.Text
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        Else
            crParameterFieldLocation = crParameterFieldDefinitions("Barang")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = 0
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

            crParameterFieldLocation = crParameterFieldDefinitions("Jasa")
            crParameterValues = crParameterFieldLocation.CurrentValues
            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterDiscreteValue.Value = 0
            crParameterValues.Add(crParameterDiscreteValue)
            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
        End If

    End Sub

    ''' <summary>
    ''' Enter runs CEK_Multi_Harga, and F5 opens Find_Barang as an MDI child with Status
    ''' "Sales_Order". Unlike the name box handler, this one does not set Lokasi.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then CEK_Multi_Harga()
        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Status = "Sales_Order"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub txtNamaBarang_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBarang.KeyDown
        ' Enter looks up the item by name through CEK_BARANG2. F5 first passes the selected
        ' location, then opens Find_Barang with Status "Sales_Faktur".
        If e.KeyCode = Keys.Enter Then CEK_BARANG2()
        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = cboLocation.Text
                .Status = "Sales_Faktur"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub txtQty_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        ' Enter on an empty quantity box does nothing.
        If e.KeyCode = Keys.Enter And txtQty.Text <> "" Then Qty_Entered()
    End Sub

    Private Sub txtQty_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' Any typed character outside digits and the dot, other than backspace (code 8), is
        ' replaced by the null character so it never reaches the box.
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = vbNullChar
        End If
    End Sub

    Private Sub txtHarga_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtHarga.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty price box is ignored.
            If txtHarga.Text = "" Then Exit Sub
            Harga_Entered()
        End If
    End Sub

    Private Sub txtHarga_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHarga.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' In percent mode the typed value is compared straight to MaxDisc. With MaxDisc 10, typing 15
    ''' shows the message, puts 10 in the box and skips Disc_Entered, so Enter must be pressed
    ''' again. A value equal to the cap passes. Text that won't convert to Double, such as a lone
    ''' dot, raises an exception here.
    ''' </summary>
    Private Sub txtDisc_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDisc.KeyDown
        If e.KeyCode = Keys.Enter And txtDisc.Text <> "" Then
            If rdoPercent.Checked = True Then
                Dim Disc, Max As Double

                Disc = txtDisc.Text
                Max = My.Settings.MaxDisc

                If Disc > Max Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Max & "%")
                    txtDisc.Text = Max
                    Exit Sub
                Else
                    Disc_Entered()
                End If

            ElseIf rdoRP.Checked = True Then
                Dim Disc, Harga, Max As Double

                Harga = txtHarga.Text
                Disc = txtDisc.Text
                ' In Rupiah mode the cap is a share of the price: MaxDisc 10 and price 50000 give
                ' 5000, so 6000 is rejected and 5000 is accepted. An empty price box makes this
                ' conversion throw.
                Max = (My.Settings.MaxDisc / 100) * Harga

                If Disc > Max Then
                    ' The message shows the cap without decimals, while the box receives the
                    ' unrounded value.
                    MsgBox("Discount Maximum yang diizinkan adalah " & Format(CDec(Max), "###,##0") & "")
                    txtDisc.Text = Max
                    Exit Sub
                Else
                    Disc_Entered()
                    ' Only in Rupiah mode does an accepted first discount reset the second
                    ' discount to 0 and re-run its routine. Percent mode leaves txtDisc2 as it is.
                    txtDisc2.Text = 0 '//Discount ke-2
                    Disc_Entered_2()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same caps to the second discount. Each discount is checked against the cap on
    ''' its own.
    ''' </summary>
    Private Sub txtDisc2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDisc2.KeyDown
        If e.KeyCode = Keys.Enter And txtDisc2.Text <> "" Then
            If rdoPercent.Checked = True Then
                Dim Disc, Max As Double

                Disc = txtDisc2.Text
                Max = My.Settings.MaxDisc

                If Disc > Max Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Max & "%")
                    txtDisc2.Text = Max
                    Exit Sub
                Else
                    Disc_Entered_2()
                End If
            ElseIf rdoRP.Checked = True Then
                Dim Disc, Harga, Max As Double

                Harga = txtHarga.Text
                Disc = txtDisc2.Text
                Max = (My.Settings.MaxDisc / 100) * Harga

                If Disc > Max Then
                    MsgBox("Discount Maximum yang diizinkan adalah " & Format(CDec(Max), "###,##0") & "")
                    txtDisc2.Text = Max
                    Exit Sub
                Else
                    Disc_Entered_2()
                End If
            End If
        End If
    End Sub

    Private Sub txtDisc_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = vbNullChar
        End If
    End Sub

    Private Sub txtDisc2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisc2.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = vbNullChar
        End If
    End Sub

    Private Sub Sales_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the open flag that Sales_Load sets to 1.
        Sales_Form_Status2 = 0
    End Sub

    Private Sub Sales_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Any Standard_Disc value other than "Rupiah" selects percent mode.
        If My.Settings.Standard_Disc = "Rupiah" Then
            rdoRP.Checked = True
        Else
            rdoPercent.Checked = True
        End If

        lblNaper.Text = Naper '//Menu Naper

        If My.Settings.Usaha_Jasa = True Then
            grpInfo.Visible = True '//Usaha Jasa
        Else
            grpInfo.Visible = False
        End If

        If My.Settings.HPP = True Then
            txtHPP.Visible = True
        Else
            txtHPP.Visible = False
        End If

        With cboLocation
            ' Kode serves as both the shown text and the value, and the saved location is selected
            ' only after the list is bound.
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        With cboHarga
            .Items.Clear()
            .Items.Add("Standard")
            .Items.Add("Grosir")
            .Items.Add("Grosir Special")
            .Items.Add("Internal")
        End With

        ' SELECT_Salesman runs only for a new sale.
        If Jenis_Sales = "New" Then SELECT_Salesman()

        ' Keeps the form within the MDI client height. With a parent of 900, a ribbon of 150 and a
        ' status strip of 25, the limit is 695, so an 800-high form shrinks to 695 and keeps its
        ' width.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style
        ' Style values 0 to 9 each set a back colour. Any other value leaves the default.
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

        ' The unit box takes the form's colour so it blends with the background.
        txtSatuan.BackColor = Me.BackColor

        ' Only the listed theme names change the background image. "None" removes it, and an
        ' unknown name leaves it unchanged.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' FIRST_LOAD runs only for a new sale, and only after styling is applied.
        If Jenis_Sales = "New" Then FIRST_LOAD()

        lblUserID.Text = User_ID
        lblUserName.Text = User_Name
        Sales_Form_Status2 = 1

        ' With MultiLocation off, the combo stays locked on the saved location.
        If My.Settings.MultiLocation = False Then cboLocation.Enabled = False

        If My.Settings.PopulateCombo = True Then
            ' DoEvents lets the form finish painting before Populate_Combo fills the lists.
            Application.DoEvents()
            Populate_Combo()
        End If
    End Sub
End Class
