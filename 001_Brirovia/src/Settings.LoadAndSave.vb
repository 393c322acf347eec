Imports System.Data.SqlClient
Imports System.Drawing.Printing

' Load, SELECT_Settings and Save of the Settings form, and the handlers its controls had none for:
' the form shows My.Settings and the My_Setting row that MDI_Parent.Read_Setting reads.
Partial Public Class Settings
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each p As String In PrinterSettings.InstalledPrinters
            For Each c In {cboPrinter, cboPrinterFaktur, cboPrinterBarcode, cboPrinterPriceTag}
                c.Items.Add(p)
            Next
        Next
        cboNota.Items.AddRange({"Small", "Medium Small", "Medium"})
        cboFaktur.Items.AddRange({"Small", "Medium", "Large"})
        cboWidth.Items.AddRange({"58", "58 Other", "76", "80"})
        cboTagWidth.Items.AddRange({"58", "76", "80"})
        cboStyle.Items.AddRange([Enum].GetNames(GetType(DevComponents.DotNetBar.eStyle)))
        cboLayout.Items.AddRange([Enum].GetNames(GetType(ImageLayout)))
        cboReset.Items.AddRange({"Harian", "Bulanan"})
        cboDisc.Items.AddRange({"Persen", "Rupiah"})
        cboDataAwal.Items.AddRange({"Locked", "Unlocked"})
        cboSaleEmptyStock.Items.AddRange({"Izinkan", "Peringati", "Jangan Izinkan"})
        cboProviderPPOB.Items.AddRange({"MobilePulsa", "MobilePulsa Development Mode", "Server Pulsa"})
        For i As Integer = 0 To 23 : cboJamTutup.Items.Add(i) : Next
        For Each f As FontFamily In New Drawing.Text.InstalledFontCollection().Families
            cboBarcodeFont.Items.Add(f.Name)
        Next
        Try
            SELECT_Lokasi_Startup()
            For Each r As DataRow In dtLokasi.Rows : cboLocation.Items.Add(r("Kode")) : Next
            SELECT_Akun_Startup()
            For Each r As DataRow In dtAkun.Rows : cboAkun.Items.Add(r("KodeAkun")) : Next
        Catch ex As Exception
            HandleError(ex, , , False)
        End Try
        FIRST_LOAD()
        ' The designer hides the Telegram bot's name and token and the buttons whose handlers are below.
        For Each c As Control In New Control() {Label94, txtTelegramUser, Label96, txtTelegramToken, Label95, btnReciever, btnColor, btnOpen}
            c.Visible = True
        Next
    End Sub

    Public Sub SELECT_Settings()
        With [My].Settings
            txtUsaha.Text = .JenisUsaha : txtTerminal.Text = .Terminal_ID : txtBackup.Text = .Backup
            txtBackImage.Text = .BckImage : cboLayout.Text = .Layout : txtTheme.Text = .Theme
            cboStyle.SelectedIndex = Math.Min(.Style, cboStyle.Items.Count - 1) : FormColor = .FormColour
            cboLocation.Text = .Location : cboAkun.Text = .Kas : cboDataAwal.Text = .Data_Awal
            SwitchPPN.Value = .PPN : txtPPN.Text = .PPN_Val : SwitchJasa.Value = .Usaha_Jasa
            SwitchKasir.Value = .Mode_Kasir : SwitchAutoUpdate.Value = .AutoUpdate : SwitchCS.Value = .Transaksi_CS
            SwitchDSN.Value = .DSN : txtDatasource.Text = .Datasource : chkKontraktor.Checked = .Kontraktor
            chkProduksi.Checked = .Produksi : chkKomisi.Checked = .Komisi : chkApotek.Checked = .Apotek
            SwitchCust_Based.Value = .Customer_Based : SwitchCSP.Value = .Customer_Special_Price
            SwitchPrint.Value = .Auto_Print : SwitchPrice.Value = .Auto_Price : SwitchPrice2.Value = .Auto_Price_ChangeQty
            SwitchQty.Value = .Auto_Qty : SwitchDisc.Value = .Auto_Disc : SwitchSatuan.Value = .Auto_Satuan
            SwitchUpdate.Value = .Update_Harga : SwitchHPP.Value = .HPP : SwitchSales_Under_HPP.Value = .Sales_Under_HPP
            SwitchSplitBKP.Value = .Split_BKP : cboSaleEmptyStock.Text = .Sale_Empty_Stock
            txtMaxDisc.Text = .MaxDisc : txtRatio_HJ.Text = .Ratio_HJ : txtRatio_HG.Text = .Ratio_HG
            txtRatio_HGS.Text = .Ratio_HGS : cboDisc.Text = .Standard_Disc : cboReset.Text = .Reset_Faktur
            cboNota.Text = .Ukuran_Nota : cboFaktur.Text = .Ukuran_Faktur : ShowPrinter(cboPrinter, .Printer_POS)
            ShowPrinter(cboPrinterFaktur, .Printer_Faktur) : ShowPrinter(cboPrinterBarcode, .Printer_Barcode)
            ShowPrinter(cboPrinterPriceTag, .Printer_PriceTag) : cboTagWidth.Text = .TagWidth : cboWidth.Text = .Width
            cboBarcodeFont.Text = .BarcodeFont : SwitchDouble.Value = .Double_Print : txtDrawCode.Text = .DrawCode
            chkDrawer.Checked = .Drawer : chkOpenDrawer.Checked = .Open_Drawer_NonSales : SwitchPD.Value = .PD
            txtPortName.Text = .Port_Name : chkAutocut.Checked = .Autocut : chkDirectPrint.Checked = .DirectPrint
            chkDirectPrint2.Checked = .DirectPrint2 : chkLokasiNotaPos.Checked = .Lokasi_Nota_POS
            chkKTPNPWP.Checked = .Print_KTP : chkPrintPPN.Checked = .PrintPPN : chkPrintPPNBefore.Checked = .PrintPPNBefore
            txtPPNPrintVal.Text = .PPNPrintVal : txtCharge.Text = .Charge : txtJT_POS.Text = .JT_POS
            txtCPL_Small.Text = .CPL_Small : txtCPL_Medium.Text = .CPL_Medium : txtCPL_M_Small.Text = .CPL_M_Small
            txtIPP_Medium.Text = .IPP_Medium : txtIPP_M_Small.Text = .IPP_M_Small : txtIPPSO.Text = .IPP_SO
            txtLenNama_Medium.Text = .lenNama_Medium : txtLenNama_M_Small.Text = .lenNama_M_Small
            txtLF_Medium.Text = .LF_Medium : txtLF_MediumSmall.Text = .LF_MediumSmall : txtPageLenght.Text = .PageLenght
            SwitchStock.Value = .Show_Stock : SwitchFaster.Value = .DBFaster : SwitchMultiLocation.Value = .MultiLocation
            SwitchPopulateCombo.Value = .PopulateCombo : SwitchCustomer_Search.Value = .Customer_Search
            SwitchBatasi_Pencarian.Value = .Batasi_Pencarian : txtBatas_Pencarian.Text = .Batas_Pencarian
            txtBatas_Pencarian.Enabled = .Batasi_Pencarian
            SwitchSemiOnlineDB.Value = .SemiOnlineDB : SwitchAutoUpload.Value = .AutoUpload : SwitchRelayServer.Value = .RelayServer
            SwitchImage.Value = .Image_On_Sales : switchDiscount_Akhir.Value = .Disc_Akhir : switchAuto_Grosir.Value = .Auto_Grosir
            SwitchRemind_Piutang.Value = .Remind_Piutang : SwitchOtorizeOnCancel.Value = .OtorizeOnCancel
            SwitchShow_CustList_Sales.Value = .Show_CustList_Sales : txtLimitSalesList.Text = .LimitSalesList
            chkPoint.Checked = .Point_Enabled : txtPoint_Conversion.Text = .Point_Conversion : txtPembulatan.Text = .Pembulatan
            txtOnlineDatabase.Text = .Online_Database : chkTelegram_Report.Checked = .Telegram_Report
            chkHistoryCancel.Checked = .Kirim_Pembatalan : chkTelegramAutorize.Checked = .TelegramAutorize
            chkTelegram_CardPiutang.Checked = .Telegram_CardPiutang : chkTelegramAutorizeKredit.Checked = .TelegramAutorizeKredit
            chkTelegramReportPerTransaksi.Checked = .TelegramReportPerTransaksi
            chkTelegramAutorizePenggunaanStock.Checked = .TelegramAutorizePenggunaanStock
            chkTelegramAutorizeStockOpname.Checked = .TelegramAutorizeStockOpname
            chkTelegramAutorizeTukarPoint.Checked = .TelegramAutorizeTukarPoint
            txtTelegramUser.Text = .TelegramUserName : txtTelegramToken.Text = .TelegramToken
            txtTelegramInterval.Text = .Telegram_Interval : cboJamTutup.Text = .JamTutup
            txtMoPulUser.Text = .MoPulUser : txtMoPulKey.Text = .MoPulKey : cboProviderPPOB.Text = .ProviderPPOB
            txtServerPulsaURL.Text = .ServerPulsaURL : txtServerPulsaKodeAgen.Text = .ServerPulsaKodeAgen
            txtServerPulsaKodeAkses.Text = .ServerPulsaKodeAkses : txtPulsaUpselling.Text = .PulsaUpselling
            txtPLNUpselling.Text = .PLNUpselling : txtPostpaidUpselling.Text = .PostpaidUpselling
            txtEMoneyUpselling.Text = .EMoneyUpselling : txtOtherUpselling.Text = .OtherUpselling
        End With
        Dim dt As New DataTable
        DTCreate("SELECT * FROM My_Setting", dt)
        If dt.Rows.Count > 0 Then
            txtPembulatan.Text = dt.Rows(0)("Pembulatan").ToString
            txtPoint_Conversion.Text = dt.Rows(0)("Point_Conversion").ToString
            txtKodePerpanjang.Text = dt.Rows(0)("Perpanjang_Member").ToString
        End If
    End Sub

    ' A saved printer stays listed even where it isn't installed, so Simpan writes it back.
    Private Sub ShowPrinter(ByVal c As ComboBox, ByVal Printer As String)
        If Printer <> "" AndAlso Not c.Items.Contains(Printer) Then c.Items.Add(Printer)
        c.Text = Printer
    End Sub

    Public Sub SAVE_Settings()
        With [My].Settings
            .JenisUsaha = txtUsaha.Text : .Terminal_ID = txtTerminal.Text : .Backup = txtBackup.Text
            .BckImage = txtBackImage.Text : .Layout = cboLayout.Text : .Theme = txtTheme.Text
            .Style = Math.Max(cboStyle.SelectedIndex, 0) : .FormColour = FormColor
            .Location = cboLocation.Text : .Kas = cboAkun.Text : .Data_Awal = cboDataAwal.Text
            .PPN = SwitchPPN.Value : .PPN_Val = Val(txtPPN.Text) : .Usaha_Jasa = SwitchJasa.Value
            .Mode_Kasir = SwitchKasir.Value : .AutoUpdate = SwitchAutoUpdate.Value : .Transaksi_CS = SwitchCS.Value
            .DSN = SwitchDSN.Value : .Datasource = txtDatasource.Text : .Kontraktor = chkKontraktor.Checked
            .Produksi = chkProduksi.Checked : .Komisi = chkKomisi.Checked : .Apotek = chkApotek.Checked
            .Customer_Based = SwitchCust_Based.Value : .Customer_Special_Price = SwitchCSP.Value
            .Auto_Print = SwitchPrint.Value : .Auto_Price = SwitchPrice.Value : .Auto_Price_ChangeQty = SwitchPrice2.Value
            .Auto_Qty = SwitchQty.Value : .Auto_Disc = SwitchDisc.Value : .Auto_Satuan = SwitchSatuan.Value
            .Update_Harga = SwitchUpdate.Value : .HPP = SwitchHPP.Value : .Sales_Under_HPP = SwitchSales_Under_HPP.Value
            .Split_BKP = SwitchSplitBKP.Value : .Sale_Empty_Stock = cboSaleEmptyStock.Text
            .MaxDisc = Val(txtMaxDisc.Text) : .Ratio_HJ = Val(txtRatio_HJ.Text) : .Ratio_HG = Val(txtRatio_HG.Text)
            .Ratio_HGS = Val(txtRatio_HGS.Text) : .Standard_Disc = cboDisc.Text : .Reset_Faktur = cboReset.Text
            .Ukuran_Nota = cboNota.Text : .Ukuran_Faktur = cboFaktur.Text : .Printer_POS = cboPrinter.Text
            .Printer_Faktur = cboPrinterFaktur.Text : .Printer_Barcode = cboPrinterBarcode.Text
            .Printer_PriceTag = cboPrinterPriceTag.Text : .TagWidth = cboTagWidth.Text : .Width = cboWidth.Text
            .BarcodeFont = cboBarcodeFont.Text : .Double_Print = SwitchDouble.Value : .DrawCode = txtDrawCode.Text
            .Drawer = chkDrawer.Checked : .Open_Drawer_NonSales = chkOpenDrawer.Checked : .PD = SwitchPD.Value
            .Port_Name = txtPortName.Text : .Autocut = chkAutocut.Checked : .DirectPrint = chkDirectPrint.Checked
            .DirectPrint2 = chkDirectPrint2.Checked : .Lokasi_Nota_POS = chkLokasiNotaPos.Checked
            .Print_KTP = chkKTPNPWP.Checked : .PrintPPN = chkPrintPPN.Checked : .PrintPPNBefore = chkPrintPPNBefore.Checked
            .PPNPrintVal = Val(txtPPNPrintVal.Text) : .Charge = Val(txtCharge.Text) : .JT_POS = Val(txtJT_POS.Text)
            .CPL_Small = Val(txtCPL_Small.Text) : .CPL_Medium = Val(txtCPL_Medium.Text) : .CPL_M_Small = Val(txtCPL_M_Small.Text)
            .IPP_Medium = Val(txtIPP_Medium.Text) : .IPP_M_Small = Val(txtIPP_M_Small.Text) : .IPP_SO = Val(txtIPPSO.Text)
            .lenNama_Medium = Val(txtLenNama_Medium.Text) : .lenNama_M_Small = Val(txtLenNama_M_Small.Text)
            .LF_Medium = Val(txtLF_Medium.Text) : .LF_MediumSmall = Val(txtLF_MediumSmall.Text) : .PageLenght = Val(txtPageLenght.Text)
            .Show_Stock = SwitchStock.Value : .DBFaster = SwitchFaster.Value : .MultiLocation = SwitchMultiLocation.Value
            .PopulateCombo = SwitchPopulateCombo.Value : .Customer_Search = SwitchCustomer_Search.Value
            .Batasi_Pencarian = SwitchBatasi_Pencarian.Value : .Batas_Pencarian = txtBatas_Pencarian.Text
            .SemiOnlineDB = SwitchSemiOnlineDB.Value : .AutoUpload = SwitchAutoUpload.Value : .RelayServer = SwitchRelayServer.Value
            .Image_On_Sales = SwitchImage.Value : .Disc_Akhir = switchDiscount_Akhir.Value : .Auto_Grosir = switchAuto_Grosir.Value
            .Remind_Piutang = SwitchRemind_Piutang.Value : .OtorizeOnCancel = SwitchOtorizeOnCancel.Value
            .Show_CustList_Sales = SwitchShow_CustList_Sales.Value : .LimitSalesList = Val(txtLimitSalesList.Text)
            .Point_Enabled = chkPoint.Checked : .Point_Conversion = Val(txtPoint_Conversion.Text) : .Pembulatan = Val(txtPembulatan.Text)
            .Online_Database = txtOnlineDatabase.Text : .Telegram_Report = chkTelegram_Report.Checked
            .Kirim_Pembatalan = chkHistoryCancel.Checked : .TelegramAutorize = chkTelegramAutorize.Checked
            .Telegram_CardPiutang = chkTelegram_CardPiutang.Checked : .TelegramAutorizeKredit = chkTelegramAutorizeKredit.Checked
            .TelegramReportPerTransaksi = chkTelegramReportPerTransaksi.Checked
            .TelegramAutorizePenggunaanStock = chkTelegramAutorizePenggunaanStock.Checked
            .TelegramAutorizeStockOpname = chkTelegramAutorizeStockOpname.Checked
            .TelegramAutorizeTukarPoint = chkTelegramAutorizeTukarPoint.Checked
            .TelegramUserName = txtTelegramUser.Text : .TelegramToken = txtTelegramToken.Text
            .Telegram_Interval = Val(txtTelegramInterval.Text) : .JamTutup = Val(cboJamTutup.Text)
            .MoPulUser = txtMoPulUser.Text : .MoPulKey = txtMoPulKey.Text : .ProviderPPOB = cboProviderPPOB.Text
            .ServerPulsaURL = txtServerPulsaURL.Text.Trim : .ServerPulsaKodeAgen = txtServerPulsaKodeAgen.Text.Trim
            .ServerPulsaKodeAkses = txtServerPulsaKodeAkses.Text : .PulsaUpselling = Val(txtPulsaUpselling.Text)
            .PLNUpselling = Val(txtPLNUpselling.Text) : .PostpaidUpselling = Val(txtPostpaidUpselling.Text)
            .EMoneyUpselling = Val(txtEMoneyUpselling.Text) : .OtherUpselling = Val(txtOtherUpselling.Text)
            .Save()
        End With
        Dim cmd As New SqlCommand("IF EXISTS (SELECT * FROM My_Setting) UPDATE My_Setting SET Pembulatan=@Pembulatan, Point_Conversion=@Point_Conversion, Perpanjang_Member=@Perpanjang_Member ELSE INSERT INTO My_Setting (Pembulatan, Point_Conversion, Perpanjang_Member) VALUES (@Pembulatan, @Point_Conversion, @Perpanjang_Member)")
        cmd.Parameters.AddWithValue("@Pembulatan", txtPembulatan.Text)
        cmd.Parameters.AddWithValue("@Point_Conversion", Val(txtPoint_Conversion.Text))
        cmd.Parameters.AddWithValue("@Perpanjang_Member", txtKodePerpanjang.Text)
        SQL_Safe.ExecuteNonQuerySafe(cmd, "SAVE_Settings")
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SAVE_Settings()
        MDI_Parent.GET_Settings()
        MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub SwitchBatasi_Pencarian_ValueChanged(sender As Object, e As EventArgs) Handles SwitchBatasi_Pencarian.ValueChanged
        txtBatas_Pencarian.Enabled = SwitchBatasi_Pencarian.Value
    End Sub

    Private Sub Angka_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLimitSalesList.KeyPress, txtMaxDisc.KeyPress, txtPembulatan.KeyPress, txtPoint_Conversion.KeyPress, txtRatio_HG.KeyPress, txtRatio_HJ.KeyPress
        Numeric_KeyPress(sender, e)
    End Sub

    ' Only the small POS paper has width choices.
    Private Sub cboNota_TextChanged(sender As Object, e As EventArgs) Handles cboNota.TextChanged, cboNota.SelectedIndexChanged
        Nota = cboNota.Text
        cboWidth.Enabled = (Nota = "Small")
    End Sub

    Private Sub cboStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStyle.SelectedIndexChanged
        StyleManager.ManagerStyle = cboStyle.SelectedIndex
    End Sub

    Private Sub btnColor_Click(sender As Object, e As EventArgs) Handles btnColor.Click
        Using dlg As New ColorDialog With {.Color = FormColor}
            If dlg.ShowDialog(Me) = DialogResult.OK Then FormColor = dlg.Color : BackColor = dlg.Color
        End Using
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        OpenFileDialog = New OpenFileDialog
        If OpenFileDialog.ShowDialog(Me) = DialogResult.OK Then txtDatasource.Text = OpenFileDialog.FileName
    End Sub

    Private Sub btnOpen2_Click(sender As Object, e As EventArgs) Handles btnOpen2.Click
        SaveFileDialog = New SaveFileDialog With {.Filter = "SQL Server Backup (*.Bak)|*.Bak", .FileName = txtBackup.Text}
        If SaveFileDialog.ShowDialog(Me) = DialogResult.OK Then txtBackup.Text = SaveFileDialog.FileName
    End Sub

    Private Sub btnOpen3_Click(sender As Object, e As EventArgs) Handles btnOpen3.Click
        OpenFileDialog = New OpenFileDialog With {.Filter = "Image (*.jpg;*.png;*.bmp)|*.jpg;*.png;*.bmp"}
        If OpenFileDialog.ShowDialog(Me) = DialogResult.OK Then txtBackImage.Text = OpenFileDialog.FileName
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        Find_Barang.Status = "Setting Perpanjang"
        Find_Barang.Lokasi = My.Settings.Location
        Find_Barang.ShowDialog(Me)
    End Sub

    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        Try
            SP.PortName = txtPortName.Text
            SP.Open()
            SP.Write(Chr(12))
            SP.WriteLine("TEST PORT " & txtPortName.Text)
            SP.Close()
            MsgBox("Port OK", MsgBoxStyle.Information)
        Catch ex As Exception
            If SP.IsOpen Then SP.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ' The bot is the helper program MDI_Parent.Start_Telegram launches.
    Private Sub btnInstallBOT_Click(sender As Object, e As EventArgs) Handles btnInstallBOT.Click
        Try
            Process.Start(Application.StartupPath & "\Telegram\BriroviaBOT.exe", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ' Lists the recipients; a new one registers through the bot: handed RegisterNew (Telegram\UserSetting.txt),
    ' it takes the next message a chat sends as that chat's name (Telegrams.Message).
    Private Sub btnReciever_Click(sender As Object, e As EventArgs) Handles btnReciever.Click
        DTCreate("Select * From Telegram_Registered", dtTelegram_Registered)
        Dim s As String = ""
        For Each r As DataRow In dtTelegram_Registered.Rows
            s &= String.Join(" - ", r.ItemArray) & vbCrLf
        Next
        If MsgBox(If(s = "", "Belum ada penerima", s) & vbCrLf & "Daftarkan penerima baru?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Daftar Penerima") = MsgBoxResult.Yes Then
            Fungsi.SettingWrite("RegisterNew=True")
            btnInstallBOT.PerformClick()
            MsgBox("Kirim nama penerima ke BOT dari akun Telegram yang akan didaftarkan", MsgBoxStyle.Information, "Daftar Penerima")
        End If
    End Sub
End Class
