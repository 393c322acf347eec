' Collects the tables ticked on the form into the dataset dsExported, and wires up the form's
' export, import and select-all controls. LoadData builds one command with three date parameters.
' For each ticked box it may first run cleanup UPDATE or DELETE statements through cmdUpdate, then
' it fills one DataSet table per source table, named after that table. Master groups are read
' whole; transaction groups are limited to the picked date range. The select-all handlers set the
' ticks that LoadData reads, btnExport_Click calls Export, and btnImport_Click starts
' BackgroundImport once a file is chosen.
Imports ExcelLibrary.SpreadSheet
Imports System.Data.SqlClient
Partial Public Class ExportImport
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "LoadData"
    ''' <summary>
    ''' Each ticked group runs its cleanup first and its SELECTs second, so the exported rows
    ''' already carry the cleaned values. A cleanup error is caught for that group and passed to
    ''' HandleError, and that group's SELECTs still run. A failing Fill is not caught here: it
    ''' leaves LoadData at once, and dsExported keeps only the tables filled before it.
    ''' </summary>
    Private Sub LoadData()
        ' DataSet.Clear removes the rows of every table but keeps the tables themselves. A table
        ' filled by an earlier run therefore stays in the dataset, empty, when its box is unticked
        ' this time. Rows are never doubled by running twice.
        dsExported.Clear()

        ' One command carries all three date parameters for every query below, and only
        ' CommandText changes between fills. The master-table queries reference none of the
        ' parameters, so the picked dates have no effect on them.
        cmdExported = New SqlClient.SqlCommand
        cmdExported.Connection = CONN.Open()
        cmdExported.CommandType = CommandType.Text
        ' @Dari and @Sampai are passed as the picker dates, so no culture-dependent text conversion
        ' takes place.
        cmdExported.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
        ' @Sampai is the end date at 00:00:00. Where a column holds a time of day, the queries
        ' bounded by @Sampai rather than @SampaiAkhir take an end-day row only if it is stamped at
        ' midnight. For example, with 1 to 31 March picked, a Piutang row at 31 March 09:00 is not
        ' read, while a JualHead row at the same time is.
        cmdExported.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        ' Setting the end date's time to 23:59:59 stretches the range to the last second of the end
        ' day. BETWEEN includes both ends, so a row stamped 14:30 on the end day falls inside. The
        ' value is passed as a DateTime, so no culture-dependent text conversion takes place.
        cmdExported.Parameters.AddWithValue("@SampaiAkhir", dtSampai.Value.Date.AddDays(1).AddSeconds(-1))
        ' The master groups start here and read their tables with no date filter. Barang's cleanup
        ' changes the live tables, not just the exported copy: commas in Nama become periods, and
        ' NULL Barcode becomes '' in every row, and these changes stay after the export.
        If chkBarang.Checked = True Then
            ' Both updates sit in one Try. If the first throws, the second is skipped, but the
            ' SELECTs after End Try still run, and they then read values that were not cleaned.
            Try
                With cmdUpdate
                    .CommandText = "UPDATE Barang SET Nama=REPLACE(Nama, ',', '.');"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE Barang_Multi_Harga SET Barcode='' WHERE Barcode IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            ' Each Fill gets a new adapter over the same command, with CommandText set just before
            ' it, so each adapter runs the text current at that moment. The second argument of
            ' Fill names the DataSet table, which here is kept equal to the source table.
            cmdExported.CommandText = "SELECT * FROM Barang"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Barang")
            cmdExported.CommandText = "SELECT * FROM Stock_Awal"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Stock_Awal")
            cmdExported.CommandText = "SELECT * FROM Barang_Berat_Satuan"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Barang_Berat_Satuan")
            cmdExported.CommandText = "SELECT * FROM Barang_Multi_Harga"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Barang_Multi_Harga")
            cmdExported.CommandText = "SELECT * FROM Barang_Point"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Barang_Point")
            cmdExported.CommandText = "SELECT * FROM Barang_Stock_Max"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Barang_Stock_Max")
        End If
        ' Commas in NamaJenis are replaced by periods across the whole Jenis table before it is
        ' read.
        If chkJenis.Checked = True Then
            Try
                With cmdUpdate
                    .CommandText = "UPDATE Jenis SET NamaJenis=REPLACE(NamaJenis, ',', '.');"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            cmdExported.CommandText = "SELECT * FROM Jenis"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Jenis")
        End If
        If chkPromo.Checked = True Then
            cmdExported.CommandText = "SELECT * FROM Promo_X_Head"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Promo_X_Head")
            cmdExported.CommandText = "SELECT * FROM Promo_X_Free"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Promo_X_Free")
        End If
        ' The Customer group fills three tables, Customer, Customer_Extended and Point, all read
        ' in full.
        If chkCustomer.Checked = True Then
            cmdExported.CommandText = "SELECT * FROM Customer"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Customer")
            cmdExported.CommandText = "SELECT * FROM Customer_Extended"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Customer_Extended")
            cmdExported.CommandText = "SELECT * FROM Point"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Point")
        End If
        If chkSupplier.Checked = True Then
            cmdExported.CommandText = "SELECT * FROM Supplier"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Supplier")
        End If
        If chkSalesman.Checked = True Then
            cmdExported.CommandText = "SELECT * FROM Salesman"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Salesman")
        End If
        If chkLokasi.Checked = True Then
            cmdExported.CommandText = "SELECT * FROM Lokasi"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Lokasi")
        End If
        ' Before Users is read, the cleanup sets NULL IDKomputer, DefaultKas and Salesman to ''
        ' and NULL Lokasi to 'TK'. All four updates share one Try, so a failure partway leaves the
        ' later columns unchanged for this export.
        If chkUser.Checked = True Then
            Try
                With cmdUpdate
                    .CommandText = "UPDATE Users SET IDKomputer='' WHERE IDKomputer IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE Users SET DefaultKas='' WHERE DefaultKas IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE Users SET Salesman='' WHERE Salesman IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE Users SET Lokasi='TK' WHERE Lokasi IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            cmdExported.CommandText = "SELECT * FROM Users"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Users")
        End If
        If chkHakAkses.Checked = True Then
            cmdExported.CommandText = "SELECT * FROM Hak_Akses"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Hak_Akses")
        End If
        ' The table named System is read in full, like the other master tables.
        If chkPerusahaan.Checked = True Then
            cmdExported.CommandText = "SELECT * FROM System"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "System")
        End If
        If chkAkun.Checked = True Then
            cmdExported.CommandText = "SELECT * FROM Akun_Daftar"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Akun_Daftar")
            cmdExported.CommandText = "SELECT * FROM Akun_Group"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Akun_Group")
            cmdExported.CommandText = "SELECT * FROM Akun_Header"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Akun_Header")
        End If
        ' The transaction groups start here, and every query below is bounded by the date
        ' parameters. The Point_Enabled update has no date filter, so it sets NULL to 1 in every
        ' JualDetail row, not only in the rows being exported.
        If chkPenjualan.Checked = True Then
            Try
                With cmdUpdate
                    .CommandText = "UPDATE JualDetail SET Point_Enabled=1 WHERE Point_Enabled IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            ' The head and detail queries each filter on their own date column (TglFaktur and
            ' TglFak). A detail row is taken because its own date is in range, not because its
            ' head was exported. Order By sets the row order in the filled DataTable.
            cmdExported.CommandText = "SELECT * FROM JualHead WHERE TglFaktur BETWEEN @Dari AND @SampaiAkhir Order By NoFaktur ASC"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "JualHead")
            cmdExported.CommandText = "SELECT * FROM JualDetail WHERE TglFak BETWEEN @Dari AND @SampaiAkhir  Order By NoFak ASC"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "JualDetail")
            ' Like the head and detail above, CardDetail uses @SampaiAkhir, the end of that day, as
            ' its end bound.
            cmdExported.CommandText = "SELECT * FROM CardDetail WHERE Tanggal BETWEEN @Dari AND @SampaiAkhir"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "CardDetail")
        End If

        ' The sales-order head and detail are filtered on TglOrder and TglFak and bounded by
        ' @SampaiAkhir, so they take the whole end day.
        If chkSO.Checked = True Then
            cmdExported.CommandText = "SELECT * FROM JualHeadOrder WHERE TglOrder BETWEEN @Dari AND @SampaiAkhir"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "JualHeadOrder")
            cmdExported.CommandText = "SELECT * FROM JualDetailOrder WHERE TglFak BETWEEN @Dari AND @SampaiAkhir"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "JualDetailOrder")
        End If
        If chkPembelian.Checked = True Then
            ' BeliHead and BeliDetail are both bounded by @SampaiAkhir, so on the end day the two
            ' tables are cut at the same point.
            cmdExported.CommandText = "SELECT * FROM BeliHead WHERE TglFaktur BETWEEN @Dari AND @SampaiAkhir"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "BeliHead")
            cmdExported.CommandText = "SELECT * FROM BeliDetail WHERE TglFak BETWEEN @Dari AND @SampaiAkhir"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "BeliDetail")
        End If
        If chkKasKeluar.Checked = True Then
            ' This query, like every query after it in LoadData, is bounded by @Sampai rather than
            ' @SampaiAkhir.
            cmdExported.CommandText = "SELECT * FROM Jurnal_Kasir WHERE Tgl_Trx BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, "Jurnal_Kasir")
        End If
        If chkPecahStok.Checked = True Then
            ' TableName is a fixed literal. It is both spliced into the SQL text and passed to
            ' Fill, so changing it renames the source table and the DataSet table together.
            Dim TableName As String = "PecahStock"
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)


        End If
        If chkTransferStok.Checked = True Then
            Dim TableName As String = "Stock_Transfer_Head"
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)

            ' TableName is reused for the group's second table. The head table is always filled
            ' before the detail table.
            TableName = "Stock_Transfer"
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)


        End If
        If chkReturJual.Checked = True Then
            Dim TableName As String = "ReturJualHead"
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)

            TableName = "ReturJual"
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)


        End If
        If chkreturBeli.Checked = True Then
            Dim TableName As String = "ReturBeliHead"
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)

            TableName = "ReturBeli"
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)


        End If

        ' NULL ID_Penjualan and User_ID are set to '' across the whole Piutang table before the
        ' dated SELECT, so rows outside the picked range are changed as well.
        If chkPiutang.Checked = True Then
            Dim TableName As String = "Piutang"
            Try
                With cmdUpdate
                    .CommandText = "UPDATE " & TableName & " SET ID_Penjualan='' WHERE ID_Penjualan IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE " & TableName & " SET User_ID='' WHERE User_ID IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE TglFaktur BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)


        End If
        ' Hutang follows the same pattern as Piutang, with Beli_ID and User_ID set to '' in every
        ' row where they are NULL.
        If chkHutang.Checked = True Then
            Dim TableName As String = "Hutang"
            Try
                With cmdUpdate
                    .CommandText = "UPDATE " & TableName & " SET Beli_ID='' WHERE Beli_ID IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE " & TableName & " SET User_ID='' WHERE User_ID IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE TglFaktur BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)


        End If
        ' The DELETE permanently removes PStockHead rows that have no Tanggal. Such rows could
        ' never be exported anyway, because BETWEEN never evaluates to true against NULL. The
        ' Customer and Point_Used updates also run over the whole table.
        If chkPenggunaanStok.Checked = True Then
            Dim TableName As String = "PStockHead"
            Try
                With cmdUpdate
                    .CommandText = "DELETE FROM " & TableName & " WHERE Tanggal IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE " & TableName & " SET Customer='' WHERE Customer IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE " & TableName & " SET Point_Used=0 WHERE Point_Used IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)

            ' PStockDetail has its own Try, so an error in the head cleanup does not stop the
            ' detail cleanup. The detail table only gets the Point_Used update, and none of its
            ' rows are deleted.
            TableName = "PStockDetail"
            Try
                With cmdUpdate
                    .CommandText = "UPDATE " & TableName & " SET Point_Used=0 WHERE Point_Used IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)


        End If
        ' As with PStockHead, AturStock rows without a Tanggal are deleted from the database
        ' before the dated read.
        If chkStokOpname.Checked = True Then
            Dim TableName As String = "AturStock"
            Try
                With cmdUpdate
                    .CommandText = "DELETE FROM " & TableName & " WHERE Tanggal IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)


        End If
        ' Jurnal_Head and Jurnal_Detail each delete their rows that have no Tanggal, in separate
        ' Try blocks, so one failing does not skip the other.
        If chkJurnal.Checked = True Then
            Dim TableName As String = "Jurnal_Head"
            Try
                With cmdUpdate
                    .CommandText = "DELETE FROM " & TableName & " WHERE Tanggal IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)

            TableName = "Jurnal_Detail"
            Try
                With cmdUpdate
                    .CommandText = "DELETE FROM " & TableName & " WHERE Tanggal IS NULL"
                    .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            cmdExported.CommandText = "SELECT * FROM " & TableName & " WHERE Tanggal BETWEEN @Dari AND @Sampai"
            daExported = New SqlClient.SqlDataAdapter(cmdExported)
            daExported.Fill(dsExported, TableName)
        End If

    End Sub
#End Region
    ''' <summary>
    ''' Export is called synchronously on the UI thread. The wait cursor stays until it returns, and
    ''' the form does not respond in the meantime.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Me.Cursor = Cursors.WaitCursor
        Call Export()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Ticking or unticking this box sets all eleven master boxes, the same groups LoadData reads
    ''' in full. Unticking it therefore clears any single choices made before. Setting Checked
    ''' raises a box's own CheckedChanged only when its value actually changes.
    ''' </summary>
    Private Sub chkSelectAllMaster_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectAllMaster.CheckedChanged
        If chkSelectAllMaster.Checked = True Then
            chkBarang.Checked = True
            chkJenis.Checked = True
            chkPromo.Checked = True
            chkCustomer.Checked = True
            chkSupplier.Checked = True
            chkSalesman.Checked = True
            chkLokasi.Checked = True
            chkUser.Checked = True
            chkHakAkses.Checked = True
            chkPerusahaan.Checked = True
            chkAkun.Checked = True
        Else
            chkBarang.Checked = False
            chkJenis.Checked = False
            chkPromo.Checked = False
            chkCustomer.Checked = False
            chkSupplier.Checked = False
            chkSalesman.Checked = False
            chkLokasi.Checked = False
            chkUser.Checked = False
            chkHakAkses.Checked = False
            chkPerusahaan.Checked = False
            chkAkun.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' This covers the thirteen transaction boxes, which are exactly the groups LoadData filters by
    ''' the date range. Unticking it clears all thirteen.
    ''' </summary>
    Private Sub chkSelextAllTransaksi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelextAllTransaksi.CheckedChanged
        If chkSelextAllTransaksi.Checked = True Then
            chkPenjualan.Checked = True
            chkSO.Checked = True
            chkPembelian.Checked = True
            chkKasKeluar.Checked = True
            chkPecahStok.Checked = True
            chkTransferStok.Checked = True
            chkReturJual.Checked = True
            chkreturBeli.Checked = True
            chkPiutang.Checked = True
            chkHutang.Checked = True
            chkPenggunaanStok.Checked = True
            chkStokOpname.Checked = True
            chkJurnal.Checked = True
        Else
            chkPenjualan.Checked = False
            chkSO.Checked = False
            chkPembelian.Checked = False
            chkKasKeluar.Checked = False
            chkPecahStok.Checked = False
            chkTransferStok.Checked = False
            chkReturJual.Checked = False
            chkreturBeli.Checked = False
            chkPiutang.Checked = False
            chkHutang.Checked = False
            chkPenggunaanStok.Checked = False
            chkStokOpname.Checked = False
            chkJurnal.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern as chkSelectAllMaster_CheckedChanged, over the eleven ichk
    ''' master boxes. The chk and ichk sets are independent, and ticking one set's select-all box
    ''' leaves the other set unchanged.
    ''' </summary>
    Private Sub ichkSelectAllMaster_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ichkSelectAllMaster.CheckedChanged
        If ichkSelectAllMaster.Checked = True Then
            ichkBarang.Checked = True
            ichkJenis.Checked = True
            ichkPromo.Checked = True
            ichkCustomer.Checked = True
            ichkSupplier.Checked = True
            ichkSalesman.Checked = True
            ichkLokasi.Checked = True
            ichkUser.Checked = True
            ichkHakAkses.Checked = True
            ichkPerusahaan.Checked = True
            ichkAkun.Checked = True
        Else
            ichkBarang.Checked = False
            ichkJenis.Checked = False
            ichkPromo.Checked = False
            ichkCustomer.Checked = False
            ichkSupplier.Checked = False
            ichkSalesman.Checked = False
            ichkLokasi.Checked = False
            ichkUser.Checked = False
            ichkHakAkses.Checked = False
            ichkPerusahaan.Checked = False
            ichkAkun.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' This sets or clears the thirteen ichk transaction boxes in the same way as
    ''' chkSelextAllTransaksi_CheckedChanged does for the chk set.
    ''' </summary>
    Private Sub ichkSelextAllTransaksi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ichkSelextAllTransaksi.CheckedChanged
        If ichkSelextAllTransaksi.Checked = True Then
            ichkPenjualan.Checked = True
            ichkSO.Checked = True
            ichkPembelian.Checked = True
            ichkKasKeluar.Checked = True
            ichkPecahStok.Checked = True
            ichkTransferStok.Checked = True
            ichkReturJual.Checked = True
            ichkreturBeli.Checked = True
            ichkPiutang.Checked = True
            ichkHutang.Checked = True
            ichkPenggunaanStok.Checked = True
            ichkStokOpname.Checked = True
            ichkJurnal.Checked = True
        Else
            ichkPenjualan.Checked = False
            ichkSO.Checked = False
            ichkPembelian.Checked = False
            ichkKasKeluar.Checked = False
            ichkPecahStok.Checked = False
            ichkTransferStok.Checked = False
            ichkReturJual.Checked = False
            ichkreturBeli.Checked = False
            ichkPiutang.Checked = False
            ichkHutang.Checked = False
            ichkPenggunaanStok.Checked = False
            ichkStokOpname.Checked = False
            ichkJurnal.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' The dialog is modal to this form, and any result other than OK leaves everything unchanged.
    ''' The import runs on BackgroundImport, so this handler returns at once. RunWorkerAsync needs
    ''' the worker to be idle and throws InvalidOperationException when it is still busy.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        If ImportFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            BackgroundImport.RunWorkerAsync()
        End If
    End Sub

End Class
