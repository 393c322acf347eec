Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Windows.Forms
Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub btnPoint_Click(sender As System.Object, e As System.EventArgs) Handles btnPoint.Click
        If txtPoint.Text = 0 Then
            MsgBox("Tidak Ada Point", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Saldo_Piutang > 0 Then
            MsgBox("Member Masih Memiliki Hutang. Penukaran Point Tidak Bisa Diproses", MsgBoxStyle.Information)
            Exit Sub
        End If

        Try

            Dim POINT As Double = txtPoint.Text
            Dim CMD_Pointttl As New SqlCommand
            With CMD_Pointttl
                .CommandText = "SELECT * FROM Barang_Point WHERE Harga_Point<=" & POINT & ""
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD_Pointttl)
            If Reader.Read = True Then
                With Point_Use
                    .txtKode.Text = txtKode_C.Text
                    .txtNama_C.Text = txtNama_C.Text
                    .Point = txtPoint.Text
                    .Jenis_Penggunaan_BB = "New"
                    .ShowDialog()
                    .Focus()
                End With
            Else
                MsgBox("Tidak Ada Hadiah Tersedia Dengan Jumlah Point Kurang Dari " & txtPoint.Text & "", MsgBoxStyle.Information)
                Exit Sub
            End If

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try


    End Sub

    Private Sub btnCariBarang_Click(sender As System.Object, e As System.EventArgs) Handles btnCariBarang.Click

    End Sub

    Private Sub lblCari_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        btnCariBarang.PerformClick()
    End Sub


    Private Sub lblCardPayment_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        mnuTukarPoint.PerformClick()
    End Sub


    Private Sub lblBayar_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        BayarToolStripMenuItem.PerformClick()
    End Sub

    Private Sub lblClose_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        btnClose.PerformClick()
    End Sub

    Private Sub PendingTransaksiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PendingTransaksiToolStripMenuItem.Click
        DEL_PendingDetail()
        DEL_PendingHead()
        INS_PendingHead()
        INS_PendingDetail()
        If Jenis_Sales = "New" Then INS_HEAD_OnPending()
        DEL_JualDetailTemp()
        INS_DGX()
        CLEAR_ALL_TEXT()
        FIRST_LOAD()
    End Sub

    Private Sub btnPending_Click(sender As System.Object, e As System.EventArgs) Handles btnPending.Click
        CariPendingToolStripMenuItem.PerformClick()
    End Sub

    Private Sub lblPending_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        PendingTransaksiToolStripMenuItem.PerformClick()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        btnCancel.PerformClick()
    End Sub

    Private Sub CariPendingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CariPendingToolStripMenuItem.Click
        If DGX.RowCount >= 1 Then
            MsgBox("Transaksi No " & txtNoFak.Text & " belum Tersimpan. Mohon Selesaikan Transaksi", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Application.DoEvents()
        CLEAR_ALL_TEXT()

        If Jenis_Sales = "New" Then
            DEL_JualDetailTemp()
            DELETE_JualHead()
            INS_DGX()
            FIRST_LOAD()

        Else
            DEL_JualDetailTemp()
            FIRST_LOAD()
            INS_DGX()
        End If
        CEK_DETAIL()
        If Status_Trx = "OK" Then
            DELL_ALL_JualDetailTemp()
            Sales_List_Pending.Sales_List_State = "From Sales"
            Sales_List_Pending.Show()
        Else
            DELETE_JualHead()

            Sales_List_Pending.Sales_List_State = "From Sales"
            Sales_List_Pending.Show()
        End If
        Sales_List_Pending.btnRefresh.PerformClick()
    End Sub

    Private Sub GoToGridToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GoToGridToolStripMenuItem.Click
        btnFindDokter.PerformClick()
    End Sub

    Private Sub CariMemberToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CariMemberToolStripMenuItem.Click
        OldTipeHarga = cboHarga.Text

        Customer_Member.ShowDialog()
    End Sub
    Private Sub AutoQtyOffToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AutoQtyOffToolStripMenuItem.Click
        chkQty.Checked = False
    End Sub
    Private Sub txtHarga_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtHarga.TextChanged
        If txtHarga.Text = "" Then Exit Sub
        If txtHarga.Text = "Infinity" Then Exit Sub
        If txtHPP.Text = "" Then Exit Sub
        If txtHarga.Text = "" Then Exit Sub
        If Val(txtHPP.Text) = 0 Then
        End If

    End Sub

    Private Sub ReprintToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReprintToolStripMenuItem.Click
        StripSalesList.PerformClick()
    End Sub

    Private Sub StripBarang_Click(sender As System.Object, e As System.EventArgs) Handles StripBarang.Click
        CariBarangToolStripMenuItem.PerformClick()

    End Sub
    Private Sub StripCariPending_Click(sender As System.Object, e As System.EventArgs) Handles StripCariPending.Click
        CariPendingToolStripMenuItem.PerformClick()

    End Sub
    Private Sub StripPending_Click(sender As System.Object, e As System.EventArgs) Handles StripPending.Click
        PendingTransaksiToolStripMenuItem.PerformClick()

    End Sub
    Private Sub StripCard_Click(sender As System.Object, e As System.EventArgs)
        mnuTukarPoint.PerformClick()

    End Sub
    Private Sub StripCash_Click(sender As System.Object, e As System.EventArgs) Handles StripCash.Click
        BayarToolStripMenuItem.PerformClick()

    End Sub
    Private Sub StripClose_Click(sender As System.Object, e As System.EventArgs) Handles StripClose.Click
        TutupToolStripMenuItem.PerformClick()

    End Sub
    Private Sub StripMember_Click(sender As System.Object, e As System.EventArgs) Handles StripMember.Click
        CariMemberToolStripMenuItem.PerformClick()

    End Sub
    Private Sub StripBatal_Click(sender As System.Object, e As System.EventArgs) Handles StripBatal.Click
        BatalToolStripMenuItem.PerformClick()

    End Sub
    Private Sub CariBarangToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CariBarangToolStripMenuItem.Click
        With Find_Barang
            .Lokasi = cboLocation.Text
            .Status = "Sales"
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub StripGrid_Click(sender As System.Object, e As System.EventArgs)
        GoToGridToolStripMenuItem.PerformClick()
    End Sub

    Private Sub LargeStatusStrip_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        GoToGridToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Sales_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        Select Case WindowState
            Case FormWindowState.Minimized
                MDI_Parent.Show()
            Case FormWindowState.Maximized

                If My.Settings.Mode_Kasir Then
                    MDI_Parent.Hide()
                End If
        End Select
    End Sub

    Private Sub cboLocation_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cboLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKodeBarang.Select()
        End If
    End Sub

    Private Sub cboLocation_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboLocation.SelectedIndexChanged
        txtKodeBarang.Select()
    End Sub

    Private Sub StripChangeQty_Click(sender As System.Object, e As System.EventArgs) Handles StripChangeQty.Click
        UbahQtyToolStripMenuItem.PerformClick()
    End Sub

    Private Sub UbahQtyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UbahQtyToolStripMenuItem.Click
        If DGX.RowCount <= 0 Then Exit Sub

        If Editing = False And EditMode Then
            MsgBox("Tidak Diizinkan", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim Konversi As Double = 1
        DGX.Focus()
        Qty_Source = "F3"
        Try
            Stock_Changed = DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value
            Qty_Lama = DGX.Item("Qty", DGX.CurrentRow.Index + PromoIdx).Value

            Konversi = DGX.Item("Konversi", DGX.CurrentRow.Index + PromoIdx).Value

            EditedKode = DGX.Item("KodeBrg", DGX.CurrentRow.Index + PromoIdx).Value

            If My.Settings.Sale_Empty_Stock = "Jangan Izinkan" Or My.Settings.Sale_Empty_Stock = "Peringati" Then
                CEK_Stock(EditedKode, DGX.Item("Lokasi", DGX.CurrentRow.Index + PromoIdx).Value, 1)
            End If
        Catch
        End Try

        With Sales_Change_Qty
            .SatuanToAdd = DGX.Item("Satuan", DGX.CurrentRow.Index + PromoIdx).Value
            .KodeBrg = DGX.Item("KodeBrg", DGX.CurrentRow.Index + PromoIdx).Value
            .txtKodeBarang.Text = KodeBrg
            .lblNamaBrg.Text = DGX.Item("NamaBrg", DGX.CurrentRow.Index + PromoIdx).Value
            .txtNewQty.Text = Qty_Lama / Konversi
            .SelectedVal = Konversi
            .HargaLama = DGX.Item("Harga2", DGX.CurrentRow.Index + PromoIdx).Value
            .SatuanLama = DGX.Item("Satuan2", DGX.CurrentRow.Index + PromoIdx).Value
            .HPP = DGX.Item("HPP", DGX.CurrentRow.Index + PromoIdx).Value
            .Show()
            .txtNewQty.Select()
            .txtNewQty.SelectAll()
        End With
    End Sub

    Private Sub stripOpen_Click(sender As System.Object, e As System.EventArgs) Handles stripOpen.Click
        OpenDrawerToolStripMenuItem.PerformClick()
    End Sub

    Private Sub OpenDrawerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenDrawerToolStripMenuItem.Click
        If My.Settings.Open_Drawer_NonSales Then
            DP_Small.OpenDrawer()

        Else
            MsgBox("Tidak Diizinkan", MsgBoxStyle.Information)

        End If
    End Sub
    Private Sub mnuTukarPoint_Click(sender As System.Object, e As System.EventArgs) Handles mnuTukarPoint.Click
        If Not btnPoint Is Nothing Then btnPoint.PerformClick()
    End Sub

    Private Sub PulsaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PulsaToolStripMenuItem.Click
        If Not grpMoPul Is Nothing AndAlso grpMoPul.Visible = True Then
            If Not txtKodeBarang Is Nothing AndAlso txtKodeBarang.Focused Then
                If Not txtNumber Is Nothing Then txtNumber.Select()
            Else
                If Not txtNumber Is Nothing AndAlso txtNumber.Focused Then
                    If Not txtKodeBarang Is Nothing Then txtKodeBarang.Select()
                End If
            End If
        Else
            SHOW_PPOB()
            If Not txtNumber Is Nothing Then txtNumber.Select()
        End If
    End Sub
    Private Sub txtQty_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtQty.LostFocus
        If Qty_Lost_Focus = False Then Exit Sub
    End Sub

    Private Sub StripRetur_Click(sender As System.Object, e As System.EventArgs) Handles StripRetur.Click
        With Sales_Return
            .Source = "Sales"
            .Status_Transaksi = "New"
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub StripKasKeluar_Click(sender As System.Object, e As System.EventArgs) Handles StripKasKeluar.Click
        With Transaksi_Jurnal_Kasir
            .Source = "Sales"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub StripPiutang_Click(sender As System.Object, e As System.EventArgs) Handles StripPiutang.Click
        With Piutang_Faktur
            .Source = "Sales"
            .Status = "New"
            .btnSimpan.Text = "Simpan"
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub StripSalesAndStock_Click(sender As System.Object, e As System.EventArgs) Handles StripSalesAndStock.Click
        With R_Sales_Supplier2
            .Size = New System.Drawing.Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
            .Source = "Sales"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub stripHitungKas_Click(sender As System.Object, e As System.EventArgs) Handles stripHitungKas.Click
        With Hitung_Kas
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub stripLKPenjualan_Click(sender As System.Object, e As System.EventArgs) Handles stripLKPenjualan.Click
        With R_Sales_User
            .Show()
            .btnRefresh.PerformClick()
            .txtKodeUser.Text = User_ID
            .CEK_USER()
            .btnPrintSumaries.PerformClick()
            Dim Jam As Integer = Date.Now.ToString("HH")
            If Jam > 21 Then
                .btnPrintSumariesAll.PerformClick()
            End If
            .Close()
        End With
    End Sub

    Private Sub chkAutoShow_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAutoShow.CheckedChanged
        My.Settings.PPOB_AutoShow = chkAutoShow.Checked
        My.Settings.Save()
    End Sub

    Private Sub grpPulsa_VisibleChanged(sender As System.Object, e As System.EventArgs) Handles grpMoPul.VisibleChanged
        If grpMoPul.Visible = True Then
            lblExp.Text = Format(My.Settings.Mopul_Expired, "yyyy-MM-dd")
        Else
            lblExp.Text = ""
        End If
    End Sub

    Private Sub lblExp_Click(sender As System.Object, e As System.EventArgs) Handles lblExp.Click
        BW_Expired.RunWorkerAsync()
    End Sub

    Private Sub lblExp_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblExp.TextChanged
        If My.Settings.ProviderPPOB <> "MobilePulsa" AndAlso My.Settings.ProviderPPOB <> "MobilePulsa Development Mode" Then Exit Sub
        If Convert.ToDateTime(lblExp.Text) < Date.Today.Date Then
            lblExp.ForeColor = Color.Red
            If Not BW_Expired.IsBusy Then BW_Expired.RunWorkerAsync()
        Else
            lblExp.ForeColor = Color.White
        End If
    End Sub

    Private Sub BW_Expired_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BW_Expired.DoWork
        Try
            Dim BaseUrl As String = GetApiBaseUrl()
            Dim semuatext = BaseUrl & "/aktivasi/splite?imei=" & Naper & "_Mopul"
            Dim client As New Net.WebClient()
            client.Encoding = System.Text.Encoding.UTF8
            Try
                Dim myString As String = client.DownloadString(semuatext)
                Dim TglExpRaw As String = Brirovia.Fungsi.ExtractJsonValue(myString, "expired")
                If TglExpRaw <> "" Then
                    My.Settings.Mopul_Expired = CDate(TglExpRaw)
                    My.Settings.Save()
                End If

                GlobalVariable.MopulExpError = ""
            Catch
                'Langganan tidak ditemukan
                Dim TglExpTampung As Date = DateAdd(DateInterval.Month, 1, Date.Today.Date)
                My.Settings.Mopul_Expired = TglExpTampung
                My.Settings.Save()

                Dim expDateString As String = TglExpTampung.ToString("yyyy-MM-dd")
                ' Tambah exp baru
                Dim payish As String = "{""imei"":""" & Naper & "_Mopul"",""company"":""" & Naper &
                                   """,""expired"":""" & expDateString & """,""email"":""""}"
                client.Headers("Content-Type") = "application/json"
                Dim uploadString As String = client.UploadString(BaseUrl & "/aktivasi/splite", payish)

                GlobalVariable.MopulExpError = ""
            End Try
        Catch ex As Exception
            GlobalVariable.MopulExpError = ex.Message
        End Try
    End Sub

    Private Sub BW_Expired_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW_Expired.RunWorkerCompleted
        If GlobalVariable.MopulExpError = "" Then
            lblExp.Text = Format(My.Settings.Mopul_Expired, "yyyy-MM-dd")
            MsgBox("Sukses memperbaharui status langganan", MsgBoxStyle.Information)
        Else
            MsgBox(GlobalVariable.MopulExpError, MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub RefreshDatabaseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RefreshDatabaseToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Brirovia.Fungsi.Refresh_Barang()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnFindDokter_Click(sender As System.Object, e As System.EventArgs) Handles btnFindDokter.Click
        With Find_Dokter
            .Status = "Sales"
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub stripHutang_Click(sender As System.Object, e As System.EventArgs) Handles stripHutang.Click
        With Hutang_Faktur
            .Status = "New"
            .btnSimpan.Text = "Simpan"

            .FromKasir = True
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub cboSalesman_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cboSalesman.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKodeBarang.Select()
        End If
    End Sub

    Private Sub stripSalesman_Click(sender As System.Object, e As System.EventArgs) Handles stripSalesman.Click
        With Sales_Salesman
            .PreText = cboSalesman.Text
            .ShowDialog()
        End With
    End Sub

    Private Sub txtQty_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtQty.TextChanged
        If IsUpdatingFromChangeQty Then Exit Sub
        CEKMultiRange("Qty")
    End Sub

    Private Sub cboSatuan_GotFocus(sender As System.Object, e As System.EventArgs) Handles cboSatuan.GotFocus
        cboSatuan.DroppedDown = True
    End Sub

    Private Function SelectedItemHasOngkosKerja() As Decimal
        Try
            If DGX Is Nothing OrElse DGX.RowCount = 0 Then Return 0
            Dim Kode = ""
            Try
                Kode = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value.ToString
            Catch ex As Exception
                Return 0
            End Try
            If String.IsNullOrEmpty(Kode) Then Return 0
            If dtFBarang Is Nothing Then Return 0
            Dim rowfilter = "Kode='" & Kode & "'"
            Dim filteredView As New DataView(dtFBarang, rowfilter, "Nama Asc", DataViewRowState.CurrentRows)
            If filteredView.Count = 0 Then Return 0
            If filteredView.Table.Columns.Contains("Ongkos_Kerja") = True Then
                If IsDBNull(filteredView(0)("Ongkos_Kerja")) Then Return 0
                Dim ongkoskerja As Decimal = 0 ' cth 150000
                Decimal.TryParse(Convert.ToString(filteredView(0)("Ongkos_Kerja")), ongkoskerja)
                Return ongkoskerja
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        Return 0
    End Function

    Private Sub OngkosKerjaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OngkosKerjaToolStripMenuItem.Click
        If DGX.RowCount <= 0 Then Exit Sub
        DGX.Focus()
        Dim OngkosKerja As Decimal = SelectedItemHasOngkosKerja()
        With Sales_Ongkos_Kerja
            .KodeBrg = DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value.ToString
            .NoTrx = DGX.Item("NoFak", DGX.CurrentRow.Index).Value.ToString
            .Idx = Convert.ToInt32(DGX.Item("Idx", DGX.CurrentRow.Index).Value)
            .Qty = Convert.ToDecimal(DGX.Item("Qty", DGX.CurrentRow.Index).Value)
            .HargaJual = Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index).Value)
            .TotalOngkosKerjaValue = OngkosKerja * Qty
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PanduanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PanduanToolStripMenuItem.Click
        OpenPanduanEmbedded()
    End Sub

    Private Sub cboSatuan_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cboSatuan.KeyDown
        If e.KeyCode = Keys.Enter Then
            GoTo_Harga()
        ElseIf e.KeyCode = Keys.Left Then
            txtQty.Select()
        ElseIf e.KeyCode = Keys.Right Then
            GoTo_Harga()
        End If
    End Sub

    Private Sub cboSatuan_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboSatuan.SelectedIndexChanged
        If IsPopulatingSatuan Then Exit Sub

        If IsUpdatingFromChangeQty Then Exit Sub
        If String.IsNullOrEmpty(txtKodeBarang.Text) Then Exit Sub
        CEKMultiRange("cboSatuan")
    End Sub
End Class
