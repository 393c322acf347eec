' Handles keyboard entry and saving of an item (Barang) record. On Enter, each field's KeyDown
' handler tidies its value, fills dependent fields and moves focus to the next field, while arrow
' keys and F5 jump to neighbouring fields or open lookup windows. Entering a cost (HPP) while the
' save button reads "Simpan" derives the selling prices from ratios in the settings, rounded up to
' a multiple of Pembulatan. The handlers share form-level state such as HPP, the price fields,
' MultiHarga, Kode_Awal and Reader, and the save button's caption picks insert or update. Saving
' validates the fields, checks any new code, writes the item and its related rows, logs a cost
' change, then returns to the calling form or offers stock processing.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing

Partial Public Class Barang
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Enter on the cost field turns an empty entry into 0, reformats it and, only in new-item
    ''' mode, recalculates every price field from it; in Update mode the existing prices are left
    ''' alone.
    ''' </summary>
    Private Sub txtHPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtHPP.Text = "" Then
                txtHPP.Text = 0
            End If
            ' The format keeps two decimals, so 1234.5 shows as "1,234.50" under a culture with
            ' comma grouping; CDbl on the next line parses it back with the same culture.
            txtHPP.Text = Format(CDec(txtHPP.Text), "###,##0.#0")
            HPP = CDbl(txtHPP.Text)
            If btnSimpan.Text = "Simpan" Then
                If My.Settings.PPN Then
                    ' PPN Included
                    Harga = Math.Ceiling((HPP * PPN_Val * CDbl(My.Settings.Ratio_HJ)) / Pembulatan) * Pembulatan
                    Harga_G = Math.Ceiling((HPP * PPN_Val * CDbl(My.Settings.Ratio_HG)) / Pembulatan) * Pembulatan
                    Harga_GS = Math.Ceiling((HPP * PPN_Val * CDbl(My.Settings.Ratio_HGS)) / Pembulatan) * Pembulatan
                    Harga_DO = Math.Ceiling((HPP * PPN_Val * CDbl(My.Settings.Ratio_HGS)) / Pembulatan) * Pembulatan
                Else
                    ' PPN Not Included
                    Harga = Math.Ceiling((HPP * CDbl(My.Settings.Ratio_HJ)) / Pembulatan) * Pembulatan
                    Harga_G = Math.Ceiling((HPP * CDbl(My.Settings.Ratio_HG)) / Pembulatan) * Pembulatan
                    Harga_GS = Math.Ceiling((HPP * CDbl(My.Settings.Ratio_HGS)) / Pembulatan) * Pembulatan
                    Harga_DO = Math.Ceiling((HPP * CDbl(My.Settings.Ratio_HGS)) / Pembulatan) * Pembulatan
                End If
                txtHarga.Text = Harga
                txtHarga_G.Text = Harga_G
                txtHarga_GS.Text = Harga_GS
                txtHarga_DO.Text = Harga_DO
            End If
            ' Focus goes to the retail price either way, so the user can correct a derived value
            ' at once.
            txtHarga.Select()
        End If
    End Sub

    ''' <summary>
    ''' Tax-inclusive cost entry; here only the retail price is recalculated, and it gets no
    ''' rounding to Pembulatan.
    ''' </summary>
    Private Sub txtHPPIncl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHPPIncl.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtHPPIncl.Text = "" Then
                txtHPPIncl.Text = 0
            End If
            txtHPPIncl.Text = Format(CDec(txtHPPIncl.Text), "###,##0.#0")
            HPP = CDbl(txtHPP.Text)
            If btnSimpan.Text = "Simpan" Then
                If My.Settings.PPN Then
                    ' PPN Included
                    Harga = HPP * PPN_Val * CDbl(My.Settings.Ratio_HJ)
                Else
                    Harga = HPP * CDbl(My.Settings.Ratio_HJ)
                End If
                txtHarga.Text = Harga
            End If
            txtHarga.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the wholesale price fills an empty or zero special price with the raw wholesale
    ''' text before formatting. Right moves to its margin field and Up moves to the retail price.
    ''' </summary>
    Private Sub txtHarga_G_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHarga_G.KeyDown
        If e.KeyCode = Keys.Enter And txtHarga_G.Text <> "" Then
            If txtHarga_GS.Text = "" Or txtHarga_GS.Text = "0" Then
                txtHarga_GS.Text = txtHarga_G.Text
            End If
            ' "###,##0" drops the decimals and rounds, so 1234.6 becomes "1,235".
            txtHarga_G.Text = Format(CDec(txtHarga_G.Text), "###,##0")
            ' With a single price level, the special price and its margin are overwritten with the
            ' retail values, which replaces the copy made a few lines above.
            If MultiHarga = False Then
                txtHarga_GS.Text = txtHarga.Text
                txtMarginHGS.Text = txtMarginH.Text
            End If
            txtHarga_GS.Select()
        ElseIf e.KeyCode = Keys.Right Then
            txtMarginHG.Select()
        ElseIf e.KeyCode = Keys.Up Then
            txtHarga.Select()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern one level down: the special price seeds an empty or zero DO price, and with a
    ''' single price level the retail price and margin win.
    ''' </summary>
    Private Sub txtHarga_GS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHarga_GS.KeyDown
        If e.KeyCode = Keys.Enter And txtHarga_GS.Text <> "" Then
            If txtHarga_DO.Text = "" Or txtHarga_DO.Text = "0" Then
                txtHarga_DO.Text = txtHarga_GS.Text
            End If
            txtHarga_GS.Text = Format(CDec(txtHarga_GS.Text), "###,##0")
            If MultiHarga = False Then
                txtHarga_DO.Text = txtHarga.Text
                txtMarginHDO.Text = txtMarginH.Text
            End If
            txtHarga_DO.Select()
        ElseIf e.KeyCode = Keys.Right Then
            txtMarginHGS.Select()
        ElseIf e.KeyCode = Keys.Up Then
            txtHarga_G.Select()
        End If
    End Sub

    ''' <summary>
    ''' The last price in the chain; Enter formats it, defaults the discount to 0 and moves on to
    ''' the discount field.
    ''' </summary>
    Private Sub txtHarga_DO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHarga_DO.KeyDown
        If e.KeyCode = Keys.Enter And txtHarga_DO.Text <> "" Then
            txtHarga_DO.Text = Format(CDec(txtHarga_DO.Text), "###,##0")
            If txtDisc.Text = "" Then
                txtDisc.Text = 0
            End If
            txtDisc.Select()
        ElseIf e.KeyCode = Keys.Right Then
            txtMarginHDO.Select()
        ElseIf e.KeyCode = Keys.Up Then
            txtHarga_GS.Select()
        End If
    End Sub

    ''' <summary>
    ''' With a single price level, Enter copies the retail price and margin into the wholesale
    ''' fields and skips to the discount. With several levels, Enter only formats the value and
    ''' focus stays here.
    ''' </summary>
    Private Sub txtHarga_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHarga.KeyDown
        If e.KeyCode = Keys.Enter And txtHarga.Text <> "" Then
            txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
            If MultiHarga = False Then
                txtHarga_G.Text = txtHarga.Text
                txtMarginHG.Text = txtMarginH.Text
                txtDisc.Select()
            End If
        ElseIf e.KeyCode = Keys.Right Then
            txtMarginH.Select()
        ElseIf e.KeyCode = Keys.Up Then
            txtHPP.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter defaults both the discount and the minimum stock to 0 so later numeric conversions do
    ''' not meet empty text. F5 runs the search button.
    ''' </summary>
    Private Sub txtDisc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDisc.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtDisc.Text = "" Then
                txtDisc.Text = 0
            End If
            If txtMinimum.Text = "" Then
                txtMinimum.Text = 0
            End If
            txtMinimum.Select()
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' New code entry when an item's code is being changed. An empty entry calls GET_NEW_BARCODE
    ''' first, and a code equal to the current one needs no lookup.
    ''' </summary>
    Private Sub txtKodeBaru_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBaru.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeBaru.Text = "" Then
                GET_NEW_BARCODE()
            End If
            If txtKodeBaru.Text <> txtKodeBrg.Text Then
                Dim cmd As New SqlClient.SqlCommand
                With cmd
                    .CommandText = "Select * From Barang Where Kode=@Kode"
                    .Parameters.AddWithValue("@Kode", txtKodeBaru.Text)
                    Try
                        ' If the code already exists, focus stays here after the warning. If no
                        ' row is found, or the query throws, focus moves on to the name field.
                        Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                        If Reader.HasRows Then
                            MsgBox("Kode Barang " & txtKodeBaru.Text & " Sudah Ada, Masukkan Kode Lain!", MsgBoxStyle.Critical)
                        Else
                            txtNama.Select()
                        End If
                    Catch ex As Exception
                        txtNama.Select()
                    End Try
                End With
            Else
                txtNama.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter is handled only when the field has text, so the inner empty check never fires and an
    ''' empty minimum keeps focus here.
    ''' </summary>
    Private Sub txtMinimum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMinimum.KeyDown
        If e.KeyCode = Keys.Enter And txtMinimum.Text <> "" Then
            If txtMinimum.Text = "" Then
                txtMinimum.Text = 0
            End If
            txtMax.Select()
        End If
    End Sub

    Private Sub txtMax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMax.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMax.Text = "" Then
                txtMax.Text = 0
            End If
            txtConsignor.Select()
        End If
    End Sub
    ''' <summary>
    ''' A non-empty consignor other than "-" goes through CEK_Consignor. F5 opens the supplier
    ''' finder tagged "Input Barang" so it knows which form asked.
    ''' </summary>
    Private Sub txtConsignor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtConsignor.KeyDown
        If e.KeyCode = Keys.Enter And txtConsignor.Text <> "" And txtConsignor.Text <> "-" Then
            CEK_Consignor()
        ElseIf e.KeyCode = Keys.Enter And (txtConsignor.Text = "" Or txtConsignor.Text = "-") Then
            ' A blank or "-" consignor is stored as "000" with name "None". This enables saving
            ' without a consignor lookup.
            txtConsignor.Text = "000"
            txtConsignorName.Text = "None"
            btnSimpan.Enabled = True
            ' Opening stock is visited only when its field is enabled; otherwise focus jumps
            ' straight to the save button.
            If txtStock_A.Enabled Then
                txtStock_A.Select()
            Else
                btnSimpan.Select()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            With Find_Supplier
                .MdiParent = MDI_Parent
                .Status = "Input Barang"
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' The typed type name must exist in Jenis before entry continues. Items whose selected type
    ''' equals the configured Jasa value are marked as not stocked, and all others as stocked.
    ''' </summary>
    Private Sub cboJenis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboJenis.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = "SELECT * FROM Jenis WHERE NamaJenis=@NamaJenis"
                .Parameters.AddWithValue("@NamaJenis", cboJenis.Text)
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If Reader.Read() Then
                If cboJenis.SelectedValue = My.Settings.Jasa Then
                    chkStocked.Checked = False
                Else
                    chkStocked.Checked = True
                End If
                If txtKodeBrg.Text = "" Then
                    ' A code is generated only when none has been entered, so an existing item's
                    ' code is never replaced here.
                    GET_BARCODE()
                End If
                txtKodeBrg.Select()
            Else
                MsgBox("Jenis Tidak Ditemukan", MsgBoxStyle.Critical)
                cboJenis.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fits the form into the MDI parent, applies style and theme, shows or hides optional parts
    ''' based on the settings, loads the type list and starting state, then puts focus on the type
    ''' box.
    ''' </summary>
    Private Sub Input_Barang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Apply accessibility settings
        AccessibilityHelper.ApplyAccessibility(Me)

        ' Height limit is the parent height minus ribbon, status strip and a 30-pixel margin; with
        ' a parent of 800, ribbon 150 and strip 22 the form shrinks to 598 if taller.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        'Apply Style
        StyleManager.ManagerStyle = My.Settings.Style
        ' Style numbers 0 to 9 each set a fixed back colour; any other value leaves the designer
        ' colour.
        If My.Settings.Style = 0 Then
            MyBase.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            MyBase.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            MyBase.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            MyBase.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            MyBase.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            MyBase.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            MyBase.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            MyBase.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            MyBase.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            MyBase.BackColor = Color.White
        End If
        'Apply Theme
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
        If My.Settings.Apotek = False Then
            PanelIndikasi.Visible = False
        End If
        If My.Settings.Komisi = False Then
            btnKomisi.Visible = False
        End If
        Populate_Jenis()
        ' FIRST_LOAD runs after Populate_Jenis, so the type list is already filled when the
        ' starting state is set.
        FIRST_LOAD()
        ' With tax included, the price labels say "+ PPN" and the calculate-tax button is hidden.
        ' Without it, the tax-inclusive cost field and its label are hidden as well.
        If My.Settings.PPN Then
            lblHarga.Text = "Harga + PPN"
            lblHGrosir.Text = "H Grosir + PPN"
            lblGrosirS.Text = "H Special + PPN"
            lblDO.Text = "H DO + PPN"
            btnPPN_Calc.Visible = False
        Else
            lblHarga.Text = "Harga"
            lblHGrosir.Text = "Harga Grosir"
            lblGrosirS.Text = "Harga Special"
            lblDO.Text = "Harga DO"
            lblInclPPN.Visible = False
            txtHPPIncl.Visible = False
            btnPPN_Calc.Visible = True
        End If
        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            ' The location box is bound to dtLokasi and preset to the configured location, and it
            ' is locked when only one location is in use.
            .Text = My.Settings.Location
        End With
        If My.Settings.MultiLocation = False Then
            cboLocation.Enabled = False
        End If
        Source2 = "Cek"
        cboJenis.Select()
        If My.Settings.Online_Database.Contains("http://") Then
            btnSync.Visible = True
            PB.Visible = True
        Else
            btnSync.Visible = False
            PB.Visible = False
        End If
        chkShowAdvance.Checked = False
        chkShowMemberPrice.Checked = My.Settings.ShowMemberPrice
    End Sub

    Private Sub txtKodeBrg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code is ignored, so Enter on a blank field does nothing.
            If txtKodeBrg.Text = "" Then Exit Sub
            CEK_Barang()
        ElseIf e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        ' Cancel sets Source2 to "Nothing" (Load sets it to "Cek"), clears the form with RESET and
        ' then restores the starting state with FIRST_LOAD.
        Source2 = "Nothing"
        RESET()
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Save runs only after CEK_Textbox reports "OK". The button caption picks the statement, and
    ''' the steps then run in order: new-code check, item write, opening stock, maximum stock,
    ''' points, optional notes and cost history.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        CEK_Textbox()
        If Status_Textbox = "OK" Then
            If btnSimpan.Text = "Simpan" Then
                ' The statement text goes into strSQLInsertBarang before INSERT_Barang is called
                ' further down.
                strSQLInsertBarang = "INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled,Harga_DO)" & _
                                               "VALUES (@Kode,@Nama,@Jenis,@Satuan,@Satuan_G,@HPP,@Harga_G,@Harga,@Stock_A,@Disc,@Status,@Stock_Minimum,@Consignor,@Stocked,@BKP,@Gambar,@Harga_GS,@Point_Enabled,@Harga_DO)"
            ElseIf btnSimpan.Text = "Update" Then
                ' The update targets Kode_Awal, the code the record was loaded or saved under,
                ' with single quotes doubled, so the row is found even when Kode itself is being
                ' changed.
                strSQLInsertBarang = "UPDATE Barang SET Kode=@Kode,Nama=@Nama,Jenis=@Jenis,Satuan=@Satuan,Satuan_G=@Satuan_G,HPP=@HPP,Harga_G=@Harga_G,Harga=@Harga,Stock_A=@Stock_A,Disc=@Disc,Status=@Status, Stock_Minimum=@Stock_Minimum, Consignor=@Consignor,Stocked=@Stocked,BKP=@BKP,Gambar=@Gambar,Harga_GS=@Harga_GS,Point_Enabled=@Point_Enabled,Harga_DO=@Harga_DO WHERE Kode='" & Convert.ToString(Kode_Awal).Replace("'", "''") & "'"
            End If
            ' A duplicate new code stops the save before anything is written. Otherwise
            ' UPDATE_Transaksi runs before the item row itself is written.
            If txtKodeBaru.Text <> "" Then
                CEK_Kode_Baru()
                If Duplikat_Baru = False Then
                    UPDATE_Transaksi()
                Else
                    MsgBox("Kode Baru Sudah Ada. Mohon Masukan Kode Lain", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            ' HPP_Baru is read from the cost field so it can be compared with HPP_Lama once the
            ' item is saved.
            HPP_Baru = CDbl(txtHPP.Text)
            INSERT_Barang()
            UPDATE_Stock_Awal()
            SAVE_Stock_Max()
            UPSERT_BarangPoint()
            If My.Settings.Apotek Then
                UPSERT_BarangKeterangan()
            End If
            ' A cost that differs from the loaded one is logged in History_HPP with today's date
            ' and the fixed source label '000-UBAH LANGSUNG'.
            If HPP_Lama <> HPP_Baru Then
                Dim cmd As New SqlClient.SqlCommand
                With cmd
                    .CommandText = "INSERT INTO History_HPP VALUES(@Tanggal,'000-UBAH LANGSUNG',@Kode,@Nama,@HPP)"
                    .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
                    .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
                    .Parameters.AddWithValue("@Nama", txtNama.Text)
                    .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP.Text))
                    SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            End If
            ' When the form was opened from a purchase or stock-split form, the saved code is
            ' handed back, that form's lookup is run and this form closes.
            If Form_Status = "From Purchase" Then
                With Purchase
                    .txtKodeBarang.Text = txtKodeBrg.Text
                    .CEK_Barang()
                End With
                Me.Close()
            ElseIf Form_Status = "Pecah Stock" Then
                With Pecah_Stock
                    .txtKodeBrg2.Text = txtKodeBrg.Text
                    .CEK_Barang2()
                End With
                Me.Close()
            Else
                ' Stock processing is optional and defaults to No; Yes runs Process_Stock(False)
                ' in the Progress form under a wait cursor.
                GlobalVariable.Msg = MsgBox("Sukses. Proses Stock Sekarang? Tekan No Untuk Proses Nanti.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2)
                If GlobalVariable.Msg = MsgBoxResult.Yes Then
                    Cursor = Cursors.WaitCursor
                    With Progress
                        .MdiParent = MDI_Parent
                        .Show()
                        .Focus()
                        .Process_Stock(False)
                    End With
                    Cursor = Cursors.Default
                End If
                GlobalVariable.Msg = MsgBox("Kosongkan Data?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                If GlobalVariable.Msg = MsgBoxResult.Yes Then
                    btnBaru.PerformClick()
                Else
                    ' Keeping the data switches the form to Update mode: the code is locked,
                    ' Kode_Awal takes the saved code, and delete and change-code become available.
                    txtKodeBrg.Enabled = False
                    btnHapus.Enabled = True
                    btnSimpan.Text = "Update"
                    btnSimpan.Enabled = True
                    Kode_Awal = txtKodeBrg.Text
                    btnChange_Code.Visible = True
                End If
            End If
        Else
            MsgBox("Tidak Bisa Menyimpan. Data yang anda masukkan tidak lengkap. Mohon Periksa kembali.", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' The current code is stored in Kode_Awal before the new-code field appears, so a later update
    ''' still finds the original row.
    ''' </summary>
    Private Sub btnChange_Code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_Code.Click
        Kode_Awal = txtKodeBrg.Text
        lblKodeBaru.Visible = True
        txtKodeBaru.Visible = True
        txtKodeBaru.Select()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

End Class
