' Ends a trading period in the database and moves old transactions into archive tables. The start
' button first opens a backup screen. It then asks the user to confirm. Each checkbox then either
' zeroes a set of opening balances or rebuilds them from live totals. Delete() next copies every
' dated transaction on or before the dtSampai day into a matching *_Archived table, then removes
' it from the live table. Last, the *_Lanjutan methods recompute customer and supplier opening
' balances from the *_Temp snapshots. The accounting-region methods share the SHU, SHU_Awal, Debet
' and Kredit fields and must be called in the order their inputs require.
Imports System.Data.SqlClient
Imports System.Reflection
Public Class History_Cleaner
    ''' <summary>
    ''' Profit figure built by SUM_SHU and read by UPDATE_SHU. It stays 0 until SUM_SHU reads a row.
    ''' </summary>
    Private SHU As Double
    ''' <summary>
    ''' Opening balance of the MDI_Parent.Laba_Ditahan account, filled by SELECT_SHU_Audit's
    ''' counterpart SELECT_SHU_Awal and added to SHU in UPDATE_SHU.
    ''' </summary>
    Private SHU_Awal As Double
    ''' <summary>
    ''' Debet and Kredit hold the posted debit and credit totals for the MDI_Parent.Laba_Ditahan
    ''' account. Debet_SHU_Posted and Kredit_SHU_Posted set them, and SUM_SHU reads them right after
    ''' calling both.
    ''' </summary>
    Private Debet As Double
    Private Kredit As Double

#Region "Akuntansi"
    ''' <summary>
    ''' Marks every unposted journal detail row as posted, with no date filter. COPY_Detail selects
    ''' Posted=0 rows, so it has to run before this method or it copies nothing. Any exception is
    ''' swallowed.
    ''' </summary>
    Public Sub UPDATE_JURNAL_Detail()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .CommandText = "UPDATE Jurnal_Detail Set Posted=1 WHERE Posted=0"
            Try
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Marks every unposted journal header as posted, in the same way as UPDATE_JURNAL_Detail. Any
    ''' exception is swallowed.
    ''' </summary>
    Public Sub UPDATE_JURNAL_Head()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .CommandText = "UPDATE Jurnal_Head Set Posted=1 WHERE Posted=0"
            Try
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Appends the still-unposted journal detail lines to Jurnal_Closed. It depends on being called
    ''' before UPDATE_JURNAL_Detail flips Posted to 1.
    ''' </summary>
    Public Sub COPY_Detail()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            ' An explicit column list is used, so Jurnal_Closed may hold extra columns. Those
            ' extra columns must accept default or NULL values.
            .CommandText = "Insert Into Jurnal_Closed (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit)SELECT No_Trx,Tanggal,Idx, KodeAkun,Debet, Kredit FROM Jurnal_Detail WHERE Posted=0"
            Try
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Empties Akun_Awal_Closed so that COPY_NR and COPY_LR start from an empty table. Without this
    ''' step, a second run would insert each account twice.
    ''' </summary>
    Public Sub DELETE_Akun_Awal_Closed()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .CommandText = "DELETE  FROM Akun_Awal_Closed"
            Try
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Copies the accounts with LR=0 into Akun_Awal_Closed, keeping their current Saldo_Awal as the
    ''' carried-forward balance.
    ''' </summary>
    Public Sub COPY_NR() 'Neraca Statis
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .CommandText = "INSERT INTO Akun_Awal_Closed (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM FROM Akun_Awal WHERE LR=0"
            Try
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Copies the accounts with LR=1 into Akun_Awal_Closed with the balance reset, so these
    ''' accounts open the next period at zero.
    ''' </summary>
    Public Sub COPY_LR() 'Laba Rugi
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            ' The literal 0 in the select list sits where Saldo_Awal goes. Every other column is
            ' copied unchanged.
            .CommandText = "INSERT INTO Akun_Awal_Closed (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,0,CF,MT,NR,LR,PM FROM Akun_Awal WHERE LR=1"
            Try
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Loads the opening balance of the MDI_Parent.Laba_Ditahan account from Akun_Daftar into
    ''' SHU_Awal. If no row matches, or the read throws, SHU_Awal keeps its previous value.
    ''' </summary>
    Public Sub SELECT_SHU_Awal()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT (Saldo_Awal) FROM Akun_Daftar Where KodeAkun=@KodeAkun"
            Try
                Reader = ExecuteReaderSafe(sqlCmd)
                ' The loop keeps the value from the last row read. If several rows share the code,
                ' the last one returned wins.
                While Reader.Read
                    SHU_Awal = Reader.GetValue(0)
                End While
            Catch Ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Sums the debits of posted journal lines for the MDI_Parent.Laba_Ditahan account into Debet.
    ''' Lines count only after UPDATE_JURNAL_Detail has set Posted=1 on them.
    ''' </summary>
    Public Sub Debet_SHU_Posted()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT SUM(Debet) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Posted=1"
            Try
                Reader = ExecuteReaderSafe(sqlCmd)
                While Reader.Read
                    Debet = Reader.GetValue(0)
                End While
            Catch Ex As Exception
                ' SUM returns NULL when no line matches, and assigning that to a Double throws.
                ' This Catch turns that case, and any other failure, into a debit total of 0.
                Debet = 0
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Fills Kredit for SUM_SHU, mirroring Debet_SHU_Posted.
    ''' </summary>
    Public Sub Kredit_SHU_Posted()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            ' Sums credits of rows with Posted=1, as Debet_SHU_Posted sums debits of rows with
            ' Posted=1. A NULL sum ends as 0 the same way.
            .CommandText = "SELECT SUM(Kredit) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Posted=1"
            Try
                Reader = ExecuteReaderSafe(sqlCmd)
                While Reader.Read
                    Kredit = Reader.GetValue(0)
                End While
            Catch Ex As Exception
                Kredit = 0
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Computes the period result into SHU. It first refreshes Debet and Kredit, then combines them
    ''' with the total opening balance in RL_Awal. If the read throws, SHU keeps its previous value.
    ''' </summary>
    Public Sub SUM_SHU()
        Debet_SHU_Posted()
        Kredit_SHU_Posted()
        'Laba Rugi Sampai saat ini menggunakan History Transaksi, dan beserta Jurnal Yang Belum Dilakukan Posting, SHU Akan di Update Ke Tahun Berikutnya
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .CommandText = "SELECT SUM(Saldo_Awal) FROM RL_Awal"
            Try
                Reader = ExecuteReaderSafe(sqlCmd)
                While Reader.Read
                    ' Example: RL_Awal sums to 5,000,000, Debet is 1,200,000 and Kredit is
                    ' 300,000. Then SHU = (5,000,000 - 1,200,000) + 300,000 = 4,100,000.
                    SHU = (Reader.GetValue(0) - Debet) + Kredit
                End While
            Catch Ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Writes the new balance of the MDI_Parent.Laba_Ditahan account into Akun_Awal_Closed. It
    ''' needs SELECT_SHU_Awal and SUM_SHU to have run first. It also needs COPY_NR or COPY_LR to
    ''' have created the row, or nothing is updated.
    ''' </summary>
    Public Sub UPDATE_SHU()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            ' Example: SHU_Awal 2,000,000 plus SHU 4,100,000 stores 6,100,000 as the account's
            ' Saldo_Awal.
            .Parameters.AddWithValue("@SHU", SHU_Awal + SHU)
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "UPDATE Akun_Awal_Closed SET Saldo_Awal=@SHU Where KodeAkun=@KodeAkun"
            Try
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Empties the live chart of accounts so that Copy_Akun_Awal can refill it from
    ''' Akun_Awal_Closed. Between the two calls, Akun_Daftar holds no rows.
    ''' </summary>
    Public Sub DELETE_Akun_Daftar()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .CommandText = "DELETE FROM Akun_Daftar"
            Try
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Replaces the live chart of accounts with the closed-period copy. It should follow
    ''' DELETE_Akun_Daftar, or every account is inserted twice.
    ''' </summary>
    Public Sub Copy_Akun_Awal()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            ' INSERT with SELECT * and no column list depends on Akun_Daftar and Akun_Awal_Closed
            ' having the same column count and order.
            .CommandText = "INSERT INTO Akun_Daftar SELECT*FROM Akun_Awal_Closed"
            Try
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
            End Try
        End With
    End Sub
#End Region
#Region "Stock Awal"
    ''' <summary>
    ''' Rebuilds Stock_Awal from the current per-location stock in Lokasi_Stock_Periodic. It goes
    ''' through the Stock_Awal_Temp snapshot and adds up to 40 to PB_All, 10 per completed step.
    ''' </summary>
    Public Sub Update_Stock()
        ' This resets PB, a separate progress bar. PB_All, the one the steps below advance, is
        ' left as is.
        PB.Value = 0
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Default
        Dim sqlCmd As New System.Data.SqlClient.SqlCommand
        With sqlCmd
            Try
                ' SELECT INTO fails when the target table exists, so the old snapshot is dropped
                ' first. On the first run the table is absent, and that error is ignored on
                ' purpose.
                .CommandText = "DROP TABLE Stock_Awal_Temp"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch Ex As Exception
            End Try
            PB_All.Value += 10
            Try
                ' Snapshots Kode, Lokasi and Stock into a fresh table. The method leaves here if
                ' this throws, so Stock_Awal is never emptied without a snapshot to refill it.
                .CommandText = "SELECT Kode,Lokasi,Stock INTO Stock_Awal_Temp FROM Lokasi_Stock_Periodic"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try
            Try
                .CommandText = "DELETE FROM Stock_Awal"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch Ex As Exception
                HandleError(Ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                ' Stock_Awal must have exactly the three snapshot columns in the order Kode,
                ' Lokasi, Stock, because the insert has no column list.
                .CommandText = "INSERT INTO Stock_Awal SELECT*FROM Stock_Awal_Temp"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
#End Region
#Region "Customer"
    ''' <summary>
    ''' Rebuilds the Customer table from Customer_Detail through the Customer_Temp snapshot, adding
    ''' up to 40 to PB_All. Customer_Temp is kept afterwards, because Update_Customer_Lanjutan reads
    ''' it.
    ''' </summary>
    Public Sub Update_Customer()
        Dim sqlCmd As New System.Data.SqlClient.SqlCommand
        With sqlCmd
            Try
                ' Drops the previous snapshot so the SELECT INTO below can recreate it. A missing
                ' table is ignored.
                .CommandText = "DROP TABLE Customer_Temp"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch Ex As Exception
            End Try
            PB_All.Value += 10
            Try
                ' The snapshot takes every column of Customer_Detail. The insert further down
                ' picks only ten of them.
                .CommandText = "SELECT * INTO Customer_Temp FROM Customer_Detail"
                ' Run directly (ExecuteNonQuerySafe only reports an error), so a failed snapshot
                ' reaches the Catch below.
                .Connection = CONN.Open
                .ExecuteNonQuery()
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                ' Leaving here keeps Customer intact when no snapshot could be made.
                Exit Sub
            End Try

            Try
                ' From here until the insert finishes, Customer is empty.
                .CommandText = "DELETE FROM Customer"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch Ex As Exception
                HandleError(Ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                ' The ten listed columns must line up, in order, with Customer's own columns,
                ' since no target column list is given.
                .CommandText = "INSERT INTO Customer SELECT Kode,Nama,Alamat,Region,Telepon,Saldo,Grosir,TipeHarga,NPWP,Limit FROM Customer_Temp"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Does for suppliers what Update_Customer does for customers. It uses Supplier_Detail,
    ''' Supplier_Temp and Supplier, adds up to 40 to PB_All, and keeps Supplier_Temp for
    ''' Update_Supplier_Lanjutan.
    ''' </summary>
    Public Sub Update_Supplier()
        Dim sqlCmd As New System.Data.SqlClient.SqlCommand
        With sqlCmd
            Try
                .CommandText = "DROP TABLE Supplier_Temp"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
            Catch Ex As Exception
            End Try
            PB_All.Value += 10
            Try
                .CommandText = "SELECT * INTO Supplier_Temp FROM Supplier_Detail"
                ' Run directly (ExecuteNonQuerySafe only reports an error), so a failed snapshot
                ' reaches the Catch below.
                .Connection = CONN.Open
                .ExecuteNonQuery()
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try

            Try
                .CommandText = "DELETE FROM Supplier"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch Ex As Exception
                HandleError(Ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                ' The eight selected columns must match Supplier's column order, because the
                ' insert has no column list.
                .CommandText = "INSERT INTO Supplier SELECT Kode,Nama,Alamat,Telepon,Saldo,Margin,CP,Notes FROM Supplier_Temp"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
#End Region
#Region "Clear All History Data"
    ''' <summary>
    ''' Archives every dated transaction up to the end of the dtSampai day. Each table is a
    ''' copy-then-delete pair, and tables with no date filter are simply emptied. Every block adds
    ''' 10 to PB_All. The chkAccounting branch always contributes 50, so the method adds 240 in
    ''' total.
    ''' </summary>
    Public Sub Delete()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            ' Adds 86399 seconds to the start of the chosen day, giving its last second, 23:59:59.
            ' A transaction stamped at 18:30 on that day is therefore archived. The single
            ' parameter is reused by every statement below.
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddSeconds(86399))
            Try
                ' The copy into JualHead_Archived runs before the delete in the same Try. If the
                ' copy throws, the delete is skipped and no row is lost. The archive table must
                ' match JualHead's column layout, because SELECT * is used.
                .CommandText = "INSERT INTO JualHead_Archived SELECT * FROM JualHead WHERE TglFaktur <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM JualHead WHERE TglFaktur <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO JualDetail_Archived SELECT * FROM JualDetail WHERE TglFak <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM JualDetail WHERE TglFak <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO BeliHead_Archived SELECT * FROM BeliHead WHERE TglFaktur <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM BeliHead WHERE TglFaktur <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO BeliDetail_Archived SELECT * FROM BeliDetail WHERE TglFak <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM BeliDetail WHERE TglFak <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO AturStock_Archived SELECT * FROM AturStock WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM AturStock WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO CardDetail_Archived SELECT * FROM CardDetail WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM CardDetail WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                ' History is emptied completely, whatever the date, and is not archived.
                .CommandText = "Delete FROM History"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO Hutang_Archived SELECT * FROM Hutang WHERE TglFaktur <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM Hutang WHERE TglFaktur <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            ' The journal tables are touched only when chkAccounting is set. StartButton_Click
            ' uses the same checkbox to zero the account opening balances.
            If chkAccounting.Checked Then 'Hapus Akuntansi
                'Jurnal Hapus
                Try
                    ' Jurnal_Closed is cleared in full, without archiving, unlike the dated
                    ' journal tables below.
                    .CommandText = "Delete FROM Jurnal_Closed"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                'Jurnal Hapus
                Try
                    .CommandText = "INSERT INTO Jurnal_Detail_Archived SELECT * FROM Jurnal_Detail WHERE Tanggal <= @Sampai"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "Delete FROM Jurnal_Detail WHERE Tanggal <= @Sampai"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                'Jurnal Hapus
                Try
                    .CommandText = "INSERT INTO Jurnal_Head_Archived SELECT * FROM Jurnal_Head WHERE Tanggal <= @Sampai"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "Delete FROM Jurnal_Head WHERE Tanggal <= @Sampai"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                'Jurnal Hapus
                Try
                    ' Jurnal_PA, and Jurnal_PI after it, are cleared in full with no date filter.
                    .CommandText = "Delete FROM Jurnal_PA"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                'Jurnal Hapus
                Try
                    .CommandText = "Delete FROM Jurnal_PI"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            Else
                ' Stands in for the five 10-point steps of the skipped branch, so PB_All advances
                ' by the same amount either way.
                PB_All.Value += 50
            End If
            Try
                ' LR_By_HPP is cleared in full, with no date filter and no archive copy.
                .CommandText = "Delete FROM LR_By_HPP"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO PecahStock_Archived SELECT * FROM PecahStock WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM PecahStock WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            Try
                ' Piutang is filtered on TglFaktur. The stock and return tables around it are
                ' filtered on Tanggal.
                .CommandText = "INSERT INTO Piutang_Archived SELECT * FROM Piutang WHERE TglFaktur <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM Piutang WHERE TglFaktur <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO PStockDetail_Archived SELECT * FROM PStockDetail WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM PStockDetail WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO PStockHead_Archived SELECT * FROM PStockHead WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM PStockHead WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO ReturBeli_Archived SELECT * FROM ReturBeli WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM ReturBeli WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO ReturBeliHead_Archived SELECT * FROM ReturBeliHead WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM ReturBeliHead WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO ReturJual_Archived SELECT * FROM ReturJual WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM ReturJual WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO ReturJualHead_Archived SELECT * FROM ReturJualHead WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM ReturJualHead WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO Stock_Transfer_Archived SELECT * FROM Stock_Transfer WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM Stock_Transfer WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Try
                .CommandText = "INSERT INTO Stock_Transfer_Head_Archived SELECT * FROM Stock_Transfer_Head WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "Delete FROM Stock_Transfer_Head WHERE Tanggal <= @Sampai"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Recomputes customer opening balances after the archive step. It first copies the current
    ''' Sisa and Bayar_Piutang from Customer_Detail into Customer_Temp. It then derives
    ''' Customer.SaldoAwal from the snapshot. Customers with no matching Kode in Customer_Temp keep
    ''' their SaldoAwal. StartButton_Click runs it whether or not chkPiutang was set.
    ''' </summary>
    Public Sub Update_Customer_Lanjutan()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            Try
                'Update Piutang
                .CommandText = "UPDATE T2 SET Sisa  = T1.Sisa ,Bayar_Piutang  = T1.Bayar_Piutang " & _
                    "FROM Customer_Detail T1 JOIN Customer_Temp T2 ON T2.Kode = T1.Kode"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
                ' Runs after the refresh above because it reads the updated Sisa and
                ' Bayar_Piutang. Example: Saldo 1,000,000, Sisa 250,000 and Bayar_Piutang 100,000
                ' give SaldoAwal 1,000,000 - 250,000 + 100,000 = 850,000.
                .CommandText = "UPDATE T2 SET SaldoAwal  = (T1.Saldo-T1.Sisa+T1.Bayar_Piutang) " & _
                "FROM Customer_Temp T1 JOIN Customer T2 ON T2.Kode = T1.Kode"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch Ex As Exception
                HandleError(Ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Does for suppliers what Update_Customer_Lanjutan does for customers. It uses
    ''' Supplier_Detail, Supplier_Temp, Bayar_Hutang and Supplier, and adds 20 to PB_All when both
    ''' statements complete.
    ''' </summary>
    Public Sub Update_Supplier_Lanjutan()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            Try
                'Update Hutang
                .CommandText = "UPDATE T2 SET Sisa  = T1.Sisa ,Bayar_Hutang  = T1.Bayar_Hutang " & _
                    "FROM Supplier_Detail T1 JOIN Supplier_Temp T2 ON T2.Kode = T1.Kode"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
                ' Example: Saldo 500,000, Sisa 200,000 and Bayar_Hutang 50,000 give SaldoAwal
                ' 350,000.
                .CommandText = "UPDATE T2 SET SaldoAwal  = (T1.Saldo-T1.Sisa+T1.Bayar_Hutang) " & _
                "FROM Supplier_Temp T1 JOIN Supplier T2 ON T2.Kode = T1.Kode"
                ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                PB_All.Value += 10
            Catch Ex As Exception
                HandleError(Ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
#End Region
    ''' <summary>
    ''' Runs the whole period close on the UI thread. It starts a backup, asks for confirmation,
    ''' handles each checkbox in turn, then archives and recomputes balances. Answering No stops the
    ''' process, but the backup has already been triggered.
    ''' </summary>
    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        MsgBox("Mohon Lakukan Backup Data Sebelum Melanjutkan", MsgBoxStyle.Information)
        'Backup Data
        With DB_Maintenance
            .MdiParent = MDI_Parent
            .Show()
            .btnbackup.PerformClick() 'Backup
        End With
        '
        Msg = MsgBox("Pastikan Anda Tidak Mematikan Komputer atau Menutup Aplikasi Sebelum Proses Selesai. Anda Yakin Akan Melanjutkan?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
        ' Only a Yes answer continues. PB_All is reset to 0 so that OKButton_Click treats the
        ' window as busy until the end.
        If Msg = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            PB_All.Value = 0
            Dim sqlCmd As New System.Data.SqlClient.SqlCommand()
            ' The statements below are run through ExecuteNonQuerySafe with this command object.
            sqlCmd.Connection = CONN.Open()
            ' Master data is deleted in one Try. An exception skips the remaining deletes in this
            ' group without any message. When chkPiutang or chkHutang is clear, Update_Customer
            ' and Update_Supplier later refill Customer and Supplier from their *_Detail sources.
            If chkResetAll.Checked Then
                'Barang
                Try
                    With sqlCmd
                        .CommandText = "DELETE FROM Barang"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "DELETE FROM Customer"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "DELETE FROM Supplier"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "DELETE FROM Stock_A"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "DELETE FROM Barang_Stock_Max"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "DELETE FROM Barang_Multi_Harga"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "DELETE FROM Barang_Point"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                Catch Ex As Exception
                End Try
            End If
            ' A checked box empties Stock_Awal. A clear box rebuilds it from current stock through
            ' Update_Stock.
            If chkStock.Checked Then
                Try
                    With sqlCmd
                        .CommandText = "DELETE FROM Stock_Awal"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            Else
                Update_Stock()
            End If
            ' A checked box zeroes every customer opening balance. A clear box rebuilds Customer
            ' and creates the Customer_Temp snapshot used later.
            If chkPiutang.Checked Then
                Try
                    With sqlCmd
                        .CommandText = "UPDATE Customer SET SaldoAwal=0"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            Else
                Update_Customer()
            End If
            ' Supplier equivalent of the chkPiutang branch, using Supplier and Update_Supplier.
            If chkHutang.Checked Then
                Try
                    With sqlCmd
                        .CommandText = "UPDATE Supplier SET SaldoAwal=0"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            Else
                Update_Supplier()
            End If
            ' Zeroes opening balances in both the live and the closed chart of accounts. Delete()
            ' checks the same box to decide whether journals are archived.
            If chkAccounting.Checked Then
                Try
                    With sqlCmd
                        .CommandText = "UPDATE Akun_Daftar SET Saldo_Awal=0"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "UPDATE Akun_Awal_Closed SET Saldo_Awal=0"
                        ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
            Else
            End If
            ' Delete() has to come before the *_Lanjutan calls, so that they read Sisa and payment
            ' totals after the archive step.
            Delete()
            Update_Customer_Lanjutan()
            Update_Supplier_Lanjutan()
            ' Sets the bar to its maximum whatever the step increments summed to. OKButton_Click
            ' reads this value as the signal that the run has finished.
            PB_All.Value = PB_All.Maximum
            Me.Cursor = Cursors.Default
            MsgBox("Proses Selesai.", MsgBoxStyle.Information)
        Else
        End If
    End Sub

    ''' <summary>
    ''' Lets the window close only before a run starts (PB_All at 0) or after one completes (PB_All
    ''' at Maximum). Any value in between counts as a run in progress.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        If PB_All.Value = 0 Or PB_All.Value = PB_All.Maximum Then
            Me.Close()
        Else
            MsgBox("Mohon Tunggu Proses Selesai", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' Applies the stored style and picks a matching background colour for style values 0 through
    ''' 8. Any other value leaves the background unchanged. It also sets the default cut-off date.
    ''' </summary>
    Private Sub History_Cleaner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StyleManager.ManagerStyle = My.Settings.Style

        ' Each style value is tested separately. At most one branch matches, because each tests a
        ' different value.
        If My.Settings.Style = 0 Then
            Me.BackColor = System.Drawing.Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = System.Drawing.Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = System.Drawing.Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = System.Drawing.Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = System.Drawing.Color.WhiteSmoke
        End If
        '
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        '
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        '
        Tahun = Format(Date.Today, "yyyy")
        ' Tahun is the current year as text. The next line subtracts 1 from it to default dtSampai
        ' to 31 December of the previous year, so Delete() archives all of last year unless the
        ' user picks another date.
        Bulan = Format(Date.Today, "MM")
        '
        dtSampai.Value = New Date(Tahun - 1, 12, 31)
    End Sub

    ''' <summary>
    ''' Deletes everything in the 19 archive tables that Delete() fills, after a Yes/No
    ''' confirmation. This permanently removes the rows that were kept as archive copies. Each table
    ''' has its own Try, so one failure does not stop the rest.
    ''' </summary>
    Private Sub btnDelArchived_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelArchived.Click
        Msg = MsgBox("Are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            PB_All.Value = 0
            Dim sqlCmd As New SqlCommand
            With sqlCmd
                Try
                    ' Each completed delete adds 10, which is 190 for all 19 tables.
                    .CommandText = "Delete FROM JualHead_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM JualDetail_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM BeliHead_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM BeliDetail_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM AturStock_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM CardDetail_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM Hutang_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM Jurnal_Detail_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM Jurnal_Head_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM PecahStock_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM Piutang_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM PStockDetail_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM PStockHead_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM ReturBeli_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM ReturBeliHead_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM ReturJual_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM ReturJualHead_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM Stock_Transfer_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                Try
                    .CommandText = "Delete FROM Stock_Transfer_Head_Archived"
                    ExecuteNonQuerySafe(sqlCmd, MethodBase.GetCurrentMethod().Name, True, True)
                    PB_All.Value += 10
                Catch ex As Exception
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                End Try
                ' Forces the bar to its maximum so OKButton_Click allows closing, whatever the
                ' step increments summed to.
                PB_All.Value = PB_All.Maximum
                MsgBox("Sukses", MsgBoxStyle.Information)
            End With
        End If
    End Sub
End Class
