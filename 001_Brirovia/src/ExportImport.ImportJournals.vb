Imports System.Data.SqlClient
Imports System.Windows.Forms.DialogResult
Partial Public Class ExportImport
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub ImportAturStock()
        Dim NoTrx As String,
            Tanggal As Date,
            Note1 As String,
            Note2 As String,
            Note3 As String,
            Note4 As String,
            Note5 As String,
            Lokasi As String,
            Barang As String,
            Unit As String,
            Stock_Fisik As String,
            Selisih As String

        Proses = "Importing Stock Opname"
        PBVal = 0

        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [AturStock$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count

        For r As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1

            cmdSqlite.Parameters.Clear()
            NoTrx = DtExcel.Rows(r).Item(0).ToString
            Tanggal = Date.Parse(DtExcel.Rows(r).Item(1).ToString).Date
            Note1 = DtExcel.Rows(r).Item(2).ToString
            Note2 = DtExcel.Rows(r).Item(3).ToString
            Note3 = DtExcel.Rows(r).Item(4).ToString
            Note4 = DtExcel.Rows(r).Item(5).ToString
            Note5 = DtExcel.Rows(r).Item(6).ToString
            Lokasi = DtExcel.Rows(r).Item(7).ToString
            Barang = DtExcel.Rows(r).Item(8).ToString
            Unit = DtExcel.Rows(r).Item(9).ToString
            Stock_Fisik = DtExcel.Rows(r).Item(10).ToString
            Selisih = DtExcel.Rows(r).Item(11).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@Tanggal", CStr(Tanggal))
                .Parameters.AddWithValue("@Note1", Note1)
                .Parameters.AddWithValue("@Note2", Note2)
                .Parameters.AddWithValue("@Note3", Note3)
                .Parameters.AddWithValue("@Note4", Note4)
                .Parameters.AddWithValue("@Note5", Note5)
                .Parameters.AddWithValue("@Lokasi", Lokasi)
                .Parameters.AddWithValue("@Barang", Barang)
                .Parameters.AddWithValue("@Unit", Unit)
                .Parameters.AddWithValue("@Stock_Fisik", Stock_Fisik)
                .Parameters.AddWithValue("@Selisih", Selisih)
                .CommandText = "Delete FROM AturStock WHERE NoTrx=@NoTrx"
                ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "INSERT INTO AturStock VALUES (@NoTrx ,@Tanggal ,@Note1 ,@Note2 ,@Note3 ,@Note4 ,@Note5 ,@Lokasi ,@Barang ,@Unit ,@Stock_Fisik ,@Selisih)"
                ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    Private Sub ImportJurnal_Head()
        Dim NoTrx As String,
            Tanggal As Date,
            Note As String,
            Note2 As String,
            Kegiatan As String

        Proses = "Importing Transaksi Akuntansi"
        PBVal = 0

        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Jurnal_Head$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count

        For r As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1

            cmdSqlite.Parameters.Clear()
            NoTrx = DtExcel.Rows(r).Item(0).ToString
            Tanggal = Date.Parse(DtExcel.Rows(r).Item(1).ToString).Date
            Note = DtExcel.Rows(r).Item(2).ToString
            Note2 = DtExcel.Rows(r).Item(3).ToString
            Kegiatan = DtExcel.Rows(r).Item(4).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@Tanggal", CStr(Tanggal))
                .Parameters.AddWithValue("@Note", Note)
                .Parameters.AddWithValue("@Note2", Note2)
                .Parameters.AddWithValue("@Kegiatan", Kegiatan)
                .CommandText = "Delete FROM Jurnal_Head WHERE No_Trx=@NoTrx"
                ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "INSERT INTO Jurnal_Head VALUES (@NoTrx ,@Tanggal ,@Note ,@Note2 ,@Kegiatan)"
                ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    Private Sub ImportJurnal_Detail()
        Dim NoTrx As String,
            Tanggal As Date,
            Idx As String,
            Akun As String,
            Masuk As String,
            Keluar As String,
            Catatan As String,
            No_Trx_Ref As String,
            Kegiatan_Ref As String

        Proses = "Importing Transaksi Akuntansi"
        PBVal = 0

        OleDB = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ImportFileDialog.FileName & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1""")
        cmdExcel = New OleDb.OleDbDataAdapter("SELECT * FROM [Jurnal_Detail$]", OleDB)
        cmdExcel.TableMappings.Add("Table", "Temp_Excel")
        DsExcel = New DataSet
        cmdExcel.Fill(DsExcel)
        DtExcel = DsExcel.Tables("Temp_Excel")

        PBMax = DtExcel.Rows.Count

        For r As Integer = 0 To DtExcel.Rows.Count - 1
            PBVal += 1

            cmdSqlite.Parameters.Clear()
            NoTrx = DtExcel.Rows(r).Item(0).ToString
            Tanggal = Date.Parse(DtExcel.Rows(r).Item(1).ToString).Date
            Idx = DtExcel.Rows(r).Item(2).ToString
            Akun = DtExcel.Rows(r).Item(3).ToString
            Masuk = DtExcel.Rows(r).Item(4).ToString
            Keluar = DtExcel.Rows(r).Item(5).ToString
            Catatan = DtExcel.Rows(r).Item(6).ToString
            No_Trx_Ref = DtExcel.Rows(r).Item(7).ToString
            Kegiatan_Ref = DtExcel.Rows(r).Item(8).ToString

            With cmdSqlite
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@Tanggal", CStr(Tanggal))
                .Parameters.AddWithValue("@Idx", Idx)
                .Parameters.AddWithValue("@Akun", Akun)
                .Parameters.AddWithValue("@Masuk", Masuk)
                .Parameters.AddWithValue("@Keluar", Keluar)
                .Parameters.AddWithValue("@Catatan", Catatan)
                .Parameters.AddWithValue("@No_Trx_Ref", No_Trx_Ref)
                .Parameters.AddWithValue("@Kegiatan_Ref", Kegiatan_Ref)
                .CommandText = "Delete FROM Jurnal_Detail WHERE No_Trx=@NoTrx AND Idx=@Idx"
                ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "INSERT INTO Jurnal_Detail VALUES (@NoTrx ,@Tanggal ,@Idx ,@Akun ,@Masuk ,@Keluar ,@Catatan ,@No_Trx_Ref ,@Kegiatan_Ref)"
                ExecuteNonQuerySafe(cmdSqlite, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            BackgroundImport.ReportProgress(0)
        Next
    End Sub

    Private Sub BackgroundImport_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundImport.DoWork
        With cmdSqlite
            .CommandType = CommandType.Text
        End With

        If ichkBarang.Checked = True Then
            ImportBarang()
            ImportStock_A()
            ImportBarang_Berat_Satuan()
            ImportBarang_Multi_Harga()
            ImportBarang_Point()
            ImportBarang_Stock_Max()
        End If

        If ichkJenis.Checked = True Then
            ImportJenis()
        End If


        If ichkPromo.Checked = True Then
            ImportPromo_X_Head()
            ImportPromo_X_Free()
        End If

        If ichkCustomer.Checked = True Then
            ImportCustomer()
            ImportCustomer_Extended()
            ImportPoint()
        End If

        If ichkSupplier.Checked = True Then
            ImportSupplier()
        End If

        If ichkSalesman.Checked = True Then
            ImportSalesman()
        End If

        If ichkLokasi.Checked = True Then
            ImportLokasi()
        End If

        If ichkUser.Checked = True Then
            ImportUsers()
        End If

        If ichkHakAkses.Checked = True Then
            ImportHak_Akses()
        End If

        If ichkPerusahaan.Checked = True Then
            ImportSystem()
        End If

        If ichkAkun.Checked = True Then
            ImportAkun_Group()
            ImportAkun_Header()
            ImportAkun_Daftar()
        End If

        If ichkPenjualan.Checked = True Then
            ImportJualHead()
            ImportJualDetail()
            ImportCardDetail()
        End If

        If ichkSO.Checked = True Then
            ImportJualHeadOrder()
            ImportJualDetailOrder()
        End If

        If ichkPembelian.Checked = True Then
            ImportBeliHead()
            ImportBeliDetail()
        End If

        If ichkKasKeluar.Checked = True Then
            ImportJurnal_Kasir()
        End If

        If ichkPecahStok.Checked = True Then
            ImportPecahStock()
        End If

        If ichkTransferStok.Checked = True Then
            ImportStock_Transfer_Head()
            ImportStock_Transfer()
        End If

        If ichkReturJual.Checked = True Then
            ImportReturJualHead()
            ImportReturJual()
        End If

        If ichkreturBeli.Checked = True Then
            ImportReturBeliHead()
            ImportReturBeli()
        End If

        If ichkPiutang.Checked = True Then
            ImportPiutang()
        End If

        If ichkHutang.Checked = True Then
            ImportHutang()
        End If

        If ichkPenggunaanStok.Checked = True Then
            ImportPStockHead()
            ImportPStockDetail()
        End If

        If ichkStokOpname.Checked = True Then
            ImportAturStock()
        End If

        If ichkJurnal.Checked = True Then
            ImportJurnal_Head()
            ImportJurnal_Detail()
        End If

    End Sub

    Private Sub BackgroundImport_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundImport.ProgressChanged
        PB.Maximum = PBMax
        PB.Value = PBVal
        lblProcess.Text = Proses
    End Sub

    Private Sub BackgroundImport_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundImport.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            HandleError(e.Error, "N/A (Handled by Global)", "", True)
        Else
            MsgBox("Import Data Sukses", MsgBoxStyle.Information)
        End If
        lblProcess.Text = ""
    End Sub

    Private Sub btnDatabaseEngine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatabaseEngine.Click
        System.Diagnostics.Process.Start("https://drive.google.com/open?id=DRIVE_FILE_ID_PLACEHOLDER")
    End Sub
End Class
