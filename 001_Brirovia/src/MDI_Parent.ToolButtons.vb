Imports System.Data
Imports DevComponents.DotNetBar
Imports System.Drawing.Text

Imports ExcelLibrary
Imports System.Runtime
Imports tik4net
Imports System.Linq
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Net
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub BackgroundWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker.DoWork
        Try
            ' Ambil base URL dari server
            Dim baseUrl As String = My.Settings.Update_URL

            Dim client = New WebClient With {.Encoding = Encoding.UTF8}

            ' Ambil data JSON dari server
            Dim resBody = client.DownloadString(baseUrl & "/updater/Brirovia")

            ' Parsing versi terbaru dan note
            Dim dict As List(Of KeyValuePair(Of Double, String)) = Fungsi.ParseNewerVersions(resBody, GlobalVariable.AppVer)

            ' Kalo ada versi yang lebih terbaru dari GlobalVariable.AppVer, maka simpan link versi terbarunya
            If dict.Count > 0 Then
                ' Kita ambil link update pertama (versi paling baru)
                Link = Fungsi.ExtractJsonValue(resBody, "link")

                If Link = "" Then
                    Link = "https://updates.example/share/updater/Brirovia.exe"
                End If

                ' Kalo masukin ke variable, kita ambil versi terbaru dari dictionary dict.
                Lattest = 0
                For Each entry In dict
                    If entry.Key > Lattest Then
                        Lattest = entry.Key
                    End If
                Next

                ' Parsing note, tampilin 'em dalam bentuk teks. Versi paling baru ada di paling atas
                Note = ""
                Dim arr(dict.Count - 1) As KeyValuePair(Of Double, String)
                dict.CopyTo(arr)
                Array.Sort(arr, Function(a, b) b.Key.CompareTo(a.Key))
                For Each entry In arr
                    Note += entry.Key.ToString("F2") & " : " & entry.Value & vbNewLine
                Next
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker.RunWorkerCompleted
        If Lattest > GlobalVariable.AppVer Then

            With Dialog_Updater
                .lblVersi.Text = "Versi " & Lattest & " Tersedia. Update Sekarang?"
                .RTB.AppendText(Note)
                .ShowDialog()
            End With

            If Dialog_Updater.DialogResult = Windows.Forms.DialogResult.OK Then

                With Update_Downloader
                    .FileURL = Link.Replace("open?id", "uc?export=download&id")

                    .MdiParent = Me
                    .Show()
                    .Focus()
                    .btnDownload.PerformClick()
                End With
            End If
        Else

        End If
    End Sub

    Private Sub btnLogout_Click(sender As Object, e As EventArgs) Handles btnLogout.Click
        Logout = True
        If GlobalVariable.Sales_Form_Status = 0 And GlobalVariable.Sales_Form_Status2 = 0 And GlobalVariable.Purchase_Form_Status = 0 And GlobalVariable.PenggunaanStok_Form_Status = 0 Then
            Me.Close()
            Me.Dispose()
            With Login
                .txtUser.Text = ""
                .txtPassword.Text = ""
                .Show()
                .txtUser.Select()
            End With
        ElseIf GlobalVariable.Sales_Form_Status = 1 Then
            MsgBox("Tidak Dapat Melanjutkan. Form Penjualan Belum Ditutup.", MsgBoxStyle.Critical)
            Sales.Focus()
        ElseIf GlobalVariable.Sales_Form_Status2 = 1 Then
            MsgBox("Tidak Dapat Melanjutkan. Form Penjualan Faktur Belum Ditutup.", MsgBoxStyle.Critical)
            Sales_Faktur.Focus()
        ElseIf GlobalVariable.Purchase_Form_Status = 1 Then
            MsgBox("Tidak Dapat Melanjutkan. Form Pembelian Belum Ditutup.", MsgBoxStyle.Critical)
            Purchase.Focus()
        ElseIf GlobalVariable.PenggunaanStok_Form_Status = 1 Then
            MsgBox("Tidak Dapat Melanjutkan. Form Penggunaan Stok Belum Ditutup.", MsgBoxStyle.Critical)
            Penggunaan_Stock.Focus()
        End If

    End Sub

    Private Sub btnService_Click(sender As Object, e As EventArgs) Handles btnService.Click
        With Service
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnProsesStok_Click(sender As Object, e As EventArgs) Handles btnProsesStok.Click
        With Progress
            .MdiParent = Me
            .Show()
            .Focus()
            .Process_Stock(True)
        End With
    End Sub

    Private Sub ButtonItem41_Click(sender As Object, e As EventArgs) Handles ButtonItem41.Click
        GlobalVariable.ReportType = "Periodic Sales Consigment Sumaries Per Consignor"
        With Reports
            .MdiParent = Me
            .grpDetail.Visible = True
            .lblReport.Text = GlobalVariable.ReportType
            .Show()
            .Focus()
            .txtKode.Select()
        End With
    End Sub

    Private Sub btnPassword_Click(sender As Object, e As EventArgs) Handles btnPassword.Click
        With UbahPassword
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ButtonItem42_Click(sender As Object, e As EventArgs) Handles ButtonItem42.Click
        With R_Sales_CaraBayar
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ButtonItem43_Click(sender As Object, e As EventArgs) Handles btnProsesJurnal.Click
        With Proses_Jurnal
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ButtonItem44_Click(sender As Object, e As EventArgs) Handles btnL_StockSupplier.Click
        GlobalVariable.ReportType = "Stock Consigment Max"
        With Reports
            .MdiParent = Me
            .grpDetail.Visible = True
            .lblReport.Text = GlobalVariable.ReportType
            .Show()
            .Focus()
            .txtKode.Select()
        End With
    End Sub

    Private Sub btnJK_Click(sender As Object, e As EventArgs) Handles btnJK.Click
        With Transaksi_Jurnal_Kasir
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPoint_Click(sender As Object, e As EventArgs) Handles btnPoint.Click
        With Point_Use_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnMasukan_Click(sender As Object, e As EventArgs) Handles btnLPPNMasukan.Click
        With R_PPN_Masukan
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnKeluaran_Click(sender As Object, e As EventArgs) Handles btnLPPNKeluaran.Click
        With R_PPN_Keluaran
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ButtonItem45_Click(sender As Object, e As EventArgs) Handles ButtonItem45.Click
        With R_Sales_Supplier
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ButtonItem46_Click(sender As Object, e As EventArgs) Handles ButtonItem46.Click
        With Customer_List
            .MdiParent = Me
            .Show()
            .Focus()
            .btnExport.PerformClick()
        End With
    End Sub
    Private Sub ButtonItem2_Click(sender As Object, e As EventArgs) Handles btnLTransferStock.Click
        With R_Transfer_Stock
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPO_Click(sender As Object, e As EventArgs) Handles btnPO.Click
        With PO_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub Background_Stock_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Background_Stock.DoWork

    End Sub

    Private Sub Background_Stock_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Background_Stock.RunWorkerCompleted
        ' Kembalikan kursor ke default setelah proses selesai
        Me.Cursor = Cursors.Default
        If ShowStockProcess Then
            MsgBox("Proses Stock Sukses", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnHitungKas_Click(sender As Object, e As EventArgs) Handles btnHitungKas.Click
        With Hitung_Kas
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPromoX_Click(sender As Object, e As EventArgs) Handles btnPromoX.Click
        With Promo_X
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnMikrotik_Click(sender As Object, e As EventArgs) Handles btnMikrotik.Click
        With Mikrotik
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BackgroundMikrotikDelete_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundMikrotikDelete.DoWork
        Try
            Using connection As ITikConnection = ConnectionFactory.CreateConnection(TikConnectionType.Api)
                connection.Open(My.Settings.Hotspot_Host, My.Settings.Hotspot_UserName, My.Settings.Hotspot_Password)

                Dim idToDelete As String = "18" ' Ganti ID yang akan dihapus

                Dim removeCommand As ITikCommand = connection.CreateCommandAndParameters("/ip/hotspot/user/remove", ".id=", idToDelete)
                Dim result As Object = removeCommand.ExecuteScalar()

                ' Tampilkan pesan hasil hapus (jika diinginkan)
                Console.WriteLine(result)
            End Using
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub btnIntegritasData_Click(sender As Object, e As EventArgs) Handles btnIntegritasData.Click
        Fungsi.Cek_Integrity_JualHead()

    End Sub

    Private Sub RefreshBarangToolStrip_Click(sender As Object, e As EventArgs) Handles RefreshBarangToolStrip.Click
        With Progress
            .MdiParent = Me
            .Show()
            .Focus()
            .Process_Stock(True)
        End With

    End Sub

    Private Sub RefreshBarangToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshBarangToolStripMenuItem.Click
        RefreshBarangToolStrip.PerformClick()
    End Sub

    Private Sub btnR_Pending_Click(sender As Object, e As EventArgs) Handles btnR_Pending.Click
        With PendingDetail_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnBarcodeLaser_Click(sender As Object, e As EventArgs) Handles btnBarcodeLaser.Click
        With Barcode
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnBarcodeXprinter_Click(sender As Object, e As EventArgs) Handles btnBarcodeXprinter.Click
        With Barcode_Xprinter
            .MdiParent = Me
            .txtJumlah.Text = 1
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnSalesSupplier_Click(sender As Object, e As EventArgs) Handles btnSalesSupplier.Click

        With R_Sales_Supplier2
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub MDI_Parent_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Text = My.Settings.JenisUsaha
        GET_Settings()
        Read_Setting()
        Fungsi.SettingDelete()
        Fungsi.SettingWrite("Server=" + My.Settings.Server)
        Fungsi.SettingWrite("Authentication=" + My.Settings.Authentication)
        Fungsi.SettingWrite("UserID=" + My.Settings.UserID)
        Fungsi.SettingWrite("Password=" + My.Settings.Password)
        Fungsi.SettingWrite("DBName=" + My.Settings.DBName)
        Fungsi.SettingWrite("Naper=" + GlobalVariable.Naper)
        Fungsi.SettingWrite("TerminalID=" + My.Settings.Terminal_ID)
        Fungsi.SettingWrite("TelegramUserName=" + My.Settings.TelegramUserName)
        Fungsi.SettingWrite("TelegramToken=" + My.Settings.TelegramToken)
        Fungsi.SettingWrite("ReportInterval=" & My.Settings.Telegram_Interval)
        Fungsi.SettingWrite("TelegramAPI=" + My.Settings.Telegram_API)

        FooterLicence.Text = GlobalVariable.Naper
        FooterCopyRight.Text = "Contoso Tech"
        FooterUserName.Text = GlobalVariable.User_Name
        FooterUserID.Text = GlobalVariable.User_ID
        footerWeb.Text = My.Settings.Web
        ToolBarToolStripMenuItem.CheckState = CheckState.Unchecked
        lblVersion.Text = _SplashScreen.Version.Text.Remove(0, 8)
        Change_Image()
        If My.Settings.Transaksi_CS Then
            btnService.Visible = True
        Else
            btnService.Visible = False
        End If
        ' transaksi default 
        tabTransaksi.Select()

        If My.Settings.PD Then
            Try
                Dim L1 As Integer = GlobalVariable.Naper.Length
                Dim SP1 As Integer
                Dim SP2 As Integer

                If GlobalVariable.Naper.Length < 20 Then
                    SP1 = (20 - GlobalVariable.Naper.Length) \ 2
                    SP2 = 20 - GlobalVariable.Naper.Length - SP1
                Else
                    SP1 = 0 : SP2 = 0
                End If
                With SP
                    .PortName = My.Settings.Port_Name
                    If Not .IsOpen Then
                        .Open()
                    End If
                    .Write(Chr(12)) ' Clear Field
                    .WriteLine(Space(3) + "SELAMAT DATANG" + Space(3) + Chr(13))
                    .WriteLine(Space(SP1) + GlobalVariable.Naper + Space(SP2))
                End With
            Catch ex As Exception

            Finally
                If SP.IsOpen Then
                    SP.Close()
                End If
            End Try
        End If
        If Not Logout And My.Settings.Telegram_Report Then
            Start_Telegram()
        End If
        CEK_VER()
        If My.Settings.AutoUpdate AndAlso Not BackgroundWorker.IsBusy Then BackgroundWorker.RunWorkerAsync()
        Try
            If Marketing_KeikoPOS.ShouldShow() Then
                Marketing_KeikoPOS.ShowDialog(Me)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnExportImport_Click(sender As Object, e As EventArgs) Handles btnExportImport.Click
        With ExportImport
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub


    Private Sub TimerLoader_Tick(sender As Object, e As EventArgs)

        With Progress
            .MdiParent = Me
            .Show()
            .Focus()
            .CP.Value += 100

            .CP.Update()
        End With

    End Sub

    Private Sub ButtonItem3_Click(sender As Object, e As EventArgs) Handles ButtonItem3.Click
        PenjualanPerCustomerToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ButtonItem4_Click(sender As Object, e As EventArgs) Handles ButtonItem4.Click
        With R_Sales_Customer_Extended
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnDeadStock_Click(sender As Object, e As EventArgs) Handles btnDeadStock.Click
        With R_Dead_Stock
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ButtonItem5_Click(sender As Object, e As EventArgs) Handles ButtonItem5.Click
        With R_Kartu_Piutang
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ButtonItem6_Click(sender As Object, e As EventArgs) Handles ButtonItem6.Click
        With R_Kartu_Hutang
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnJurnalProyek_Click(sender As Object, e As EventArgs) Handles btnJurnalProyek.Click
        GlobalVariable.List_Type = "JUM-P"

        With List_Transaksi
            .MdiParent = Me
            .Show()
            .Focus()
            .Text = "Transaksi " & GlobalVariable.List_Type
            .btnRefresh.PerformClick()
            .btnRefresh.PerformClick()
        End With

    End Sub

    Private Sub btnProyek_Click(sender As Object, e As EventArgs) Handles btnProyek.Click
        With Proyek
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub PB_Click(sender As Object, e As EventArgs) Handles PB.Click

    End Sub
    Private Sub lblSync_MouseDown(sender As Object, e As MouseEventArgs) Handles lblSync.MouseDown
        If e.Button = MouseButtons.Left Then
            ContextMenuSync.Show(StatusStrip, e.Location)
        End If
    End Sub

    Private Sub ReUpload_Click(sender As Object, e As EventArgs) Handles ReUpload.Click
        With DB_Uploader
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnLDaftarPiutang_Click(sender As Object, e As EventArgs) Handles btnLDaftarPiutang.Click
        GlobalVariable.ReportType = "CustomersPiutang"
        With Reports
            .MdiParent = Me
            .lblReport.Text = GlobalVariable.ReportType
            .Show()
            .Focus()
            GlobalVariable.Tahun = Format(CDate(Date.Today), "yyyy")
            GlobalVariable.Bulan = Format(CDate(Date.Today), "MM")

            .dtDari.Value = " 01/01/" & GlobalVariable.Tahun & ""

            .Cursor = Cursors.WaitCursor
            .btnPreview.PerformClick()
            .Cursor = Cursors.Default
        End With
    End Sub
    Private Sub btnLDaftarHutang_Click(sender As Object, e As EventArgs) Handles btnLDaftarHutang.Click
        GlobalVariable.ReportType = "SuppliersHutang"
        With Reports
            .MdiParent = Me
            .lblReport.Text = GlobalVariable.ReportType
            .Show()
            .Focus()
            GlobalVariable.Tahun = Format(CDate(Date.Today), "yyyy")
            GlobalVariable.Bulan = Format(CDate(Date.Today), "MM")

            .dtDari.Value = " 01/01/" & GlobalVariable.Tahun & ""

            .Cursor = Cursors.WaitCursor
            .btnPreview.PerformClick()
            .Cursor = Cursors.Default
        End With

    End Sub

    Private Sub btnKomisi_Click(sender As Object, e As EventArgs) Handles btnKomisi.Click
        With Komisi_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With

    End Sub

    Private Sub btnDashboard_Click(sender As Object, e As EventArgs) Handles btnDashboard.Click
        With Dashboard
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnLock_Click(sender As Object, e As EventArgs) Handles btnLock.Click
        With Lock_Date
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnKartuStok_Click(sender As Object, e As EventArgs) Handles btnKartuStok.Click

        With R_Stock_Kartu
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub


End Class
