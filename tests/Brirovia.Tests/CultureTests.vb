Imports System.Data.SqlClient
Imports Brirovia.My

' The Settings screen under the README's culture (en-US): what it shows and saves back, and its own controls.
Partial Public Class BriroviaTests

    ' A printer named in the settings that isn't installed here (Mono lists none) stays through Simpan, and the
    ' decimal settings keep their fractions through two saves.
    <Fact>
    Public Sub SettingsSavedTwiceKeepAPrinterNotInstalledAndTheFractions()
        With MySettings.Default
            .Printer_POS = "POS58" : .Printer_Faktur = "Epson LX-310" : .Ratio_HGS = 1.15D : .Charge = 2.5
        End With
        For i = 1 To 2
            Dim s = MyProject.Forms.Settings
            s.Show()
            Assert.Contains("Pengaturan Tersimpan", Dialogs(Sub() s.btnSave.PerformClick()))
            s.Close()
            MyProject.Forms.Settings = Nothing
        Next
        With MySettings.Default
            Assert.Equal("POS58", .Printer_POS)
            Assert.Equal("Epson LX-310", .Printer_Faktur)
            Assert.Equal(1.15D, .Ratio_HGS)
            Assert.Equal(2.5, .Charge)
        End With
    End Sub

    ' Only the small receipt paper has width choices; choosing the size in the list (a DropDownList) decides.
    <Fact>
    Public Sub ChoosingTheReceiptSizeEnablesPaperWidthForSmallOnly()
        Dim s = MyProject.Forms.Settings
        s.Show()
        s.cboNota.SelectedItem = "Medium"
        Assert.False(s.cboWidth.Enabled)
        s.cboNota.SelectedItem = "Small"
        Assert.True(s.cboWidth.Enabled)
        s.Close()
        MyProject.Forms.Settings = Nothing
    End Sub

    ' Cari (the member renewal item) lists the items of this shop's location.
    <Fact>
    Public Sub CariInSettingsListsTheItemsOfTheLocation()
        SQL_Safe.ExecuteNonQuerySafe(New SqlCommand("IF NOT EXISTS (SELECT * FROM Barang WHERE Kode='KRT1') BEGIN " &
            "INSERT INTO Barang (Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Harga_GS,Harga_DO,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Point_Enabled) " &
            "VALUES ('KRT1','Kartu Member',1,'PCS',0,1000,2000,2000,2000,2000,0,0,1,0,'-',1,1,'',1); INSERT INTO Stock_Awal (KodeBrg,Lokasi,Stock_A) VALUES ('KRT1','TK',10) END"))
        MySettings.Default.Location = "TK" : MySettings.Default.MultiLocation = False
        Refresh_Barang()
        Dim listed = -1, typed = Date.MaxValue
        Answer = Function(f)
                     If TypeOf f IsNot Find_Barang OrElse Not f.Visible Then Return False
                     Dim fb = DirectCast(f, Find_Barang)
                     If typed = Date.MaxValue Then
                         fb.txtCariNama.Text = "Kartu" : typed = Date.Now
                     ElseIf Date.Now > typed.AddSeconds(2) Then
                         listed = fb.DGX.Rows.Count : fb.Close()
                     End If
                     Return True
                 End Function
        Dim s = MyProject.Forms.Settings
        Try
            s.Show()
            DirectCast(s.TabPage6.Parent, TabControl).SelectedTab = s.TabPage6
            Dialogs(Sub() s.btnCari.PerformClick())
            WaitFor(Function() listed >= 0)
        Finally
            Answer = Function(f) False
            s.Close()
            MyProject.Forms.Settings = Nothing
        End Try
        Assert.Equal(1, listed)
    End Sub
End Class
