' Click handlers for the MDI main window's menus and footer. Nearly every handler makes a form
' object an MDI child of this window, shows it and gives it focus. Many first write a shared
' variable such as ReportType, List_Type or Jurnal_Type, or a property on the target form, and
' only then show it. That lets one Reports, List_Transaksi or Jurnal_Umum form serve several menu
' entries. Report entries that need no key press the form's preview button at once, while detail
' entries open the code field for the user. Query is a separate helper that runs a SQL statement
' through the shared execution and error routines.
Imports Brirovia.SQL
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports System.Configuration
Imports System.Windows

Partial Public Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Opens the activation window for both the "Uji Coba" and "Aktif" states. Any other value of
    ''' Status_Aktivasi makes the click do nothing.
    ''' </summary>
    Private Sub AktivasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AktivasiToolStripMenuItem.Click
        If Status_Aktivasi = "Uji Coba" Then
            With Aktivasi
                .MdiParent = Me
                .Show()
            End With
        ElseIf Status_Aktivasi = "Aktif" Then
            ' For an already active copy, the stored code is written into the text box after Show.
            ' That way it is in place after the form's Load event, which runs on the first Show.
            With Aktivasi
                .MdiParent = Me
                .Show()
                .txtActivationCode.Text = My.Settings.ActivationCode
            End With
        End If

    End Sub

    ''' <summary>
    ''' Show makes the About window an MDI child and Focus brings it to the front when it is already
    ''' open behind other children.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        With AboutBox
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Runs a statement that returns no rows. The timeout is 900 seconds, or 15 minutes, which
    ''' leaves room for long maintenance statements. It hands the command to ExecuteNonQuerySafe
    ''' together with the current method's name, which resolves to "Query" at run time.
    ''' </summary>
    Sub Query(ByVal Text As String)
        Try
            ' CONN.Open() supplies the connection object for the command, so the statement runs on
            ' that shared connection.
            Dim Command As New SqlCommand(Text, CONN.Open())
            Command.CommandTimeout = 900

            ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
        Catch ex As Exception
            ' Exceptions raised while the command is built or run are passed to HandleError with a
            ' placeholder description instead of propagating to the menu caller.
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Closing the MDI parent also closes its open child forms, so each child's own closing logic
    ''' runs first.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The three window-state handlers only change this main window's state, never a child's.
    ''' </summary>
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub MaxzimizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxzimizeToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub MinimizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinimizeToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' ReportType is set before the Reports form is touched, so the caption and the automatic
    ''' preview both work on the "Customers" report.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListCustomersToolStripMenuItem.Click
        ReportType = "Customers"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            ' Tahun and Bulan are shared variables refreshed from today's date. Tahun is the
            ' four-digit year and Bulan the two-digit month, for example "03" for March.
            Tahun = Format(Date.Today, "yyyy")
            Bulan = Format(Date.Today, "MM")
            ' The string is " 01/01/" followed by the four-digit year, implicitly converted to a
            ' Date. Because day and month are both 01, it reads as the first of January of the
            ' current year under either day-first or month-first culture settings.
            .dtDari.Value = " 01/01/" & Tahun & ""
            .Cursor = Cursors.WaitCursor
            ' PerformClick runs the preview handler synchronously. The wait cursor therefore stays
            ' on for the whole preview and is reset only after it returns.
            .btnPreview.PerformClick()
            .Cursor = Cursors.Default
        End With
    End Sub


    Private Sub SystemInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemInfoToolStripMenuItem.Click
        With Info
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        With Settings
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub AccessibilityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccessibilityToolStripMenuItem.Click
        Using Form As New Accessibility
            Form.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Detail reports need a customer code. So the detail group is made visible and the caret is
    ''' put in txtKode, and the preview is left for the user to start.
    ''' </summary>
    Private Sub CustomerDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerDetailToolStripMenuItem.Click
        ReportType = "Customers_Detail"
        With Reports
            .MdiParent = Me
            .grpDetail.Visible = True
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .txtKode.Select()
            Tahun = Format(Date.Today, "yyyy")
            .dtDari.Value = " 01/01/" & Tahun & ""
        End With
    End Sub

    ''' <summary>
    ''' Same sequence as the customer list, with ReportType "Suppliers": the start date is set to
    ''' the start of the year, then the preview runs under a wait cursor.
    ''' </summary>
    Private Sub ListSupplierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListSupplierToolStripMenuItem.Click
        ReportType = "Suppliers"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            Tahun = Format(Date.Today, "yyyy")
            Bulan = Format(Date.Today, "MM")
            .dtDari.Value = " 01/01/" & Tahun & ""
            .Cursor = Cursors.WaitCursor
            .btnPreview.PerformClick()
            .Cursor = Cursors.Default
        End With
    End Sub

    ''' <summary>
    ''' Supplier counterpart of the customer detail entry. Note that the ReportType text here is
    ''' "Supplier_Detail", singular, and code reading ReportType must match it exactly.
    ''' </summary>
    Private Sub SupplierDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierDetailToolStripMenuItem.Click
        ReportType = "Supplier_Detail"
        With Reports
            .MdiParent = Me
            .grpDetail.Visible = True
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .txtKode.Select()
            Tahun = Format(Date.Today, "yyyy")
            .dtDari.Value = " 01/01/" & Tahun & ""
        End With
    End Sub

    ''' <summary>
    ''' Opens a fixed help address through the shell, so the default browser handles it.
    ''' </summary>
    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        Process.Start("https://help.example/?app=Brirovia")
    End Sub



    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Account
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' List_Type selects which transaction kind the shared List_Transaksi form lists. Here "BKM"
    ''' gives the caption "Transaksi BKM".
    ''' </summary>
    Private Sub KasBankMasukToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKasMasuk.Click
        List_Type = "BKM"
        With List_Transaksi
            .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type
            ' The refresh is pressed only after List_Type and the caption are set, so the reload
            ' runs against the newly chosen type instead of the one from the previous menu.
            .btnRefresh.PerformClick()
            .btnRefresh.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Same flow as the BKM entry with List_Type "BKK".
    ''' </summary>
    Private Sub KasBankKeluarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKasKeluar.Click
        List_Type = "BKK"
        With List_Transaksi
            .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type
            .btnRefresh.PerformClick()
            .btnRefresh.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Same flow with List_Type "MUT".
    ''' </summary>
    Private Sub MutasiKasBankToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMutasi.Click
        List_Type = "MUT"
        With List_Transaksi
            .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type
            .btnRefresh.PerformClick()
            .btnRefresh.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Same flow with List_Type "NON".
    ''' </summary>
    Private Sub JurnalUmumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJurnalUmum.Click
        List_Type = "NON"
        With List_Transaksi
            .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type
            .btnRefresh.PerformClick()
            .btnRefresh.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Jurnal_Umum is shared by this entry and the transaction search entry. Jurnal_Type and the
    ''' caption tell the two modes apart, and both are set each time the form is opened.
    ''' </summary>
    Private Sub JurnalUmumToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JurnalUmumToolStripMenuItem1.Click
        Jurnal_Type = "Jurnal Umum"
        With Jurnal_Umum
            .MdiParent = Me
            .Show()
            .Focus()
            .Text = Jurnal_Type
        End With
    End Sub

        Private Sub BukuBesarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BukuBesarToolStripMenuItem.Click
        With Buku_Besar
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DataReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaporanKeuanganToolStripMenuItem.Click
        With Report_Form
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Opens the account list; this is the same Account form object used by the other account menu
    ''' handler.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupAcountListMenu.Click
        With Account
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub


    ''' <summary>
    ''' Reuses the Jurnal_Umum form in "Pencarian Transaksi" mode, so the caption reads that way
    ''' instead of "Jurnal Umum".
    ''' </summary>
    Private Sub PencarianTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PencarianTransaksiToolStripMenuItem.Click
        Jurnal_Type = "Pencarian Transaksi"
        With Jurnal_Umum
            .MdiParent = Me
            .Show()
            .Focus()
            .Text = Jurnal_Type
        End With
    End Sub

    Private Sub SetupAccountTerhubungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoJurnalMnu.Click
        With Conected_Account
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SetupSaldoAwalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupSaldoAwal.Click
        With Saldo_Awal
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub TutupBukuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutupBukuToolStripMenuItem.Click
        With Tutup_Buku
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub


    Private Sub BatalTutupBukuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatalTutupBukuToolStripMenuItem.Click
        With Tutup_Buku_Batal
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUser.Click
        With Users
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PerusahaanToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPerusahaan.Click
        With Vendors
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Lists automatic transactions through the same List_Transaksi form with List_Type "Auto",
    ''' giving the caption "Transaksi Auto".
    ''' </summary>
    Private Sub ListTransaksiOtomatisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuListTransaksi.Click
        List_Type = "Auto"
        With List_Transaksi
            .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type
            .btnRefresh.PerformClick()
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub PenjualanDetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenjualanDetailToolStripMenuItem.Click
        With R_Sales_Detail
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenjualanBerdasarkanBarangToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenjualanBerdasarkanBarangToolStripMenuItem.Click
        With R_Sales_Detail_Itemized
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenjualanPerItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenjualanPerItemToolStripMenuItem.Click
        With Sales_Itemized
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub TopSalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopSalesToolStripMenuItem.Click
        With R_Sales_Top
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Purchase reports set only ReportType and the caption. Unlike the customer and supplier
    ''' lists, they do not set dates or start a preview, so the user chooses the period and presses
    ''' preview.
    ''' </summary>
    Private Sub DetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailToolStripMenuItem.Click
        ReportType = "Periodic Purchase"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub HeaderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderToolStripMenuItem.Click
        ReportType = "Periodic Purchase Head"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenjualanHeaderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenjualanHeaderToolStripMenuItem.Click
        With Sales_List_Edit
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenjualanPerUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenjualanPerUserToolStripMenuItem.Click
        With R_Sales_User
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenjualanBerdasarkanJenisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenjualanBerdasarkanJenisToolStripMenuItem.Click
        With Sales_Jenis
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub AnggotaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnggotaMaster.Click
        With Anggota_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SimpananAnggotaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Anggota_Simpanan_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarAktivaTetapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarAktivaTetapToolStripMenuItem.Click
        With Aktiva_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub footerWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles footerWeb.Click
        Process.Start("https://" & My.Settings.Web & "")
    End Sub

    Private Sub PenjualanDetailPerCustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With R_Sales_Customer
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    ''' <summary>
    ''' The user's Level picks the screen. "Kasir" opens a blank invoice entry form with Jenis_Sales
    ''' "New", and every other level gets the invoice list in "Sales" mode, refreshed on opening.
    ''' </summary>
    Private Sub PenjualanFakturToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPenjualanFaktur.Click
        If Level = "Kasir" Then
            ' Jenis_Sales is assigned before Show so the form's load logic can already see the
            ' mode.
            With Sales_Faktur
                .Jenis_Sales = "New"
                .MdiParent = Me
                .Show()
                .Focus()
            End With
        Else
            With Sales_List_Faktur
                ' Status_Form is set before the refresh is pressed, so the list loads in sales
                ' mode.
                .Status_Form = "Sales"
                .MdiParent = Me
                .Show()
                .Focus()
                .btnRefresh.PerformClick()
            End With
        End If
    End Sub

    ''' <summary>
    ''' The due-receivables report is previewed immediately. The end-date label and picker are
    ''' hidden afterwards, so only the start date stays visible for later previews.
    ''' </summary>
    Private Sub PiutangJatuhTempoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PiutangJatuhTempoToolStripMenuItem.Click
        ReportType = "Piutang Jatuh Tempo"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
            .lblSampai.Visible = False
            .dtSampai.Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Payables counterpart of the due-receivables entry, with the same order: preview first, then
    ''' the end-date controls are hidden.
    ''' </summary>
    Private Sub HutangJatuhTempoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HutangJatuhTempoToolStripMenuItem.Click
        ReportType = "Hutang Jatuh Tempo"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
            .lblSampai.Visible = False
            .dtSampai.Visible = False
        End With
    End Sub

    Private Sub StockKritisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockKritisToolStripMenuItem.Click
        With Stock_Kritis
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Consignment sales for all consignors need no key, so the preview is started right after the
    ''' form is shown.
    ''' </summary>
    Private Sub AllConsignorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllConsignorToolStripMenuItem.Click
        ReportType = "Periodic Sales Consigment"
        With Reports
            .MdiParent = Me
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' The per-consignor report needs a code, so the detail group is shown and the caret placed in
    ''' txtKode instead of previewing.
    ''' </summary>
    Private Sub PerConsignorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerConsignorToolStripMenuItem.Click
        ReportType = "Periodic Sales Consigment Per Consignor"
        With Reports
            .MdiParent = Me
            .grpDetail.Visible = True
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .txtKode.Select()
        End With
    End Sub

    ''' <summary>
    ''' The consignment stock report follows the same code-first pattern as the per-consignor
    ''' report.
    ''' </summary>
    Private Sub StockKonsinyasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockKonsinyasiToolStripMenuItem.Click
        ReportType = "Stock Consigment"
        With Reports
            .MdiParent = Me
            .grpDetail.Visible = True
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            .txtKode.Select()
        End With
    End Sub

    ''' <summary>
    ''' Opens the cashier journal and presses its refresh at once, so the list is current when it
    ''' appears.
    ''' </summary>
    Private Sub mnuKasHarian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKasHarian.Click
        With Jurnal_Kasir
            .MdiParent = Me
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub mnuPenggunaanStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPenggunaanStock.Click
        With Penggunaan_Stock_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PerSupplierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerSupplierToolStripMenuItem.Click
        With Purchase_Supplier
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenjualanPerCustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenjualanPerCustomerToolStripMenuItem.Click
        With R_Sales_Customer
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PerItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerItemToolStripMenuItem.Click
        With Purchase_Itemized
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub LembarPerhitunganStockFisikToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LembarPerhitunganStockFisikToolStripMenuItem.Click
        With R_Sales_Sumaries
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BackupRestoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupRestoreToolStripMenuItem.Click
        With DB_Maintenance
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Status is set to "Setting" before Show, so the Server form opens in its settings mode
    ''' instead of any other mode it supports.
    ''' </summary>
    Private Sub ServerSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerSettingToolStripMenuItem.Click
        With Server
            .Status = "Setting"
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

End Class
