Imports System.Reflection
Imports Brirovia.My

' The accounting, customer and member jobs of 001 through its own forms (opened from MDI_Parent's menus; Customer
' and Customer_MultiPayment as Customer_List opens them, since Customer_List stops on Customer_Detail's missing
' columns), against the SQL Server stand-in. The database (the shop's schema scripts) and the settings come from
' the sales tests' fixture, linked.
<Collection("sales")>
Public Class AccountingTests
    ' The forms open as children of MDI_Parent, so it is shown first (declining a database upgrade, closing the
    ' marketing window).
    Public Sub New(fx As SalesFixture)
        ' Mono saves unread settings blank in user.config, so those read here are set.
        With MySettings.Default
            .Kas = "1111011001" : .Auto_Journal = True : .KuponBelanja = 0 : .Point_Conversion = 10000
        End With
        If Not MyProject.Forms.MDI_Parent.Visible Then Dialogs(Sub() MyProject.Forms.MDI_Parent.Show(), "No")
    End Sub

    ' Runs act while a timer answers each message box (Yes where offered); returns their texts.
    Private Shared Function Dialogs(act As Action, Optional answer As String = "Yes") As List(Of String)
        Dim seen As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is Marketing_KeikoPOS OrElse x.GetType().Name = "ThreadExceptionDialog").ToList()
                                       seen.Add(f.GetType().Name)
                                       f.Close()
                                   Next
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                       seen.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                       Dim yes = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer)
                                       If yes IsNot Nothing Then yes.PerformClick() Else f.Close()
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
        Return seen
    End Function

    Private Shared Sub Raise(c As Control, onEvent As String, e As EventArgs)
        c.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Function Click(b As Control) As List(Of String)
        Return Dialogs(Sub() Raise(b, "OnClick", EventArgs.Empty))
    End Function

    Private Shared Function Key(c As Control, k As Keys) As List(Of String)
        Return Dialogs(Sub() Raise(c, "OnKeyDown", New KeyEventArgs(k)))
    End Function

    Private Shared Function Scalar(sql As String, ParamArray p() As Object) As Object
        Return ParamTable(sql, p).Rows.Cast(Of DataRow).Select(Function(r) r(0)).FirstOrDefault()
    End Function

    Private Shared Sub AddLine(tj As Transaksi_Jurnal, akun As String, debet As String, kredit As String)
        tj.txtNokun.Text = akun
        Key(tj.txtNokun, Keys.Enter)
        tj.txtKet.Text = "Uji"
        tj.txtDebet.Text = debet : tj.txtKredit.Text = kredit
        Click(tj.btnAdd)
    End Sub

    ' Opens a journal list from its MDI_Parent menu, enters one line through Baru and saves it; returns the number.
    Private Shared Function EnterJournal(menu As ToolStripMenuItem, akun As String, amount As String, Optional kredit As Boolean = False) As String
        menu.PerformClick()
        Click(MyProject.Forms.List_Transaksi.btnNew)
        Dim tj = MyProject.Forms.Transaksi_Jurnal
        AddLine(tj, akun, If(kredit, "", amount), If(kredit, amount, ""))
        Dim no = tj.txtNo_Trx.Text
        Assert.Contains("Data Tersimpan.", Click(tj.btnSave))
        Return no
    End Function

    <Fact>
    Sub Account_added_to_the_chart_under_the_selected_header()
        MyProject.Forms.MDI_Parent.SetupAcountListMenu.PerformClick()
        Dim acc = MyProject.Forms.Account
        acc.TV.SelectedNode = acc.TV.Nodes.Find("H515101", True)(0)
        Click(acc.btnAdd)
        Dim d = MyProject.Forms.Account_Daftar
        Dim kode = d.txtKodeAkun.Text
        Assert.StartsWith("515101", kode)
        d.txtNamaAkun.Text = "Biaya Listrik"
        d.cboPosisi.Text = "Debet"
        Assert.Contains("Data Tersimpan.", Click(d.btnSave))
        Assert.Equal("Biaya Listrik", Scalar("SELECT NamaAkun FROM Akun_Daftar WHERE KodeAkun=@K", "@K", kode))
        Assert.Equal(1, acc.TV.Nodes.Find("A" & kode, True).Length)
    End Sub

    <Fact>
    Sub Opening_balance_saved_and_totalled()
        MyProject.Forms.MDI_Parent.SetupSaldoAwal.PerformClick()
        Dim sa = MyProject.Forms.Saldo_Awal
        Dim row = sa.DGXAktiva.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "1111011002")
        sa.DGXAktiva.CurrentCell = row.Cells(0)
        Raise(sa.DGXAktiva, "OnCellMouseClick", New DataGridViewCellMouseEventArgs(0, row.Index, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
        Dim su = MyProject.Forms.Saldo_Update
        su.txtAwal.Text = "7500000"
        Click(su.btnSave)
        Assert.Equal(7500000D, CDec(Scalar("SELECT Saldo_Awal FROM Akun_Daftar WHERE KodeAkun='1111011002'")))
        Assert.Equal(CDec(Scalar("SELECT SUM(Saldo_Awal) FROM Akun_Daftar WHERE CID=1")), CDec(sa.txtAktiva.Text))
    End Sub

    <Fact>
    Sub Cash_in_and_cash_out_show_in_the_general_journal_and_the_ledger()
        Dim mdi = MyProject.Forms.MDI_Parent
        Dim bkm = EnterJournal(mdi.mnuKasMasuk, "4141011001", "250000", kredit:=True)
        Dim bkk = EnterJournal(mdi.mnuKasKeluar, "5151011007", "100000")
        Dim list = MyProject.Forms.List_Transaksi
        Assert.Equal("Transaksi BKK", list.Text)
        Assert.Contains(bkk, list.DGX.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("No_Trx").Value)))

        mdi.JurnalUmumToolStripMenuItem1.PerformClick()
        Click(MyProject.Forms.Jurnal_Umum.btnRefresh)
        Dim lines = dtJurnal.Rows.Cast(Of DataRow).Where(Function(r) r("No_Trx") = bkm OrElse r("No_Trx") = bkk).ToList()
        ' Each cash journal is its line plus the cash line on Kas, the cash side first.
        Assert.Equal({"1111011001", "4141011001", "1111011001", "5151011007"}, lines.OrderBy(Function(r) CStr(r("No_Trx")) = bkk).Select(Function(r) CStr(r("KodeAkun"))).ToArray())

        mdi.BukuBesarToolStripMenuItem.PerformClick()
        Dim bb = MyProject.Forms.Buku_Besar
        bb.txtNokun.Text = "1111011001"
        Key(bb.txtNokun, Keys.Enter)
        Click(bb.btnRefresh)
        Dim kas = dtJurnal.Rows.Cast(Of DataRow).Where(Function(r) r("No_Trx") = bkm OrElse r("No_Trx") = bkk).ToList()
        Assert.Equal(250000D, kas.Sum(Function(r) CDec(r("Debet"))))
        Assert.Equal(100000D, kas.Sum(Function(r) CDec(r("Kredit"))))
    End Sub

    <Fact>
    Sub Empty_or_unbalanced_journal_refused()
        MyProject.Forms.MDI_Parent.mnuJurnalUmum.PerformClick()
        Click(MyProject.Forms.List_Transaksi.btnNew)
        Dim tj = MyProject.Forms.Transaksi_Jurnal
        Assert.Contains("Jurnal Masih Kosong", String.Join("", Click(tj.btnSave)))
        AddLine(tj, "5151011006", "40000", "")
        Assert.Contains("Jurnal Tidak Balance", String.Join("", Click(tj.btnSave)))
        Assert.Null(Scalar("SELECT No_Trx FROM Jurnal_Head WHERE No_Trx=@N", "@N", tj.txtNo_Trx.Text))
    End Sub

    <Fact>
    Sub Project_journal_refused_without_a_project()
        Dim btn = MyProject.Forms.MDI_Parent.btnJurnalProyek
        btn.GetType().GetMethod("OnViewClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(btn, Nothing)
        Assert.Equal("Transaksi JUM-P", MyProject.Forms.List_Transaksi.Text)
        Click(MyProject.Forms.List_Transaksi.btnNew)
        Dim tp = MyProject.Forms.Transaksi_Jurnal_Project
        AddLine(tp, "5151011006", "40000", "")
        AddLine(tp, "1111011001", "", "40000")
        Assert.Contains("Pilih Proyek", String.Join("", Click(tp.btnSave)))
    End Sub

    ' After an update, a new code typed without Enter in the code box is saved as a new project.
    <Fact>
    Sub Project_added_after_an_update()
        ParamExec("DELETE FROM Project WHERE Kode IN ('PRA','PRB'); INSERT INTO Project (Kode,Divisi,Nama_Proyek,Nilai_Proyek,Selesai) VALUES ('PRA','D1','Gedung',1000,0)")
        Dim btn = MyProject.Forms.MDI_Parent.btnProyek
        btn.GetType().GetMethod("OnViewClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(btn, Nothing)
        Dim pr = MyProject.Forms.Proyek
        pr.txtKode.Text = "PRA"
        Key(pr.txtKode, Keys.Enter)
        pr.txtNama.Text = "Gedung Baru"
        Click(pr.btnSimpan)
        pr.txtKode.Text = "PRB" : pr.txtDiv.Text = "D1" : pr.txtNama.Text = "Jembatan" : pr.txtNilai.Text = "2000"
        Key(pr.txtNilai, Keys.Enter)
        Click(pr.btnSimpan)
        Assert.Equal("Jembatan", Scalar("SELECT Nama_Proyek FROM Project WHERE Kode='PRB'"))
        pr.Close()
    End Sub

    <Fact>
    Sub Period_closed_and_reopened()
        Dim no = EnterJournal(MyProject.Forms.MDI_Parent.mnuKasMasuk, "4141011002", "30000", kredit:=True)
        MyProject.Forms.MDI_Parent.TutupBukuToolStripMenuItem.PerformClick()
        Dim tb = MyProject.Forms.Tutup_Buku
        tb.dtDari.Value = Today.AddDays(-1) : tb.dtSampai.Value = Today
        Click(tb.btnProses)
        Assert.True(CBool(Scalar("SELECT Posted FROM Jurnal_Head WHERE No_Trx=@N", "@N", no)))
        ' A journal of a closed period may not be deleted.
        Dim list = MyProject.Forms.List_Transaksi
        list.DGX.CurrentCell = list.DGX.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("No_Trx").Value) = no).Cells(0)
        Assert.Contains("Sudah Tutup Buku", String.Join("", Click(list.btnHapus)))
        Assert.NotNull(Scalar("SELECT No_Trx FROM Jurnal_Head WHERE No_Trx=@N", "@N", no))
        MyProject.Forms.MDI_Parent.BatalTutupBukuToolStripMenuItem.PerformClick()
        Dim tbb = MyProject.Forms.Tutup_Buku_Batal
        tbb.dtDari.Value = Today.AddDays(-1) : tbb.dtSampai.Value = Today
        Click(tbb.btnProses)
        Assert.False(CBool(Scalar("SELECT Posted FROM Jurnal_Head WHERE No_Trx=@N", "@N", no)))
    End Sub

    ' Delete, confirmed, on the cash journal's list before anything is listed leaves the form working.
    <Fact>
    Sub Cash_journal_delete_on_an_empty_list_does_nothing()
        Dim btn = MyProject.Forms.MDI_Parent.btnJK
        btn.GetType().GetMethod("OnViewClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(btn, Nothing)
        Dim jk = MyProject.Forms.Transaksi_Jurnal_Kasir
        Assert.Equal(0, jk.DG.RowCount)
        Key(jk.DG, Keys.Delete)
        Assert.True(jk.Visible)
        jk.Close()
    End Sub

    ' A customer row of its own (members are Customer rows too; CID is kept in Region).
    Private Shared Sub AddCustomer(kode As String, Optional cid As String = "-")
        ParamExec("DELETE FROM Customer WHERE Kode=@K", "@K", kode)
        ParamExec("INSERT INTO Customer (Kode,Nama,Alamat,Region,Telepon,SaldoAwal,Grosir,TipeHarga,NPWP,Limit) VALUES (@K,'Uji','-',@R,'-',0,0,'Standard','-',0)", "@K", kode, "@R", cid)
    End Sub

    <Fact>
    Sub Customer_saved_from_the_customer_form()
        Dim c = MyProject.Forms.Customer
        c.MdiParent = MyProject.Forms.MDI_Parent : c.Show()
        Click(c.btnNew)
        Dim kode = c.txtKode.Text
        c.txtNama.Text = "Toko Uji" : c.txtAlamat.Text = "Jl. Uji 1" : c.txtRegion.Text = "Kota" : c.txtTelp.Text = "0800" : c.txtSaldo_A.Text = "0"
        Assert.Contains("Data Tersimpan", Click(c.btnSimpan))
        Assert.Equal("Toko Uji", Scalar("SELECT Nama FROM Customer WHERE Kode=@K", "@K", kode))
    End Sub

    ' A customer whose lookups of sales and receivables fail (here the database can't be reached) is deleted only
    ' after the warning about related transactions.
    <Fact>
    Sub Customer_whose_lookups_fail_is_deleted_only_after_the_warning()
        AddCustomer("CDL1")
        Dim c = MyProject.Forms.Customer
        c.MdiParent = MyProject.Forms.MDI_Parent : c.Show()
        c.txtKode.Text = "CDL1"
        Key(c.txtKode, Keys.Enter)
        Dim db = MySettings.Default.DBName
        MySettings.Default.DBName = "NoSuchDb"
        Dim seen As List(Of String)
        Try
            seen = Click(c.btnHapus)
        Finally
            MySettings.Default.DBName = db
        End Try
        Assert.Contains(seen, Function(t) t.StartsWith("Data Tidak dapat dihapus"))
    End Sub

    <Fact>
    Sub Points_added_to_a_customer()
        AddCustomer("CPT1")
        Dim c = MyProject.Forms.Customer
        c.MdiParent = MyProject.Forms.MDI_Parent : c.Show()
        c.txtKode.Text = "CPT1"
        Key(c.txtKode, Keys.Enter)
        Click(c.btnAddPoint)
        Dim cp = MyProject.Forms.Customer_Point
        cp.txtPoint.Text = "150"
        Click(cp.btnSimpan)
        Assert.Equal(150D, CDec(Scalar("SELECT Point FROM Customer_Detail WHERE Kode=@K", "@K", "CPT1")))
    End Sub

    <Fact>
    Sub Special_prices_not_added_for_all_items_under_a_code_not_looked_up()
        Dim csp = MyProject.Forms.CSP
        csp.MdiParent = MyProject.Forms.MDI_Parent : csp.Show()
        csp.txtKode.Text = "CSPX"
        Click(csp.btnAddAll)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM CSP WHERE Customer=@C", "@C", "CSPX")))
        csp.Close()
    End Sub

    <Fact>
    Sub Member_registered_for_a_customer()
        AddCustomer("CAG1")
        MyProject.Forms.MDI_Parent.mnuAnggotaMaster.PerformClick()
        Click(MyProject.Forms.Anggota_List.btnNew)
        Dim a = MyProject.Forms.Anggota
        Dim no = a.txtKode.Text
        a.txtCID.Text = "CAG1" : a.txtNama.Text = "Anggota Uji"
        Click(a.btnSimpan)
        Assert.Equal("CAG1", Scalar("SELECT CID FROM Anggota_Daftar_Q WHERE NoAnggota=@N", "@N", no))
        Assert.Contains(no, MyProject.Forms.Anggota_List.DG.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
    End Sub

    <Fact>
    Sub Savings_recorded_for_a_member()
        AddCustomer("AGS1", "CAG1")
        MyProject.Forms.MDI_Parent.mnuAnggotaSimpanan.PerformClick()
        Click(MyProject.Forms.Anggota_Simpanan_List.btnNew)
        Dim s = MyProject.Forms.Anggota_Simpanan
        s.txtNoAnggota.Text = "AGS1"
        Key(s.txtNoAnggota, Keys.Enter)
        s.cboJenis.SelectedValue = 2
        s.txtNominal.Text = "50000"
        Key(s.txtNominal, Keys.Enter)
        Assert.Contains("Data Tersimpan", Click(s.btnSimpan))
        Assert.Equal(50000D, CDec(Scalar("SELECT SW FROM Anggota_Daftar_Q WHERE NoAnggota=@N", "@N", "AGS1")))
        Assert.Contains("AGS1", MyProject.Forms.Anggota_Simpanan_List.DGX.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("NoAnggota").Value)))
    End Sub

    <Fact>
    Sub Multi_invoice_payment_recorded()
        ParamExec("INSERT INTO Customer (Kode,Nama,Alamat,Region,Telepon,SaldoAwal,Grosir,TipeHarga,NPWP,Limit) VALUES ('MP1','Pelanggan Bulanan','-','-','-',0,0,'Standard','-',0)")
        For Each f In {"MPF1", "MPF2"}
            ParamExec("INSERT INTO JualHead (NoFaktur,TglFaktur,Customer,Total,Discount,Bayar,Sisa,Lunas,Sisa_Faktur) VALUES (@F,@T,'MP1',200000,0,50000,150000,0,150000)", "@F", f, "@T", Today)
        Next
        ' Customer_List's Multi Payment button opens this window (the list itself stops on Customer_Detail's columns).
        Dim mp = MyProject.Forms.Customer_MultiPayment
        mp.MdiParent = MyProject.Forms.MDI_Parent : mp.Show()
        Click(mp.btnRefresh)
        Click(mp.btnProses)
        Assert.Equal(300000D + CDec(MySettings.Default.KuponBelanja), CDec(Scalar("SELECT SUM(Bayar) FROM Piutang WHERE Customer='MP1'")))
    End Sub

    <Fact>
    Sub Multi_payment_not_imported_with_a_coupon_that_is_not_a_number()
        Dim mp = MyProject.Forms.Customer_MultiPayment
        mp.MdiParent = MyProject.Forms.MDI_Parent : mp.Show()
        ' A period of its own, a year back.
        Dim dari = Today.AddYears(-1)
        mp.dtDari.Value = dari : mp.dtSampai.Value = dari
        mp.txtKuponBelanja.Text = "Rp 5,000"
        Click(mp.btnImport)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Customer_MultiPayment WHERE Dari=@D", "@D", dari)))
        mp.Close()
    End Sub
End Class
