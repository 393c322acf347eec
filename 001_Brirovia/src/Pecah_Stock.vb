' Records a stock split: a quantity of one item at a location is taken out and a quantity of a
' second item is put in, both under one NoTrx. The user picks a location, looks up the source item
' (CEK_Barang), and enters its quantity, which sets txtSubHPP1 to quantity times HPP. The user
' then looks up the target item (CEK_Barang2), which proposes txtQty2 from that value. Enter on
' txtQty2 runs Hitung_HPP2, which can rewrite the target's HPP and enables saving. btnSimpan_Click
' writes two PecahStock rows through INSERT and INSERT2, which report failure to it through the
' shared Simpan_Gagal flag.
Imports System.Data.SqlClient
Imports Brirovia.GlobalVariable
Public Class Pecah_Stock
    Public Jenis_Penggunaan_BB As String
    Dim Status_Trx As String
    Dim Total, TotalDisc, Subtotal, SubDiscount, Bayar, Sisa As Double
    Public strIDx As String
    Dim DGX_DEL As String
    ''' <summary>
    ''' Simpan_Gagal is reset by btnSimpan_Click before each save and set to True only in the Catch
    ''' of INSERT or INSERT2.
    ''' </summary>
    Dim Lunas, StatusLokasi, Status_Stock, Simpan_Gagal As Boolean
    ''' <summary>
    ''' Stock_Old and Stock_Old2 hold the Lokasi_Stock Stock of the source and target item, read by
    ''' CEK_Barang and CEK_Barang2 for display.
    ''' </summary>
    Dim Stock_Old, Stock_New As Double
    Dim Stock_Old2, Stock_New2 As Double

    Sub FIRST_LOAD()
        ' A fresh NoTrx is requested on every reset, so after a save or a cancel the next split
        ' gets a new number.
        txtNoTrx.Text = GET_NEW_NUM("NoTrx", "PecahStock", 12, "S", "yy", "", "")
        ' Saving stays disabled until Hitung_HPP2 runs, so a split cannot be saved before the
        ' target quantity is confirmed with Enter.
        mnuSimpan.Enabled = False
        btnSimpan.Enabled = False
        mnuSimpan.Enabled = False
        btnSimpan.Text = "Simpan"
        btnClose.Enabled = True

        dtTanggal.Value = Date.Today
        ' With MultiLocation the user starts at the location box; otherwise the location comes
        ' from settings and the combo is disabled in Load.
        If My.Settings.MultiLocation Then
            cboLocation.Select()
        Else
            txtKodeBrg.Select()
        End If
    End Sub
    ''' <summary>
    ''' Looks up the source item by code and location; a hit fills name, unit, HPP and stock and
    ''' proposes quantity 1, so HPP 12,000 gives txtSubHPP1 12000.
    ''' </summary>
    Sub CEK_Barang()
        Dim CmdCek As New SqlClient.SqlCommand
        With CmdCek
            .CommandText = "Select * From Lokasi_Stock WHERE Kode=@Kode AND Lokasi=@Lokasi"
            .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(CmdCek)
            If Reader.Read Then
                txtNamaBrg.Text = Reader("Nama")
                txtSatuan.Text = Reader("Satuan")
                ' The format gives group separators and two decimals, and the later CDbl calls
                ' read this text back as a number.
                txtHPP1.Text = Format(CDec(Reader("HPP")), "###,##0.#0")
                ' Setting the quantity also fires txtQty_TextChanged, which computes txtSubHPP1
                ' from the HPP just written above.
                txtQty.Text = 1
                txtSubHPP1.Text = CDbl(txtHPP1.Text) * CDbl(txtQty.Text)
                Stock_Old = Reader("Stock")
                txtStock.Text = Format(CDec(Stock_Old), "###,##0.#0")
                txtQty.Focus()
            Else
                ' On a miss the code is selected so the user can retype it; nothing else on the
                ' form changes.
                Msg = MsgBox("Barang dengan kode " + txtKodeBrg.Text + " Tidak ditemukan. Masukkan kembali kode Barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                txtKodeBrg.SelectAll()
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the target item at the same location and proposes the target quantity that carries
    ''' the source's total value.
    ''' </summary>
    Sub CEK_Barang2()
        Dim CmdCek As New SqlClient.SqlCommand
        With CmdCek
            .CommandText = "Select * From Lokasi_Stock WHERE Kode=@Kode AND Lokasi=@Lokasi"
            .Parameters.AddWithValue("@Kode", txtKodeBrg2.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(CmdCek)
            If Reader.Read Then
                txtNamaBrg2.Text = Reader("Nama")
                txtSatuan2.Text = Reader("Satuan")

                txtHPP2.Text = Format(CDec(Reader("HPP")), "###,##0.#0")
                ' A zero HPP on either side leaves the quantity blank instead of dividing by zero;
                ' the user must then type it.
                If Convert.ToDecimal(txtHPP2.Text) = 0 Then
                    txtQty2.Text = ""
                ElseIf Convert.ToDecimal(txtHPP1.Text) = 0 Then
                    txtQty2.Text = ""
                Else
                    Try
                        ' Example: txtSubHPP1 120000 and target HPP 1,000 give 120. Math.Round
                        ' rounds halves to even by default, so 2.5 becomes 2.
                        txtQty2.Text = Math.Round(CDbl(txtSubHPP1.Text) / CDbl(txtHPP2.Text))
                    Catch ex As Exception
                        txtQty2.Text = 0
                    End Try
                End If
                ' A blank quantity makes CDbl throw, so the target subtotal falls back to 0.
                Try
                    txtSubHPP2.Text = CDbl(txtQty2.Text) * CDbl(txtHPP2.Text)
                Catch ex As Exception
                    txtSubHPP2.Text = 0
                End Try
                Stock_Old2 = Reader("Stock")
                txtStock2.Text = Format(CDec(Stock_Old2), "###,##0.#0")
                txtQty2.Focus()

            Else
                ' Answering Yes opens the item form through btnNew to create the missing target
                ' item; No selects the code for retyping.
                Msg = MsgBox("Barang dengan kode " + txtKodeBrg2.Text + " Tidak ditemukan. Tambah Barang Baru?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                If Msg = MsgBoxResult.Yes Then
                    btnNew.PerformClick()
                Else
                    txtKodeBrg2.SelectAll()
                End If
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Clears codes, names, quantities and units but keeps the HPP fields; CLEAR_ALL_TEXT also
    ''' clears those.
    ''' </summary>
    Sub CLEAR_TEXT()
        txtKodeBrg.Text = ""
        txtNamaBrg.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtKodeBrg2.Text = ""
        txtNamaBrg2.Text = ""
        txtQty2.Text = ""
        txtSatuan2.Text = ""
        txtKodeBrg.Focus()
    End Sub
    ''' <summary>
    ''' Writes the source row. VALUES has no column list, so the values go to the PecahStock columns
    ''' in table order: NoTrx, Tanggal, code, Jumlah, Lokasi, User_ID.
    ''' </summary>
    Sub INSERT()
        Dim CmdInsert As New SqlClient.SqlCommand
        With CmdInsert
            .CommandText = "INSERT INTO PecahStock VALUES (@NoTrx,@Tanggal,@KodeBrg,@Jumlah,@Lokasi,@User_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            ' The source quantity is stored negated, so 10 taken out is saved as -10.
            .Parameters.AddWithValue("@Jumlah", -Convert.ToDecimal(txtQty.Text))
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
        End With
        Try
            ' Run directly: ExecuteNonQuerySafe reports a failure itself and never throws, so the
            ' Catch below would not see it.
            CmdInsert.Connection = GlobalVariable.CONN.Open
            CmdInsert.ExecuteNonQuery()
        Catch ex As Exception
            ' The save handler reads this flag to skip INSERT2 or to roll back the source row.
            Simpan_Gagal = True
            HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            ' The shared connection is closed after each insert, so each row runs on its own open
            ' and close.
            GlobalVariable.CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the target row under the same NoTrx as INSERT, with a positive Jumlah, so the two
    ''' rows of one split share that number.
    ''' </summary>
    Sub INSERT2()
        Dim CmdInsert As New SqlClient.SqlCommand
        With CmdInsert
            .CommandText = "INSERT INTO PecahStock VALUES (@NoTrx,@Tanggal,@KodeBrg,@Jumlah,@Lokasi,@User_ID)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg2.Text)
            .Parameters.AddWithValue("@Jumlah", Convert.ToDecimal(txtQty2.Text))
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
        End With
        Try
            CmdInsert.Connection = GlobalVariable.CONN.Open
            CmdInsert.ExecuteNonQuery()
        Catch ex As Exception
            Simpan_Gagal = True
            HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            GlobalVariable.CONN.Close()
        End Try
    End Sub
    Sub CLEAR_ALL_TEXT()
        txtKodeBrg.Text = ""
        txtNamaBrg.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtKodeBrg2.Text = ""
        txtNamaBrg2.Text = ""
        txtQty2.Text = ""
        txtSatuan2.Text = ""
        txtHPP1.Text = ""
        txtSubHPP1.Text = ""
        txtHPP2.Text = ""
        txtSubHPP2.Text = ""
    End Sub

    ''' <summary>
    ''' Sets the target item's HPP in Barang so its total matches the source total: txtSubHPP1
    ''' 120000 over quantity 100 gives 1,200.
    ''' </summary>
    Sub UPDATE_HPP()
        Dim CmdUpdate As New SqlClient.SqlCommand
        With CmdUpdate
            .Parameters.AddWithValue("@HPP", Convert.ToDecimal(CDbl(txtSubHPP1.Text) / CDbl(txtQty2.Text)))
            .Parameters.AddWithValue("@Kode", txtKodeBrg2.Text)
            .CommandText = "UPDATE Barang SET HPP=@HPP WHERE Kode=@Kode"
        End With
        Try
            ' The current method name, UPDATE_HPP, is passed along with the command.
            SQL_Safe.ExecuteNonQuerySafe(CmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch Ex As Exception
            HandleError(Ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Sums Stock for the target code over all rows of Stock; Status_Stock is True only when a row
    ''' comes back with a non-zero sum, and any exception leaves it False.
    ''' </summary>
    Sub CEK_Stock()
        Try
            cmdStock = New SqlClient.SqlCommand
            With cmdStock
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg2.Text)
                .CommandText = "SELECT Sum(Stock) FROM Stock WHERE Kode=@KodeBrg"
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(cmdStock)
            If Reader.Read Then
                If Reader.GetValue(0) <> 0 Then
                    Status_Stock = True
                Else
                    Status_Stock = False
                End If
            Else
                Status_Stock = False
            End If
        Catch ex As Exception
            Status_Stock = False
        End Try
    End Sub

    ''' <summary>
    ''' Enter with a code runs the lookup; Enter on an empty box or F5 opens the item search through
    ''' btnCari.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeBrg.Text <> "" Then
                CEK_Barang()
            Else
                btnCari.PerformClick()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub txtNamaBarang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBrg.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' The two searches differ only in Status: "Pecah Stock" for the source fields here,
            ' "Pecah Stock2" for the target fields.
            With Find_Barang
                .Lokasi = cboLocation.Text
                .MdiParent = MDI_Parent
                .Status = "Pecah Stock"
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub txtKodeBarang2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBrg2.KeyDown
        ' The check runs on every key before the key itself is tested, so while both code boxes
        ' are equal (both empty too), any key here shows the message.
        If txtKodeBrg.Text <> txtKodeBrg2.Text Then
            If e.KeyCode = Keys.Enter Then
                If txtKodeBrg2.Text <> "" Then
                    CEK_Barang2()
                Else
                    btnCari2.PerformClick()
                End If
            End If
            If e.KeyCode = Keys.F5 Then
                btnCari2.PerformClick()
            End If
        Else
            MsgBox("Kode Barang Yang Dipecah Tidak Boleh Sama", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub txtNamaBarang2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBrg2.KeyDown
        If txtKodeBrg.Text <> txtKodeBrg2.Text Then
            If e.KeyCode = Keys.F5 Then
                With Find_Barang
                    .Lokasi = cboLocation.Text
                    .MdiParent = MDI_Parent
                    .Status = "Pecah Stock2"
                    .Show()
                    .Focus()
                End With
            End If
        Else
            MsgBox("Kode Barang Yang Dipecah Tidak Boleh Sama", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' Only digits, the dot and backspace (8) get through; any other key is replaced by Chr(0)
        ' and dropped, so group separators cannot be typed.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtQty2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty2.KeyDown
        ' Val stops at the first non-numeric character, so a quantity of "0" or "0.0" does not
        ' reach Hitung_HPP2.
        If e.KeyCode = Keys.Enter And txtQty2.Text <> "" AndAlso Val(txtQty2.Text) <> 0 Then
            Hitung_HPP2()
        End If
    End Sub
    ''' <summary>
    ''' Compares the two totals as text. Example: 10 × 12,000 = 120000 against 100 × 1,000 = 100000
    ''' differ, so the prompt offers HPP 1200 for the target. Yes or No both enable saving; only Yes
    ''' writes Barang.HPP and puts the new HPP in txtHPP2.
    ''' </summary>
    Sub Hitung_HPP2()
        txtSubHPP2.Text = Math.Round(CDbl(txtQty2.Text) * CDbl(txtHPP2.Text))
        If txtSubHPP1.Text <> txtSubHPP2.Text Then
            Msg = MsgBox("Harga Pokok Pembelian " + txtQty.Text + " " + txtSatuan.Text + " " + txtNamaBrg.Text + ", Tidak Sama Dengan Harga Pokok Pembelian " + txtQty2.Text + " " + txtSatuan2.Text + " " + txtNamaBrg2.Text + ". Update HPP " + txtNamaBrg2.Text + " Menjadi " & (CDbl(txtSubHPP1.Text) / CDbl(txtQty2.Text)) & "?", MsgBoxStyle.YesNo)
            If Msg = MsgBoxResult.Yes Then
                UPDATE_HPP()
                mnuSimpan.Enabled = True
                btnSimpan.Enabled = True
                btnSimpan.Focus()
                txtHPP2.Text = Convert.ToDecimal(CDbl(txtSubHPP1.Text) / CDbl(txtQty2.Text))
            Else
                mnuSimpan.Enabled = True
                btnSimpan.Enabled = True
                btnSimpan.Focus()
            End If
        Else
            mnuSimpan.Enabled = True
            btnSimpan.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub
    Private Sub txtQty2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty2.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Enter recomputes the source total (0 if the text is blank) and moves focus on to the target
    ''' code.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                txtSubHPP1.Text = CDbl(txtQty.Text) * CDbl(txtHPP1.Text)
            Catch ex As Exception
                txtSubHPP1.Text = 0
            End Try

            txtKodeBrg2.Select()
        End If
    End Sub
    Private Sub Penggunaan_Stock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the form height to the parent's height less ribbon, status strip and a 30-pixel
        ' margin: a parent of 800 with 150 and 25 allows at most 595.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Style values 0 to 9 each pick a back colour; any other value keeps the designer colour.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(214, Byte), Integer))
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(226, Byte), Integer))
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If
        ' The theme name picks a background image; a name not listed keeps whatever image the form
        ' already has.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' The combo lists the Kode column of dtLokasi and starts on the location saved in
        ' settings.
        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        ' FIRST_LOAD runs before the combo is disabled, so its focus choice already follows
        ' MultiLocation.
        FIRST_LOAD()
        If Not My.Settings.MultiLocation Then
            cboLocation.Enabled = False
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub BatalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatalToolStripMenuItem.Click
        ' Only a Yes clears the form and fetches a new NoTrx; No leaves the entry untouched.
        Msg = MsgBox("Yakin Akan Membatalkan Pecah Stock Nomor " & txtNoTrx.Text & "..??", MsgBoxStyle.YesNo, "Konfirmasi")
        If Msg = MsgBoxResult.Yes Then
            CLEAR_ALL_TEXT()
            FIRST_LOAD()
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' When CekLock returns True for the transaction date, the handler returns before anything
        ' is written.
        If CekLock(dtTanggal.Value.Date) Then
            Exit Sub
        End If
        ' Both save controls are disabled while the rows are written, so a second click cannot
        ' start another save of the same NoTrx.
        mnuSimpan.Enabled = False
        btnSimpan.Enabled = False
        Simpan_Gagal = False
        ' The source row goes first, and the target row is written only when the source row
        ' succeeded.
        INSERT()
        If Not Simpan_Gagal Then
            INSERT2()
            ' A failed target row takes the source row of the same NoTrx out again, so no half of
            ' the split stays recorded.
            If Simpan_Gagal Then ParamExec("DELETE FROM PecahStock WHERE NoTrx=@NoTrx", "@NoTrx", txtNoTrx.Text)
        End If
        ' After a failure the controls are enabled again and the form keeps its NoTrx and values,
        ' so the user can retry.
        If Simpan_Gagal Then
            mnuSimpan.Enabled = True
            btnSimpan.Enabled = True
            Exit Sub
        End If

        ' Uploader_INS is reached only when both rows were written; the reset after it fetches the
        ' next NoTrx.
        Uploader_INS("PecahStock", "NoTrx", txtNoTrx.Text, "Insert", "", "")
        CLEAR_ALL_TEXT()
        FIRST_LOAD()

        MsgBox("Save Success", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Unlike the Batal menu, this reset asks no confirmation and also sets Jenis_Penggunaan_BB to
    ''' "New".
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CLEAR_ALL_TEXT()
        Jenis_Penggunaan_BB = "New"
        FIRST_LOAD()
    End Sub

    Private Sub btnHPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens LR_By_HPP in the MDI parent for the source item code with Status_LR_HPP
        ' "Purchase".
        With LR_By_HPP
            .MdiParent = MDI_Parent
            .Status_LR_HPP = "Purchase"
            .txtKodeBarang.Text = txtKodeBrg.Text
            .Show()
            .CEK_Stock()
            .CEK_Stock()
        End With
    End Sub

    Private Sub txtBayar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtJW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' The menu item does not save by itself; it enables the save button and moves focus there for
    ''' the user to press.
    ''' </summary>
    Private Sub Simpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSimpan.Click
        btnSimpan.Enabled = True
        btnSimpan.Focus()
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Find_Barang
            .Lokasi = cboLocation.Text
            .MdiParent = MDI_Parent
            .Status = "Pecah Stock"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub cboLocation_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' CEK_Lokasi reports its result through GlobalVariable.StatusLokasi, which is copied
            ' into this form's field before it is tested.
            CEK_Lokasi(cboLocation.Text)
            StatusLokasi = GlobalVariable.StatusLokasi
            If StatusLokasi Then
                txtKodeBrg.Select()
            Else
                MsgBox("Lokasi Tidak Tersedia", MsgBoxStyle.Critical)
            End If
        End If
    End Sub
    Private Sub btnCari2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari2.Click
        With Find_Barang
            .Lokasi = cboLocation.Text
            .MdiParent = MDI_Parent
            .Status = "Pecah Stock2"
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Every edit recomputes the source total: quantity 3 with HPP 12,000 gives 36000, and a blank
    ''' or unparsable quantity gives 0.
    ''' </summary>
    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        Try
            txtSubHPP1.Text = CDbl(txtQty.Text) * CDbl(txtHPP1.Text)
        Catch ex As Exception
            txtSubHPP1.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Opens the item form with Form_Status "Pecah Stock" and starts a new entry there through its
    ''' btnBaru button.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With Barang
            .Form_Status = "Pecah Stock"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .btnBaru.PerformClick()
        End With
    End Sub
End Class
