' Handles the button, key and text events of the item master form: deleting, creating and looking
' up items, opening helper forms, and keeping cost, price and margin fields in step with each
' other. The shared string fields Source and Source2 record which field the user last focused, and
' every TextChanged handler checks them before recalculating. Only the field being typed in drives
' its partner, so a program-set value does not bounce back. The text of btnSimpan serves as a mode
' flag: "Simpan" marks new-entry mode.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection.MethodBase
Partial Public Class Barang
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub btnHapus_Click(sender As Object, e As EventArgs) Handles btnHapus.Click
        ' Setting Source2 to the literal "Nothing" matches none of the values the price and margin
        ' handlers test for, so fields cleared during delete and reset trigger no margin
        ' recalculation.
        Source2 = "Nothing"
        ' These five checks must run before the If below, which reads the Relation counters right
        ' after them; the item is removed only when every counter is zero.
        CEK_Jual()
        Cek_Beli()
        CEK_Retur_Jual()
        CEK_Retur_Beli()
        CEK_Penyesuaian_Stock()
        If RelationJual = 0 And RelationBeli = 0 And RelationPenyesuaianStok = 0 And RelationReturBeli = 0 And RelationReturJual = 0 Then
            ' All item tables are cleared for this code (opening stock, CSP, max stock, points,
            ' unit weight, multi-price and notes), and then the form is reset and reloaded.
            DELETE_Barang()
            DELETE_Stock_Awal()
            DELETE_CSP()
            DELETE_Stock_Max()
            DELETE_Barang_Point()
            DELETE_Berat_Satuan()
            DELETE_Barang_Multi_Harga()
            DELETE_Barang_Keterangan()
            RESET()
            FIRST_LOAD()
        Else
            ' Any non-zero relation blocks the delete entirely; the message asks the user to
            ' untick the Active status instead.
            MsgBox("Data Tidak Dapat Dihapus. Barang dengan Kode " & txtKodeBrg.Text & " " & txtNama.Text & ". Masih terkait Dengan Transaksi Lain. Untuk menonaktifkan Barang ini, Mohon Hilangkan Tanda Centang pada Status Aktif", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub btnHPP_Click(sender As Object, e As EventArgs) Handles btnHPP.Click

        ' The form is shown first, then given the item code, and only then runs its item and stock
        ' checks.
        With LR_By_HPP
            .MdiParent = MDI_Parent
            .Status_LR_HPP = "Input Barang"
            .Show()
            .txtKodeBarang.Text = txtKodeBrg.Text
            .CEK_Barang()
            .CEK_Stock()
        End With
    End Sub

    Private Sub btnBarcode_MouseClick(sender As Object, e As MouseEventArgs) Handles btnBarcode.MouseClick
        ' The context menu opens at the click point, relative to the button.
        ContextMenuBarcode.Show(btnBarcode, e.Location)
    End Sub


    Private Sub KeyPressed(sender As Object, e As KeyPressEventArgs) Handles txtMinimum.KeyPress, txtMax.KeyPress, txtStock_A.KeyPress, txtHPP.KeyPress, txtHarga.KeyPress, txtDisc.KeyPress, txtHarga_GS.KeyPress, txtHarga_G.KeyPress, txtHarga_DO.KeyPress, txtMarginH.KeyPress, txtMarginHGS.KeyPress, txtMarginHDO.KeyPress
        ' All listed numeric inputs share one key filter, so changing Numeric_KeyPress changes
        ' input rules for every one of them.
        Numeric_KeyPress(sender, e)
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        ' The search form is told the current location from settings and the "Barang" status
        ' before it is shown.
        With Find_Barang
            .Lokasi = My.Settings.Location
            .Status = "Barang"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnRemoveDuplicate_Click(sender As Object, e As EventArgs) Handles btnRemoveDuplicate.Click
        ' The cleanup runs only on a Yes answer; the two-step process below can be slow on large
        ' tables.
        Msg = MsgBox("Proses Ini Akan Membutuhkan Sedikit Waktu. Anda Yakin Akan Menjalankan Perintah Ini?", MsgBoxStyle.YesNo)
        If Msg = MsgBoxResult.Yes Then
            Dim cmd As New SqlCommand
            Dim Jumlah As Integer
            With cmd
                Try
                    ' Barang_Duplicate is emptied and refilled with each Kode that appears more
                    ' than once in Barang, paired with its row count in the second column.
                    Application.DoEvents() : .CommandText = "DELETE FROM Barang_Duplicate" : ExecuteNonQuerySafe(cmd, GetCurrentMethod().Name, True, True) : .CommandText = "INSERT INTO Barang_Duplicate SELECT Kode,Count(*) FROM Barang GROUP BY Kode HAVING Count(*) > 1" : ExecuteNonQuerySafe(cmd, GetCurrentMethod().Name, True, True)
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            End With

            Try
                ' The loop reads column 0 as the code and column 1 as the count, matching the
                ' INSERT ... SELECT Kode, Count(*) above.
                DTCreate("SELECT * From Barang_Duplicate", dtDuplicate)
                Jumlah = 0
                For Each row As DataRow In dtDuplicate.Rows
                    Application.DoEvents()
                    With cmd
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Kode", row(0))
                        ' Each row with the code is copied into Barang_Deleted before the DELETE,
                        ' which removes every row sharing that Kode from Barang. Example: a code
                        ' with 3 rows moves all 3 rows and adds 3 to Jumlah.
                        .CommandText = "INSERT INTO Barang_Deleted SELECT * FROM Barang WHERE Kode=@Kode" : ExecuteNonQuerySafe(cmd, GetCurrentMethod().Name, True, True)
                        .CommandText = "DELETE FROM Barang Where Kode=@Kode" : ExecuteNonQuerySafe(cmd, GetCurrentMethod().Name, True, True)
                        Jumlah += row(1)
                    End With
                Next
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            ' The message reports Jumlah, the sum of the counts, which is the number of rows moved
            ' to Barang_Deleted.
            MsgBox("Sukses Membersihkan " & Jumlah & " Entri Duplikat", MsgBoxStyle.Information)
        End If

    End Sub


    Private Sub cboLocation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLocation.SelectedIndexChanged
        ' The opening stock is reloaded for the newly chosen location, and the cursor goes to the
        ' stock box so it can be edited at once.
        CEK_Stock_Awal()
        txtStock_A.Select()
    End Sub

    Private Sub btnUpdateStock_Click(sender As Object, e As EventArgs) Handles btnUpdateStock.Click
        UPDATE_Stock_Awal()
    End Sub

    Private Sub btnBaru_Click(sender As Object, e As EventArgs) Handles btnBaru.Click
        ' Source2 is cleared to the "Nothing" literal before the reset so the field changes do not
        ' recalculate margins. The form then returns to new-entry mode, with the save button
        ' disabled until input enables it.
        Source2 = "Nothing"
        FIRST_LOAD()
        txtKodeBrg.Enabled = True
        RESET()
        btnSimpan.Text = "Simpan"
        btnSimpan.Enabled = False
    End Sub

    Private Sub CariToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' This menu item simply forwards to the search button's handler.
        btnCari.PerformClick()
    End Sub

    Private Sub btnDeleted_Click(sender As Object, e As EventArgs) Handles btnDeleted.Click
        With Barang_Deleted
            ' The deleted-items form opens only in new-entry mode; while an existing item is
            ' loaded, the button text differs from "Simpan".
            If btnSimpan.Text <> "Simpan" Then
                MsgBox("Silahkan Klik Data Baru Terlebih Dahulu", MsgBoxStyle.Exclamation) : Exit Sub
            End If
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub


    Private Sub chkStocked_CheckedChanged(sender As Object, e As EventArgs) Handles chkStocked.CheckedChanged
        ' An item whose type equals the service type in settings (My.Settings.Jasa) cannot be
        ' stock-tracked, so ticking the box is undone at once.
        If chkStocked.Checked = True And cboJenis.SelectedValue = My.Settings.Jasa Then
            chkStocked.Checked = False
        End If
    End Sub

    Private Sub txtStock_A_KeyDown(sender As Object, e As KeyEventArgs) Handles txtStock_A.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub AmbilGambarBtn_Click(sender As Object, e As EventArgs) Handles AmbilGambarBtn.Click
        ' Only jpg, jpeg, bmp and png files are offered. RestoreDirectory puts the working folder
        ' back after the dialog closes.
        OFDAmbil_Gambar.Filter = "Image File (*.jpg;*.jpeg;*.bmp;*.png)|*.jpg;*.jpeg;*.bmp;*.png"
        OFDAmbil_Gambar.RestoreDirectory = True
        If OFDAmbil_Gambar.ShowDialog() <> DialogResult.OK Then Exit Sub
        PicGambar.SizeMode = PictureBoxSizeMode.StretchImage
        ' The image is shown from its file path, and the label keeps that path so it can be saved
        ' with the item.
        PicGambar.ImageLocation = OFDAmbil_Gambar.FileName
        LblLokasiGambar.Text = OFDAmbil_Gambar.FileName
    End Sub

    Private Sub HapusGambarBtn_Click(sender As Object, e As EventArgs) Handles HapusGambarBtn.Click
        ' Removing the picture points both the label and the picture box at the default image in
        ' the Gambar folder under the startup path.
        LblLokasiGambar.Text = Application.StartupPath & "\Gambar\Gambar.png"
        PicGambar.ImageLocation = LblLokasiGambar.Text
    End Sub

    Private Sub btnJenis_Click(sender As Object, e As EventArgs) Handles btnJenis.Click

        With Jenis
            .Status = "Input Jenis"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtHPP_TextChanged(sender As Object, e As EventArgs) Handles txtHPP.TextChanged
        ' Source = "HPP Incl" means the user is typing in the tax-inclusive box, whose handler is
        ' writing this field, so recalculating here would loop back.
        If Source = "HPP Incl" Then Exit Sub
        'Exclude PPN
        If txtHPP.Text = "" Then txtHPPIncl.Text = "" : Exit Sub

        Dim HPPIncl As Double
        ' Tax is added only when the item is taxable (chkBKP) and tax is enabled in settings;
        ' otherwise the inclusive cost equals the cost. Example: with a PPN_Val of 1.1, a cost of
        ' 1000 becomes 1,100.00.
        If chkBKP.Checked = True And My.Settings.PPN = True Then
            HPPIncl = CDbl(txtHPP.Text) * PPN_Val
        Else
            HPPIncl = CDbl(txtHPP.Text)
        End If
        txtHPPIncl.Text = Format(CDec(HPPIncl), "###,##0.#0")
    End Sub

    Private Sub txtHPPIncl_TextChanged(sender As Object, e As EventArgs) Handles txtHPPIncl.TextChanged
        ' This is the reverse of txtHPP_TextChanged. It divides by PPN_Val under the same two
        ' conditions, and the Source guard keeps the pair from feeding each other.
        If Source = "HPP" Then Exit Sub

        If txtHPPIncl.Text = "" Then txtHPP.Text = "" : Exit Sub

        Dim HPP As Double
        If chkBKP.Checked = True And My.Settings.PPN = True Then
            HPP = CDbl(txtHPPIncl.Text) / PPN_Val
        Else
            HPP = CDbl(txtHPPIncl.Text)
        End If
        txtHPP.Text = Format(CDec(HPP), "###,##0.#0")

    End Sub

    Private Sub txtHPP_GotFocus(sender As Object, e As EventArgs) Handles txtHPP.GotFocus
        ' The focus events set Source, which decides which of the two cost boxes drives the other.
        Source = "HPP"
    End Sub

    Private Sub txtHPPIncl_GotFocus(sender As Object, e As EventArgs) Handles txtHPPIncl.GotFocus
        Source = "HPP Incl"
    End Sub



    Private Sub btnImport_MouseClick(sender As Object, e As MouseEventArgs) Handles btnImport.MouseClick
        ContextMenuImport.Show(btnImport, e.Location)
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Export()
    End Sub


    Private Sub ImportFromExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportFromExcelToolStripMenuItem.Click
        With Dialog_Import
            .Methode = "Excel"
            .ShowDialog()
        End With
    End Sub

    Private Sub ImportFromCSVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportFromCSVToolStripMenuItem.Click
        With Dialog_Import
            .Methode = "CSV"
            .ShowDialog()
        End With
    End Sub

    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub


    Private Sub txtHarga_GotFocus(sender As Object, e As EventArgs) Handles txtHarga.GotFocus
        ' Focus on a price or margin box sets Source2 to that box's name, so only that box's
        ' TextChanged recalculates its partner.
        Source2 = "Harga"
    End Sub

    Private Sub txtHarga_TextChanged(sender As Object, e As EventArgs) Handles txtHarga.TextChanged
        ' The value "Cek" lets every price box recompute its margin at once, whatever box has
        ' focus.
        If Source2 = "Harga" Or Source2 = "Cek" Then
            ' A blank or non-positive cost forces the margin to 0 and stops, so the division by
            ' HPPIncl below is never reached with that cost.
            If txtHPP.Text = "" OrElse CDbl(txtHPP.Text) <= 0 Then txtMarginH.Text = 0 : Exit Sub
            If txtHarga.Text = "" Then Exit Sub
            Dim HPPIncl As Double = txtHPPIncl.Text
            Dim Harga As Double = txtHarga.Text
            ' The margin is a percentage of the tax-inclusive cost. Example: HPPIncl 1000 and
            ' Harga 1250 give ((1250-1000)/1000)*100 = 25, shown as 25.00.
            txtMarginH.Text = ((Harga - HPPIncl) / HPPIncl) * 100
            txtMarginH.Text = Format(CDec(txtMarginH.Text), "###,##0.#0")
            ' Without multi-pricing, the three other price tiers mirror this price. Their own
            ' margins are recomputed only when Source2 is "Cek", because Source2 is "Harga" here.
            If Not MultiHarga Then
                txtHarga_G.Text = txtHarga.Text
                txtHarga_GS.Text = txtHarga.Text
                txtHarga_DO.Text = txtHarga.Text
            End If
        End If
    End Sub


    Private Sub txtMarginH_GotFocus(sender As Object, e As EventArgs) Handles txtMarginH.GotFocus
        Source2 = "MarginH"
    End Sub

    Private Sub txtMarginH_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMarginH.KeyDown
        ' Enter moves along the margin chain (MarginH, then MarginHG, then MarginHGS) only when
        ' the box is not empty; Left goes back to its price box.
        If e.KeyCode = Keys.Enter And txtMarginH.Text <> "" Then txtMarginHG.Select() : Exit Sub
        If e.KeyCode = Keys.Left Then txtHarga.Select()
    End Sub

    Private Sub txtMarginH_TextChanged(sender As Object, e As EventArgs) Handles txtMarginH.TextChanged
        If Source2 <> "MarginH" Then Exit Sub
        If txtHPP.Text = "" OrElse CDbl(txtHPP.Text) <= 0 Then Exit Sub
        ' Clearing the margin sets the price to 0 instead of recalculating.
        If txtMarginH.Text = "" Then txtHarga.Text = 0 : Exit Sub
        Dim HPPIncl As Double = txtHPPIncl.Text
        Dim MarginH As Double = txtMarginH.Text
        ' This is the inverse of the margin formula, rounded to a whole number by the "###,##0"
        ' format. Example: HPPIncl 1000 and a 20 margin give 1000 + 200 = 1,200.
        txtHarga.Text = HPPIncl + ((MarginH / 100) * HPPIncl)
        txtHarga.Text = Format(CDec(txtHarga.Text), "###,##0")
    End Sub

    Private Sub txtHarga_G_GotFocus(sender As Object, e As EventArgs) Handles txtHarga_G.GotFocus
        Source2 = "Harga_G"
    End Sub

    Private Sub txtHarga_G_TextChanged(sender As Object, e As EventArgs) Handles txtHarga_G.TextChanged
        If Source2 = "Harga_G" Or Source2 = "Cek" Then
            ' This tier follows the same guard and percentage formula as txtHarga_TextChanged,
            ' writing to txtMarginHG.
            If txtHPP.Text = "" OrElse CDbl(txtHPP.Text) <= 0 Then txtMarginHG.Text = 0 : Exit Sub
            If txtHarga_G.Text = "" Then Exit Sub
            Dim HPPIncl As Double = txtHPPIncl.Text
            Dim Harga_G As Double = txtHarga_G.Text
            txtMarginHG.Text = ((Harga_G - HPPIncl) / HPPIncl) * 100
            txtMarginHG.Text = Format(CDec(txtMarginHG.Text), "###,##0.#0")
        End If
    End Sub

    Private Sub txtMarginHG_GotFocus(sender As Object, e As EventArgs) Handles txtMarginHG.GotFocus
        Source2 = "MarginHG"
    End Sub

    Private Sub txtMarginHG_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMarginHG.KeyDown
        If e.KeyCode = Keys.Enter And txtMarginHG.Text <> "" Then txtMarginHGS.Select() : Exit Sub
        If e.KeyCode = Keys.Left Then txtHarga_G.Select()
    End Sub

    Private Sub txtMarginHG_TextChanged(sender As Object, e As EventArgs) Handles txtMarginHG.TextChanged
        If Source2 <> "MarginHG" Then Exit Sub
        If txtHPP.Text = "" OrElse CDbl(txtHPP.Text) <= 0 Then Exit Sub
        If txtMarginHG.Text = "" Then txtHarga_G.Text = 0 : Exit Sub
        Dim HPPIncl As Double = txtHPPIncl.Text
        Dim MarginHG As Double = txtMarginHG.Text
        ' This uses the same markup formula as txtMarginH_TextChanged, applied to the Harga_G
        ' tier.
        txtHarga_G.Text = HPPIncl + ((MarginHG / 100) * HPPIncl)
        txtHarga_G.Text = Format(CDec(txtHarga_G.Text), "###,##0")
    End Sub

    Private Sub txtHarga_GS_GotFocus(sender As Object, e As EventArgs) Handles txtHarga_GS.GotFocus
        Source2 = "Harga_GS"
    End Sub

    Private Sub txtHarga_GS_TextChanged(sender As Object, e As EventArgs) Handles txtHarga_GS.TextChanged
        If Source2 = "Harga_GS" Or Source2 = "Cek" Then
            ' This tier follows the same guard and formula, writing to txtMarginHGS.
            If txtHPP.Text = "" OrElse CDbl(txtHPP.Text) <= 0 Then txtMarginHGS.Text = 0 : Exit Sub
            If txtHarga_GS.Text = "" Then Exit Sub
            Dim HPPIncl As Double = txtHPPIncl.Text
            Dim Harga_GS As Double = txtHarga_GS.Text
            txtMarginHGS.Text = ((Harga_GS - HPPIncl) / HPPIncl) * 100
            txtMarginHGS.Text = Format(CDec(txtMarginHGS.Text), "###,##0.#0")
        End If
    End Sub

    Private Sub txtMarginHGS_GotFocus(sender As Object, e As EventArgs) Handles txtMarginHGS.GotFocus
        Source2 = "MarginHGS"
    End Sub

    Private Sub txtMarginHGS_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMarginHGS.KeyDown
        If e.KeyCode = Keys.Enter And txtMarginHGS.Text <> "" Then
            ' Before the cursor moves to the discount box, an empty discount is filled with 0 so
            ' that box never holds blank text.
            If txtDisc.Text = "" Then txtDisc.Text = 0
            txtDisc.Select() : Exit Sub
        End If
        If e.KeyCode = Keys.Left Then txtHarga_GS.Select()
    End Sub

    Private Sub txtMarginHGS_TextChanged(sender As Object, e As EventArgs) Handles txtMarginHGS.TextChanged
        If Source2 <> "MarginHGS" Then Exit Sub
        If txtHPP.Text = "" OrElse CDbl(txtHPP.Text) <= 0 Then Exit Sub
        If txtMarginHGS.Text = "" Then txtHarga_GS.Text = 0 : Exit Sub
        Dim HPPIncl As Double = txtHPPIncl.Text
        Dim MarginHGS As Double = txtMarginHGS.Text
        ' This is the markup formula for the Harga_GS tier, rounded to whole units.
        txtHarga_GS.Text = HPPIncl + ((MarginHGS / 100) * HPPIncl)
        txtHarga_GS.Text = Format(CDec(txtHarga_GS.Text), "###,##0")
    End Sub

    Private Sub txtHarga_DO_GotFocus(sender As Object, e As EventArgs) Handles txtHarga_DO.GotFocus
        Source2 = "Harga_DO"
    End Sub

    Private Sub txtHarga_DO_TextChanged(sender As Object, e As EventArgs) Handles txtHarga_DO.TextChanged
        If Source2 = "Harga_DO" Or Source2 = "Cek" Then
            ' This tier follows the same guard and formula, writing to txtMarginHDO.
            If txtHPP.Text = "" OrElse CDbl(txtHPP.Text) <= 0 Then txtMarginHDO.Text = 0 : Exit Sub
            If txtHarga_DO.Text = "" Then Exit Sub
            Dim HPPIncl As Double = txtHPPIncl.Text
            Dim Harga_DO As Double = txtHarga_DO.Text
            txtMarginHDO.Text = ((Harga_DO - HPPIncl) / HPPIncl) * 100
            txtMarginHDO.Text = Format(CDec(txtMarginHDO.Text), "###,##0.#0")
        End If
    End Sub

    Private Sub txtMarginHDO_GotFocus(sender As Object, e As EventArgs) Handles txtMarginHDO.GotFocus
        Source2 = "MarginHDO"
    End Sub

    Private Sub txtMarginHDO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMarginHDO.KeyDown
        If e.KeyCode = Keys.Enter And txtMarginHDO.Text <> "" Then
            ' This is the same Enter handling as txtMarginHGS: a blank discount defaults to 0
            ' before focus moves there.
            If txtDisc.Text = "" Then txtDisc.Text = 0
            txtDisc.Select() : Exit Sub
        End If
        If e.KeyCode = Keys.Left Then txtHarga_DO.Select()
    End Sub

    Private Sub txtMarginHDO_TextChanged(sender As Object, e As EventArgs) Handles txtMarginHDO.TextChanged
        If Source2 <> "MarginHDO" Then Exit Sub
        If txtHPP.Text = "" OrElse CDbl(txtHPP.Text) <= 0 Then Exit Sub
        If txtMarginHDO.Text = "" Then txtHarga_DO.Text = 0 : Exit Sub
        Dim HPPIncl As Double = txtHPPIncl.Text
        Dim MarginHDO As Double = txtMarginHDO.Text
        ' This is the markup formula for the Harga_DO tier, rounded to whole units.
        txtHarga_DO.Text = HPPIncl + ((MarginHDO / 100) * HPPIncl)
        txtHarga_DO.Text = Format(CDec(txtHarga_DO.Text), "###,##0")
    End Sub

    Private Sub btnTag_Click(sender As Object, e As EventArgs) Handles btnTag.Click
        ' The tag form receives the item code as its barcode before it is shown.
        With Barcode_Tag
            .MdiParent = MDI_Parent
            .BarcodeStatus = "Tag"
            .Barcode = txtKodeBrg.Text
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DataBaruToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' This menu item forwards to the new-entry button's handler.
        btnBaru.PerformClick()
    End Sub

    Private Sub cboJenis_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboJenis.SelectionChangeCommitted
        Try
            ' Choosing the service type clears stock tracking, and any other type turns it on.
            ' This overrides whatever the user had ticked.
            If cboJenis.SelectedValue = My.Settings.Jasa Then
                chkStocked.Checked = False
            Else
                chkStocked.Checked = True
            End If
            ' A barcode is generated only when no item code has been entered yet, so an existing
            ' code is never replaced.
            If txtKodeBrg.Text = "" Then GET_BARCODE()
            cboJenis.Text = cboJenis.SelectedValue
            txtKodeBrg.Select()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub btnBeratSatuan_Click(sender As Object, e As EventArgs) Handles btnBeratSatuan.Click
        ' The unit-weight form receives the current item code before it opens as an MDI child.
        With Barang_Berat_Satuan
            .txtKodeBrg.Text = txtKodeBrg.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

End Class
