' Shared helpers for a sales and stock application backed by SQL Server, kept in one module so
' forms can call them directly. Most methods read or fill module-level state declared elsewhere,
' such as the cached item table dtFBarang, the report cryRpt, the shared Reader, the point totals
' and the company header fields, so call order matters. Refresh_Barang refills the item cache
' before its price and range tables, CrDBLogin needs cryRpt loaded first, and Update_Point writes
' whatever the Hitung_Point methods last computed. Database access goes through the SQL_Safe
' helpers and DTCreate, which loads query results into caller-owned tables. Other parts format
' numbers and dates, write Excel workbooks, queue sync and Telegram rows, log errors to a daily
' file and read version data from a small JSON text.
Imports System.Data.SqlClient
Imports ExcelLibrary
Imports ExcelLibrary.SpreadSheet

Module Fungsi

#Region "KHUSUS DLM MODUL"

    ''' <summary>
    ''' Any value that is Nothing, DBNull, blank after trimming or not a number comes back as 0, so
    ''' callers can sum grid or reader cells without checks; a real zero and unreadable text cannot
    ''' be told apart.
    ''' </summary>
    Public Function SafeDecimal(value As Object) As Decimal
        If value Is Nothing OrElse value Is DBNull.Value Then
            Return 0
        End If

        Dim strValue As String = value.ToString().Trim()

        ' Kalau kosong return 0
        If strValue = "" Then
            Return 0
        End If

        ' Coba convert
        Dim result As Decimal
        ' Decimal.TryParse here uses the current culture, so whether "1,5" reads as one and a half
        ' or as fifteen depends on the machine's regional settings.
        If Decimal.TryParse(strValue, result) Then
            Return result
        Else
            Return 0
        End If
    End Function

    ' Text for a DataView RowFilter LIKE pattern: [, ], * and % are wrapped in brackets so they match
    ' themselves (the apostrophe is the caller's).
    Public Function EscapeLike(ByVal Text As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In Text
            ' Each of the four characters becomes a one-character bracket set, so "50%*" turns
            ' into "50[%][*]" and the filter treats them as literals.
            If c = "["c OrElse c = "]"c OrElse c = "*"c OrElse c = "%"c Then
                sb.Append("[").Append(c).Append("]")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function


    ''' <summary>
    ''' Spells a whole number in Indonesian words by splitting off the largest unit and recursing on
    ''' the quotient and the remainder. Every piece starts with a space, so results carry a leading
    ''' space, and a zero remainder adds one more: 2519 gives " Dua Ribu Lima Ratus Sembilan Belas",
    ''' while 20 gives " Dua Puluh ". Input must be zero or more, since the first branch indexes the
    ''' array directly; values from one quadrillion up return an empty string.
    ''' </summary>
    Public Function Terbilang(nilai As Long) As String
        Dim satuan() As String = {"", "Satu", "Dua", "Tiga", "Empat", "Lima", "Enam", "Tujuh", "Delapan", "Sembilan", "Sepuluh", "Sebelas"}

        ' Zero to eleven are looked up directly; ten and eleven sit in the table because Sepuluh
        ' and Sebelas do not follow the Belas pattern.
        If nilai < 12 Then
            Return " " & satuan(nilai)
        ElseIf nilai < 20 Then
            ' Twelve to nineteen reuse the units word, so 17 becomes Terbilang(7) plus " Belas",
            ' that is " Tujuh Belas".
            Return Terbilang(nilai - 10) & " Belas"
        ElseIf nilai < 100 Then
            Return Terbilang(nilai \ 10) & " Puluh" & Terbilang(nilai Mod 10)
        ElseIf nilai < 200 Then
            ' One hundred to 199 use the single word Seratus instead of "Satu Ratus"; Seribu below
            ' follows the same rule for 1000 to 1999.
            Return " Seratus" & Terbilang(nilai - 100)
        ElseIf nilai < 1000 Then
            Return Terbilang(nilai \ 100) & " Ratus" & Terbilang(nilai Mod 100)
        ElseIf nilai < 2000 Then
            Return " Seribu" & Terbilang(nilai - 1000)
        ElseIf nilai < 1000000 Then
            Return Terbilang(nilai \ 1000) & " Ribu" & Terbilang(nilai Mod 1000)
        ElseIf nilai < 1000000000 Then
            Return Terbilang(nilai \ 1000000) & " Juta" & Terbilang(nilai Mod 1000000)
        ElseIf nilai < 1000000000000 Then
            ' Milyar covers 10^9 up to 10^12, Trilyun covers 10^12 up to 10^15, and the quotient
            ' of each is spelled by the same recursion, so 3,000,000,000 gives " Tiga Milyar ".
            Return Terbilang(nilai \ 1000000000) & " Milyar" & Terbilang(nilai Mod 1000000000)
        ElseIf nilai < 1000000000000000 Then
            Return Terbilang(nilai \ 1000000000000) & " Trilyun" & Terbilang(nilai Mod 1000000000000)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Only the day moves; the time of day of the input is kept, so the 17th at 14:30 gives the 1st
    ''' of the same month at 14:30.
    ''' </summary>
    Public Function GetFirstDayOfMonth(ByVal dtDate As Date) As Date
        'set return value to the first day of the month
        'for any date passed in to the method

        'create a return date value
        Dim dtReturn As Date

        'set the return date to the passed in date
        dtReturn = dtDate

        'set the date to the first day of the month by
        '  subtracting the number of days that have passed
        '  in the current month.
        dtReturn = dtReturn.AddDays(-(dtReturn.Day - 1))

        'return the first day of the month
        Return dtReturn

    End Function

    ''' <summary>
    ''' The result is built with New Date, so its time of day is always midnight, unlike
    ''' GetFirstDayOfMonth.
    ''' </summary>
    Public Function GetLastDayOfMonth(ByVal dtDate As Date) As Date
        'set return value to the last day of the month
        'for any date passed in to the method

        'create a return date value
        Dim dtReturn As Date

        'set the return date to the passed in date
        dtReturn = New Date(dtDate.Year, dtDate.Month, 1)

        'set the date to the last day of the month by
        '  first adding a month to the date (to move it
        '  to the next month) and then subtracting the
        '  number of days that have passed in the current
        '  month.  this has the effect of moving it to the
        '  last day of the passed in month.
        dtReturn = dtReturn.AddMonths(1)
        ' After AddMonths the day is always 1, so this subtracts exactly one day: any date in
        ' April gives 1 May, then 30 April; a February date gives 28 or 29 as the year requires.
        dtReturn = dtReturn.AddDays(-dtReturn.Day)

        'return the last day of the month
        Return dtReturn

    End Function

    ''' <summary>
    ''' Points every table of the shared cryRpt, and of its subreports, at the configured database,
    ''' but only under SQL Server Authentication; in the other mode nothing is applied and the
    ''' report keeps the logon stored in it. Call it after cryRpt has been loaded and before the
    ''' report is shown.
    ''' </summary>
    Public Sub CrDBLogin()
        Dim Info As New CrystalDecisions.Shared.ConnectionInfo
        With Info
            .ServerName = "Brirovia"
            .DatabaseName = My.Settings.DBName
            If My.Settings.Authentication = "SQL Server Authentication" Then
                .UserID = My.Settings.UserID
                .Password = My.Settings.Password
                SetDBLogon(Info)
                ConfigSubReport(cryRpt, Info)
            Else

            End If
        End With
    End Sub
    ''' <summary>
    ''' Each table's current LogOnInfo is fetched into the shared crtableLogoninfo, given the new
    ''' connection and applied back, so logon settings other than the connection stay as the report
    ''' had them.
    ''' </summary>
    Private Sub SetDBLogon(ByVal ConnInfo As CrystalDecisions.Shared.ConnectionInfo)
        Dim tables As CrystalDecisions.CrystalReports.Engine.Tables = cryRpt.Database.Tables
        For Each aTable As CrystalDecisions.CrystalReports.Engine.Table In tables
            crtableLogoninfo = aTable.LogOnInfo
            crtableLogoninfo.ConnectionInfo = ConnInfo
            aTable.ApplyLogOnInfo(crtableLogoninfo)
        Next
    End Sub
    ''' <summary>
    ''' Applies the same logon to every subreport table; any exception is swallowed, so a failure
    ''' here leaves the main report's logon in place and the caller never sees it.
    ''' </summary>
    Private Sub ConfigSubReport(ByVal report As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal info As CrystalDecisions.Shared.ConnectionInfo)
        Dim subReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Try

            For Each subReport In report.Subreports
                For Each table In subReport.Database.Tables
                    table.LogOnInfo.ConnectionInfo = info
                    table.ApplyLogOnInfo(table.LogOnInfo)
                Next
            Next

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Empty, missing or "No Printer" names leave the current default untouched.
    ''' </summary>
    Public Sub SET_DEFAULT_PRINTER(PrinterName As String)
        If (PrinterName Is Nothing OrElse PrinterName = "") OrElse PrinterName = "No Printer" Then Exit Sub

        Try
            ' /y = Memaksa sebagai Default Printer
            ' /n = Printer yang akan di-set sebagai default
            ' 5000 = 5 detik untuk menuggu keberhasilan setting ini
            Shell(String.Format("rundll32 printui.dll,PrintUIEntry /y /n ""{0}""", PrinterName.Replace("""", "")), vbHide, True, 5000)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads company name, tax number, address, phone and promo text into shared fields. If the
    ''' table holds several rows, the last one wins; with none, the fields keep their earlier
    ''' values. Any read error sets the text fields to "-" and the promo to empty.
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            .CommandText = "SELECT (NamaPerusahaan),(NPWP),(Alamat),(Tlp),(Promo) FROM System"
        End With
        ' The reader is opened outside the Try, so a failure to open it reaches the caller instead
        ' of setting the placeholders.
        Reader = SQL_Safe.ExecuteReaderSafe(cmdSystem)
        Try
            While Reader.Read
                Naper = Reader("NamaPerusahaan")
                NPWP = Reader("NPWP")
                Alamat = Reader("Alamat")
                Telpon = Reader("Tlp")
                Promo = Reader("Promo")
            End While
            Reader.Close()

        Catch ex As Exception
            Naper = "-"
            NPWP = "-"
            Alamat = "-"
            Telpon = "-"
            Promo = ""
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the next document number as Prefix, then Terminal_ID, then the date stamp of strTanggal
    ''' (today when empty), then a zero-padded counter, all padded out to MaxLenght characters. For
    ''' example, Prefix "J", Terminal_ID "01" and a six-character yyMMdd stamp give a nine-character
    ''' stamp part; with MaxLenght 12, three digits remain, so after "...007" the next number is
    ''' "...008". When nothing matches yet, the counter starts at 1.
    ''' </summary>
    Public Function GET_NEW_NUM(ByVal ColName As String, ByVal tblName As String, Optional ByVal MaxLenght As Integer = 12, Optional ByVal Prefix As String = "", Optional ByVal YearFormat As String = "yy", Optional ByVal strTanggal As String = "", Optional ByVal CustomDateFormat As String = "")
        ' The date part of the stamp decides when the counter restarts: yyMMdd by default restarts
        ' it each day, yyMM under the Bulanan setting restarts it each month, and a
        ' CustomDateFormat replaces both.
        Dim strFormatTanggal As String
        If CustomDateFormat = "" Then
            If My.Settings.Reset_Faktur <> "Bulanan" Then
                strFormatTanggal = YearFormat & "MMdd"
            Else
                strFormatTanggal = YearFormat & "MM"
            End If
        Else
            strFormatTanggal = CustomDateFormat
        End If
        Dim strTanggalDipakai As DateTime
        If strTanggal = "" Then
            strTanggalDipakai = Today
        Else
            ' A supplied date string is parsed with the current culture, so it must be in a form
            ' the machine's regional settings accept.
            strTanggalDipakai = Convert.ToDateTime(strTanggal)
        End If
        Dim LZ, LastNum As Integer
        Dim Zeros As String = ""
        Dim Leading As String
        Dim Number As Integer
        ' Terminal_ID sits inside the stamp, so each terminal keeps its own sequence and never
        ' matches another terminal's prefix.
        Dim Concat_String As String = Prefix & My.Settings.Terminal_ID & Format(strTanggalDipakai, strFormatTanggal)
        Dim Concat_String_Len As Integer = Concat_String.Length
        ' ColName and tblName are pasted into the SQL text. ColName is bracketed inside MAX but
        ' not inside LEFT, so both must be plain identifiers. The match length equals the stamp
        ' length, so only numbers issued under this stamp are counted.
        Dim cmdNewNum As New SqlCommand("SELECT MAX([" & ColName & "]) AS MaxID FROM " & tblName & " WITH (UPDLOCK, HOLDLOCK) WHERE LEFT (" & ColName & "," & Concat_String_Len & ")=@Prefix", CONN.Open)
        cmdNewNum.Parameters.AddWithValue("@Prefix", Concat_String)
        ' UPDLOCK and HOLDLOCK lock the matched key range for the length of whatever transaction
        ' surrounds this statement on the connection.
        Dim result As Object = cmdNewNum.ExecuteScalar
        If result Is DBNull.Value Then
            ' Leading gets the string "1", so the padding below counts it as one digit.
            Number = 1
            Leading = 1
        Else
            ' The stamp is cut off the front and the remaining digits are converted to Integer:
            ' with a nine-character stamp, a maximum ending in "041" leaves "041", which becomes
            ' 41 and then 42.
            Number = result.Remove(0, Concat_String_Len)
            Number = Number + 1
            Leading = Number.ToString
        End If
        LZ = Leading.Length
        ' LastNum is the counter width: MaxLenght 12 minus a nine-character stamp leaves 3, so 42
        ' is padded with one zero to "042". The counter must fit that width; a fourth digit makes
        ' the zero count negative and Insert throws.
        LastNum = MaxLenght - Concat_String_Len
        Dim str As New System.Text.StringBuilder(LastNum)
        str.Insert(0, "0", LastNum - LZ)
        Zeros = str.ToString
        Leading = Concat_String & Zeros & Number.ToString()
        Return Leading
    End Function
    ''' <summary>
    ''' Removes rows that repeat the same pair of key values, leaving one per pair, using the
    ''' DuplicateRemover table as scratch space that is emptied before and after. Table and column
    ''' names are pasted into the SQL text, so they must be plain identifiers.
    ''' </summary>
    Public Sub DuplicateRemover(ByVal TblName As String, ByVal KeyCol As String, ByVal Keycol2 As String)
        Try
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = "DELETE FROM DuplicateRemover"
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' The insert is positional, so the scratch table's columns, read back later as
                ' Trx, Idx and Cnt, receive the two key values and the count whatever KeyCol and
                ' Keycol2 are called.
                .CommandText = "INSERT INTO DuplicateRemover SELECT " & KeyCol & "," & Keycol2 & ",COUNT(*) AS Cnt FROM " & TblName & "  GROUP BY " & KeyCol & "," & Keycol2 & " HAVING COUNT(*) > 1"
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            Dim dtdup As New DataTable
            DTCreate("SELECT * FROM DuplicateRemover", dtdup)
            If dtdup.Rows.Count > 0 Then
                Dim CMDDEL As New SqlCommand
                CMDDEL.Connection = CONN.Open
                For Each drw As DataRow In dtdup.Rows
                    With CMDDEL
                        ' Deleting Cnt minus one rows keeps exactly one: a pair found three times
                        ' gives DELETE Top(2), and the two deleted rows can be any two of the
                        ' three.
                        .CommandText = "DELETE Top(" & (drw("Cnt")) - 1 & ") FROM " & TblName & " Where " & KeyCol & "=@Trx And " & Keycol2 & "=@Idx"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Trx", drw("Trx"))
                        .Parameters.AddWithValue("@Idx", drw("Idx"))
                        SQL_Safe.ExecuteNonQuerySafe(CMDDEL, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                Next
                With CMDDEL
                    .CommandText = "DELETE FROM DuplicateRemover"
                    SQL_Safe.ExecuteNonQuerySafe(CMDDEL, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Makes the Stock table mirror Lokasi_Stock: existing location and item pairs get their
    ''' quantity overwritten, then pairs missing from Stock are inserted. Pairs present only in
    ''' Stock are left as they are.
    ''' </summary>
    Public Sub Process_Stock_Unused(ByVal AllTrx As Boolean, ByVal Refresh As Boolean, ByVal RemoveDuplicate As Boolean)
        Try
            Dim cmd As New SqlCommand
            With cmd
                ' Lets pending window messages run before the database work starts.
                Application.DoEvents()
                .CommandType = CommandType.Text
                .CommandText = "UPDATE T2 SET Stock  = T1.Stock FROM Lokasi_Stock T1 JOIN Stock T2 ON T2.Lokasi = T1.Lokasi AND T2.Kode=T1.Kode"
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "INSERT INTO Stock (Lokasi, Kode, Stock) SELECT Lokasi_Stock .Lokasi, Lokasi_Stock.Kode, Lokasi_Stock.Stock FROM Lokasi_Stock LEFT JOIN Stock on Stock.Lokasi  = Lokasi_Stock.Lokasi AND Stock.Kode  = Lokasi_Stock.Kode WHERE Stock.Lokasi IS NULL"
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            ' With Refresh set, the cached item table and its price tables are reloaded so screens
            ' see the new quantities.
            If Refresh = True Then
                Refresh_Barang()
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Applies each row's Qty to Stock for its Lokasi and Kodebrg: Jual subtracts and Beli adds;
    ''' any other Param changes nothing. A pair with no Stock row updates zero rows and no row is
    ''' created. The same command is reused, so its parameters are cleared before each row.
    ''' </summary>
    Public Sub Update_Lokasi_Stock(ByVal dt As DataTable, ByVal Param As String)
        Dim cmd As New SqlCommand
        With cmd
            For Each Drow As DataRow In dt.Rows
                Dim Lokasi As String = Drow("Lokasi")
                Dim Kodebrg As String = Drow("Kodebrg")
                Dim Lokstck As String = Lokasi & Kodebrg
                Dim QTY As Double = Drow("Qty")
                If Param = "Jual" Then
                    .CommandText = "Update Stock SET Stock=Stock-@Qty WHERE Lokasi=@Lokasi AND Kode=@Kode"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Qty", QTY)
                    .Parameters.AddWithValue("@Lokasi", Lokasi)
                    .Parameters.AddWithValue("@Kode", Kodebrg)
                    SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ElseIf Param = "Beli" Then
                    .CommandText = "Update Stock SET Stock=Stock+@Qty WHERE Lokasi=@Lokasi AND Kode=@Kode"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Qty", QTY)
                    .Parameters.AddWithValue("@Lokasi", Lokasi)
                    .Parameters.AddWithValue("@Kode", Kodebrg)
                    SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End If

            Next
        End With
    End Sub

    ''' <summary>
    ''' Reloads the shared item cache dtFBarang, then the multi-price and range tables, so all three
    ''' are read together. With MultiLocation off, only the configured location's rows plus rows
    ''' without a location are loaded; the location code is pasted into the text, so it must not
    ''' contain an apostrophe.
    ''' </summary>
    Public Sub Refresh_Barang()
        Try
            If My.Settings.MultiLocation = True Then
                strSQLBarang = "SELECT Lokasi,Kode,Nama,HPP,Harga,Harga_G,Harga_GS,Harga_DO,Stock,Satuan,Status,BKP,Keterangan,Satuan_G,Stock_A,Disc,Stock_Minimum,Consignor,Stocked,Gambar,Point_Enabled,Promo_X,QP,Ongkos_Kerja,Jenis " & vbCrLf & _
                "                FROM Barangs_Multilokasi Order By Status DESC, Nama ASC"
            Else
                strSQLBarang = "SELECT Lokasi,Kode,Nama,HPP,Harga,Harga_G,Harga_GS,Harga_DO,Stock,Satuan,Status,BKP,Keterangan,Satuan_G,Stock_A,Disc,Stock_Minimum,Consignor,Stocked,Gambar,Point_Enabled,Promo_X,QP,Ongkos_Kerja,Jenis " & vbCrLf & _
                "                FROM Barangs_Multilokasi WHERE Lokasi='" & My.Settings.Location & "' OR Lokasi IS NULL Order By Status DESC, Nama ASC"
            End If
            DTCreate(strSQLBarang, dtFBarang)
            GET_MultiHarga()
            GET_MultiRange()

        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
    Public Sub GET_MultiHarga()
        Try
            strSQLFMultiHarga = "Select * From Barang_Multi_Harga_Q"
            DTCreate(strSQLFMultiHarga, dtFMultiHarga)
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Can only switch ShowMemberPrice off: when it is on and the cache has items, it stays on if
    ''' any item's Harga differs from one of its three other prices and is saved as off otherwise.
    ''' Once off, this method leaves it off.
    ''' </summary>
    Public Sub CekMemberPrice()
        If My.Settings.ShowMemberPrice = True Then
            If dtFBarang.Rows.Count > 0 Then
                Dim filterstr As String = "Harga<>Harga_G OR Harga<>Harga_GS OR HARGA<>Harga_DO"
                ' The sort order has no effect on the count; only the filter matters.
                Dim FilteredDV As New DataView(dtFBarang, filterstr, "Status DESC,Nama Asc", DataViewRowState.CurrentRows)
                If FilteredDV.Count > 0 Then
                    My.Settings.ShowMemberPrice = True
                    My.Settings.Save()
                Else
                    My.Settings.ShowMemberPrice = False
                    My.Settings.Save()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears the shared range table before Load so repeated calls replace its rows instead of
    ''' adding to them.
    ''' </summary>
    Public Sub GET_MultiRange()
        Try
            strSQLFMultiRange = "Select * From Barang_Multi_Range"
            Using cmdQL As New SqlCommand(strSQLFMultiRange, CONN.Open)
                Using RD As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmdQL)
                    dtFMultiRange.Clear()
                    dtFMultiRange.Load(RD)
                End Using
            End Using
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Patches the cached stock of one item without reloading. AcceptChanges makes the edit the
    ''' row's original state, so it is not seen as a pending change. A missing item, or a code or
    ''' location containing an apostrophe, ends in the empty Catch, so nothing changes and no error
    ''' is shown.
    ''' </summary>
    Public Sub Update_Stock(ByVal Kode As String, ByVal Lokasi As String, ByVal Stock As Double)
        Try
            Dim drSt() As DataRow = dtFBarang.Select("Kode = '" & Kode & "' AND Lokasi='" & Lokasi & "'")
            drSt(0)("Stock") = Stock
            dtFBarang.AcceptChanges()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' After a Yes, exports two check lists to Brirovia_Log.xls beside the program: sales heads
    ''' whose net total differs from paid plus remaining, and purchase-return heads whose head
    ''' amount differs from the detail sum. Only the purchase returns are corrected: each head's
    ''' Nominal is set to its detail sum and the journal is reprocessed for that day. Sales
    ''' mismatches are only exported.
    ''' </summary>
    Public Sub Cek_Integrity_JualHead()
        Msg = MsgBox("Export Log?", vbQuestion + vbYesNo)
        If Msg = vbYes Then
            Dim dtSum As New DataTable
            DTCreate("SELECT * FROM JualHead WHERE (Total-Discount-Disc_Akhir+Charge)<>(Bayar+Sisa)", dtSum)
            Dim dtsum_rettbe As New DataTable
            DTCreate("SELECT * FROM ReturBeli_HeadDetail WHERE Head<>Detail Order By Tanggal ASC", dtsum_rettbe)
            Dim ds As New DataSet
            ' The unnamed tables get the DataSet's default names, which WriteXLSMultiSheet uses as
            ' sheet names.
            ds.Tables.Add(dtSum)
            ds.Tables.Add(dtsum_rettbe)
            WriteXLSMultiSheet(Application.StartupPath & "\Brirovia_Log.xls", ds)
            Dim cmdjual_lunas As New SqlCommand
            With cmdjual_lunas
                For Each drw As DataRow In dtsum_rettbe.Rows
                    With cmdjual_lunas
                        .CommandText = "UPDATE ReturBeliHead Set Nominal=@Nominal WHERE NoTrx=@NoTrx"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Nominal", drw("Detail"))
                        .Parameters.AddWithValue("@NoTrx", drw("NoTrx"))
                        SQL_Safe.ExecuteNonQuerySafe(cmdjual_lunas, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With

                    ' Drives the journal form as a user would: open it under the MDI parent, set
                    ' both date pickers to the return's date and click Proses, whose handler runs
                    ' before the loop moves on. Several returns on the same day each trigger their
                    ' own run.
                    With Proses_Jurnal
                        .MdiParent = MDI_Parent
                        .Show()
                        .dtDari.Value = drw("Tanggal")
                        .dtSampai.Value = .dtDari.Value
                        .btnProses.PerformClick()

                    End With
                Next
            End With

            ' Opens the workbook with whatever program Windows has registered for .xls files.
            Process.Start(Application.StartupPath & "\Brirovia_Log.xls")
        End If
    End Sub

    ''' <summary>
    ''' Sets Point_Added and Point from the sale total. A new sale adds floor((grand total minus
    ''' point discount, point charge and non-point amount) divided by the conversion) to LastPoint:
    ''' 150000 minus 10000 discount and 20000 non-point, divided by 10000, gives 12. When editing,
    ''' the earlier sale's share is first taken off OldPoint through the same divide-and-floor. A
    ''' grand total that will not convert leaves Point_Added at 0 and Point at LastPoint.
    ''' </summary>
    Public Sub Hitung_Point_Added()
        If My.Settings.Point_Enabled <> True Then Exit Sub
        Try
            If Sales.Jenis_Sales = "New" Then
                Point_Added = Math.Floor(((CDbl(Sales.txtGrandTotal.Text)) - PointDiscount - PointCharge - Non_Point) / Point_Conversion_Individual)
                Point = LastPoint + Point_Added
            Else
                LastPoint = OldPoint - Math.Floor(((OldPoint_Added) - Non_Point) / Point_Conversion_Individual)
                Point_Added = Math.Floor(((CDbl(Sales.txtGrandTotal.Text)) - PointDiscount - PointCharge - Non_Point) / Point_Conversion_Individual)
                Point = LastPoint + Point_Added
            End If

        Catch ex As Exception
            Point_Added = 0
            Point = LastPoint
        End Try
    End Sub

    ''' <summary>
    ''' Takes the earlier sale's share off LastPoint through the same divide-and-floor; unlike
    ''' Hitung_Point_Added there is no error handler.
    ''' </summary>
    Public Sub Hitung_Point_Berkurang()
        If My.Settings.Point_Enabled <> True Then Exit Sub

        Point = LastPoint - Math.Floor(((OldPoint_Added) - Non_Point) / Point_Conversion_Individual)
    End Sub

    ''' <summary>
    ''' Adds Point_Added, run through the same subtraction and divide-and-floor, to LastPoint.
    ''' </summary>
    Public Sub Hitung_Point_Bertambah()
        If My.Settings.Point_Enabled <> True Then Exit Sub

        Point = LastPoint + Math.Floor(((Point_Added) - Non_Point) / Point_Conversion_Individual)
    End Sub

    ''' <summary>
    ''' Writes the shared Point to the member in Point_Kode_C and queues that row for upload, so one
    ''' of the Hitung_Point methods must have set Point first. A member with no Point row updates
    ''' nothing but is still queued.
    ''' </summary>
    Public Sub Update_Point()
        If My.Settings.Point_Enabled <> True Then Exit Sub


        Dim cmdPoint As New SqlCommand

        Try

            With cmdPoint
                .CommandText = "UPDATE Point SET Point=@Point Where Kode=@Kode"
                .Parameters.AddWithValue("@Point", Point)
                .Parameters.AddWithValue("@Kode", Point_Kode_C)
                SQL_Safe.ExecuteNonQuerySafe(cmdPoint, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            Uploader_INS("Point", "Kode", Point_Kode_C)
        Catch ex As Exception
            HandleError(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Writes each table of the set to its own worksheet, all named SheetName, with column names in
    ''' row 0 and data from row 1. Returns True after saving and showing a success message, or False
    ''' after HandleError.
    ''' </summary>
    Public Function WriteXLSFile(ByVal pFileName As String, ByVal pDataSet As DataSet, SheetName As String)
        Try

            Dim strXlsFile As String = pFileName

            Dim objWorkBook As ExcelLibrary.SpreadSheet.Workbook
            Dim objWorkSheet As ExcelLibrary.SpreadSheet.Worksheet

            objWorkBook = New ExcelLibrary.SpreadSheet.Workbook()

            Const cAppTitle As String = "Export to Excel"
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim str As String = String.Empty
            Dim dblValue As Double = 0.0
            Dim lngValue As Integer = 0
            Dim dtValue As DateTime
            Dim dgGrid As DataGrid
            Dim TotRows, SheetNo, TotSheets As Integer
            TotRows = 0 : SheetNo = 0 : TotSheets = 0

            ' And evaluates both sides, so a Nothing data set fails on .Tables, ends in the Catch
            ' and returns False.
            If pDataSet IsNot Nothing And pDataSet.Tables.Count > 0 Then

                For Each dt As DataTable In pDataSet.Tables

                    TotSheets += 1
                    i = 0
                    j = 0

                    objWorkSheet = New ExcelLibrary.SpreadSheet.Worksheet(SheetName)

                    For Each dc As DataColumn In dt.Columns
                        objWorkSheet.Cells(i, j) = New ExcelLibrary.SpreadSheet.Cell(dc.ColumnName)
                        j = j + 1
                    Next

                    i = 1

                    For Each dr As DataRow In dt.Rows
                        j = 0

                        For Each dc As DataColumn In dt.Columns
                            str = dr(dc.ColumnName).ToString()

                            ' Dates go through a current-culture string and back; a DBNull date
                            ' fails to parse and is written as DateTime.MinValue.
                            If dc.DataType Is GetType(DateTime) Then
                                DateTime.TryParse(str, dtValue)
                                objWorkSheet.Cells(i, j) = New ExcelLibrary.SpreadSheet.Cell(dtValue, "yyyy-MM-dd")
                            Else
                                objWorkSheet.Cells(i, j) = New ExcelLibrary.SpreadSheet.Cell(dr(dc.ColumnName))
                            End If
                            j = j + 1
                        Next
                        i = i + 1
                    Next

                    objWorkBook.Worksheets.Add(objWorkSheet)
                    ' i ends at the row count plus the header, so one table of ten rows adds 11.
                    TotRows += i
                Next

            End If

            ' Under 100 written rows in total, an extra sheet named Sheet X with blank cells in
            ' rows 1 to 99 of the first column is added before saving.
            If TotRows < 100 Then
                objWorkSheet = New ExcelLibrary.SpreadSheet.Worksheet("Sheet X")
                SheetNo = 1
                Do While SheetNo < 100
                    objWorkSheet.Cells(SheetNo, 0) = New ExcelLibrary.SpreadSheet.Cell(" ")
                    SheetNo = SheetNo + 1
                Loop
                objWorkBook.Worksheets.Add(objWorkSheet)
            End If

            objWorkBook.Save(strXlsFile)
            MsgBox("Export Data Sukses", vbInformation)
            Return True
        Catch ex As Exception
            HandleError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like WriteXLSFile, but each sheet takes its table's TableName, dates keep their time,
    ''' and no success message is shown, leaving that to the caller.
    ''' </summary>
    Public Function WriteXLSMultiSheet(ByVal pFileName As String, ByVal pDataSet As DataSet)
        Try

            Dim strXlsFile As String = pFileName

            Dim objWorkBook As ExcelLibrary.SpreadSheet.Workbook
            Dim objWorkSheet As ExcelLibrary.SpreadSheet.Worksheet

            objWorkBook = New ExcelLibrary.SpreadSheet.Workbook()

            Const cAppTitle As String = "Export to Excel"
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim str As String = String.Empty
            Dim dblValue As Double = 0.0
            Dim lngValue As Integer = 0
            Dim TotRows, SheetNo, TotSheets As Integer
            TotRows = 0 : SheetNo = 0 : TotSheets = 0

            If pDataSet IsNot Nothing And pDataSet.Tables.Count > 0 Then

                For Each dt As DataTable In pDataSet.Tables

                    TotSheets += 1

                    objWorkSheet = New ExcelLibrary.SpreadSheet.Worksheet(dt.TableName)

                    For Each dc As DataColumn In dt.Columns
                        objWorkSheet.Cells(i, j) = New ExcelLibrary.SpreadSheet.Cell(dc.ColumnName)
                        j = j + 1
                    Next

                    i = 1

                    For Each dr As DataRow In dt.Rows
                        j = 0

                        For Each dc As DataColumn In dt.Columns

                            If dc.DataType Is GetType(DateTime) Then
                                ' The DateTime value is passed as it is, with a format that keeps
                                ' the time.
                                objWorkSheet.Cells(i, j) = New ExcelLibrary.SpreadSheet.Cell(dr(dc.ColumnName), "yyyy-MM-dd HH:mm:ss")
                            Else
                                objWorkSheet.Cells(i, j) = New ExcelLibrary.SpreadSheet.Cell(dr(dc.ColumnName))
                            End If
                            j = j + 1
                        Next
                        i = i + 1
                    Next

                    objWorkBook.Worksheets.Add(objWorkSheet)
                    TotRows += i
                    ' Row and column counters restart so the next table's header lands in row 0,
                    ' column 0.
                    i = 0
                    j = 0
                Next

            End If

            If TotRows < 100 Then
                objWorkSheet = New ExcelLibrary.SpreadSheet.Worksheet("Sheet X")
                SheetNo = 1
                Do While SheetNo < 100
                    objWorkSheet.Cells(SheetNo, 0) = New ExcelLibrary.SpreadSheet.Cell(" ")
                    SheetNo = SheetNo + 1
                Loop
                objWorkBook.Worksheets.Add(objWorkSheet)
            End If

            objWorkBook.Save(strXlsFile)
            Return True
        Catch ex As Exception
            HandleError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Single-table variant of WriteXLSFile with no handler, so save or cell errors reach the
    ''' caller; a Nothing table produces a workbook holding only the filler sheet.
    ''' </summary>
    Public Function WriteXLSFile_dt(ByVal pFileName As String, ByVal dt As DataTable, SheetName As String)

        Dim strXlsFile As String = pFileName

        Dim objWorkBook As ExcelLibrary.SpreadSheet.Workbook
        Dim objWorkSheet As ExcelLibrary.SpreadSheet.Worksheet

        objWorkBook = New ExcelLibrary.SpreadSheet.Workbook()

        Const cAppTitle As String = "Export to Excel"
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim str As String = String.Empty
        Dim dblValue As Double = 0.0
        Dim lngValue As Integer = 0
        Dim dtValue As DateTime
        Dim dgGrid As DataGrid
        Dim TotRows, SheetNo, TotSheets As Integer
        TotRows = 0 : SheetNo = 0 : TotSheets = 0

        If dt IsNot Nothing Then

            TotSheets += 1

            objWorkSheet = New ExcelLibrary.SpreadSheet.Worksheet(SheetName)

            For Each dc As DataColumn In dt.Columns
                objWorkSheet.Cells(i, j) = New ExcelLibrary.SpreadSheet.Cell(dc.ColumnName)
                j = j + 1
            Next

            i = 1

            For Each dr As DataRow In dt.Rows
                j = 0

                For Each dc As DataColumn In dt.Columns
                    str = dr(dc.ColumnName).ToString()

                    If dc.DataType Is GetType(DateTime) Then
                        DateTime.TryParse(str, dtValue)
                        objWorkSheet.Cells(i, j) = New ExcelLibrary.SpreadSheet.Cell(dtValue, "yyyy-MM-dd")
                    Else
                        objWorkSheet.Cells(i, j) = New ExcelLibrary.SpreadSheet.Cell(dr(dc.ColumnName))
                    End If
                    j = j + 1
                Next
                i = i + 1
            Next

            objWorkBook.Worksheets.Add(objWorkSheet)
            TotRows += i

        End If

        If TotRows < 100 Then
            objWorkSheet = New ExcelLibrary.SpreadSheet.Worksheet("Sheet X")
            SheetNo = 1
            Do While SheetNo < 100
                objWorkSheet.Cells(SheetNo, 0) = New ExcelLibrary.SpreadSheet.Cell(" ")
                SheetNo = SheetNo + 1
            Loop
            objWorkBook.Worksheets.Add(objWorkSheet)
        End If

        objWorkBook.Save(strXlsFile)
        Return True
    End Function

    ''' <summary>
    ''' Sets the isLogin flag of one user row to the given status; errors are logged and shown, not
    ''' thrown.
    ''' </summary>
    Public Sub isLoginUpdate_Backup(ByVal UserID As String, ByVal LoginStatus As Integer)
        Try
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = "UPDATE Users SET isLogin=@isLogin WHERE User_ID=@UserID"
                .Parameters.AddWithValue("@isLogin", LoginStatus)
                .Parameters.AddWithValue("@UserID", UserID)
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex)

        End Try
    End Sub

#End Region
#Region "INTEGRASI TELEGRAM"
    ''' <summary>
    ''' Appends one line to Telegram\UserSetting.txt under the program folder; AppendAllText creates
    ''' the file if needed, and any error, such as a missing folder, is ignored.
    ''' </summary>
    Public Sub SettingWrite(ByVal Text As String)
        Try
            Dim strTXTFile As String = Application.StartupPath & "\Telegram\UserSetting.txt"
            System.IO.File.AppendAllText(strTXTFile, Text & Environment.NewLine)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Deletes the same settings file; errors are ignored.
    ''' </summary>
    Public Sub SettingDelete()
        Try
            Dim strTXTFile As String = Application.StartupPath & "\Telegram\UserSetting.txt"
            System.IO.File.Delete(strTXTFile)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns a formatted string, so the timestamp reaches SQL Server as text and not as a
    ''' DateTime parameter.
    ''' </summary>
    Private Function FormatInsertTanggal(ByVal Value)
        Return Format(Value, "yyyy/MM/dd HH:mm:ss")
    End Function
    ''' <summary>
    ''' Only queues a row in Telegram_queue; nothing is sent here. The insert names no columns, so
    ''' the table's columns must be in the order timestamp, sender, message, RKM, NoTrx, Tipe.
    ''' </summary>
    Public Sub SEND_Telegram(ByVal SenderUID As String, ByVal Message As String, ByVal RKM As String, ByVal NoTrx As String, ByVal Tipe As String)
        Try
            Dim cmd As New SqlCommand
            With cmd
                .CommandText = "insert Telegram_queue values(@Tanggal,@SenderUID,@Message,@RKM,@NoTrx,@Tipe)"
                .Parameters.AddWithValue("@Tanggal", FormatInsertTanggal(Now))
                .Parameters.AddWithValue("@SenderUID", SenderUID)
                .Parameters.AddWithValue("@Message", Message)
                .Parameters.AddWithValue("@RKM", RKM)
                .Parameters.AddWithValue("@NoTrx", NoTrx)
                .Parameters.AddWithValue("@Tipe", Tipe)
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' There is no handler here, so a failed delete reaches the caller.
    ''' </summary>
    Public Sub DELETE_Inbox(ByVal NoTrx As String, ByVal Tipe As String)
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE FROM Telegram_Inbox WHERE NoTrx=@NoTrx AND Tipe=@Tipe"
            .Parameters.AddWithValue("@NoTrx", NoTrx)
            .Parameters.AddWithValue("@Tipe", Tipe)
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub

    ''' <summary>
    ''' Turns the first inbox reply for a transaction and type into the two shared flags. The reply
    ''' is upper-cased and its first word is taken, splitting on spaces, tabs, line breaks, commas,
    ''' periods and exclamation marks: " y." yields Y and authorizes, "no!" yields NO and refuses.
    ''' Any other first word, such as OK, leaves both flags as they were; no reply clears both.
    ''' </summary>
    Public Sub ReadOtorisasi(ByVal NoTrx As String, ByVal Tipe As String)
        Dim Reader As SqlDataReader
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "SELECT * FROM Telegram_Inbox WHERE NoTrx=@NoTrx AND Tipe=@Tipe"
            .Parameters.AddWithValue("@NoTrx", NoTrx)
            .Parameters.AddWithValue("@Tipe", Tipe)
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)

            If Reader.Read Then
                Dim Comment As String = Reader("Pesan")
                Dim Kata() As String = Comment.Trim().ToUpper().Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf, ","c, "."c, "!"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim Jawaban As String = If(Kata.Length > 0, Kata(0), "")
                If Jawaban = "YES" OrElse Jawaban = "Y" Then
                    Telegram_Autorizhed = True
                    Telegram_UnAutorizhed = False
                ElseIf Jawaban = "NO" OrElse Jawaban = "N" Then
                    Telegram_Autorizhed = False
                    Telegram_UnAutorizhed = True
                End If
            Else
                Telegram_Autorizhed = False
                Telegram_UnAutorizhed = False
            End If
            Reader.Close()
        End With
    End Sub

#End Region
#Region "ISI DATATABLE"
    ''' <summary>
    ''' Sets the shared StatusLokasi to whether a Lokasi row with this code exists; any database
    ''' error counts as not found.
    ''' </summary>
    Public Sub CEK_Lokasi(ByVal Lokasi As String)
        Dim Reader As SqlDataReader
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select * From Lokasi WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", Lokasi)
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    StatusLokasi = True
                Else
                    StatusLokasi = False
                End If
                Reader.Close()
            Catch ex As Exception
                StatusLokasi = False
            End Try
        End With
    End Sub
    ''' <summary>
    ''' This and the following startup loaders fill shared lookup tables, clearing them first so
    ''' reloads replace rows, and log errors without a message box.
    ''' </summary>
    Public Sub SELECT_Lokasi_Startup()
        Try
            Dim s As String = "Select * From Lokasi"
            Using cmd As New SqlCommand(s, CONN.Open)
                Using adp As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
                    dtLokasi.Clear()
                    dtLokasi.Load(adp)
                End Using
            End Using
        Catch ex As Exception
            HandleError(ex, , , False)
        End Try
    End Sub
    Public Sub SELECT_Akun_Startup()
        Try
            Dim s As String = "Select * From Akun_Daftar Where CF=1"
            Using cmd As New SqlCommand(s, CONN.Open)
                Using adp As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
                    dtAkun.Clear()
                    dtAkun.Load(adp)
                End Using
            End Using
        Catch ex As Exception
            HandleError(ex, , , False)
        End Try
    End Sub
    Public Sub SELECT_Akun_Bank_Startup()
        Try
            ' Loads the same CF=1 accounts as SELECT_Akun_Startup minus those whose name contains
            ' Kas, ordered by account code.
            Dim s As String = "Select * From Akun_Daftar Where CF=1 AND NamaAkun Not Like '%Kas%' Order By KodeAkun"
            Using cmd As New SqlCommand(s, CONN.Open)
                Using adp As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
                    dtAkunBank.Clear()
                    dtAkunBank.Load(adp)
                End Using
            End Using
        Catch ex As Exception
            HandleError(ex, , , False)
        End Try
    End Sub
    Public Sub SELECT_Supplier_Startup()
        Dim dr As DataRow
        Try
            Dim s As String = "Select Kode,Nama From Supplier Order By Nama"
            Using cmd As New SqlCommand(s, CONN.Open)
                Using adp As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
                    dtSupplierStartup.Clear()
                    dtSupplierStartup.Load(adp)
                End Using
            End Using
            ' The extra row at index 0 has an empty Kode and the text TAMPILKAN SEMUA, so a list
            ' bound to this table starts with an entry whose empty code stands for every supplier.
            dr = dtSupplierStartup.NewRow
            Try
                dr("Kode") = "" : dr("Nama") = "TAMPILKAN SEMUA"
            Catch ex As Exception
                ' Rethrown so the outer handler logs it.
                Throw ex
            End Try
            dtSupplierStartup.Rows.InsertAt(dr, 0)
        Catch ex As Exception
            HandleError(ex, , , False)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the caller's table in place and returns that same instance. The command has no
    ''' connection of its own and is handed to SQL_Safe.ExecuteReaderSafe as it is. On error a
    ''' message box is shown instead of an exception; the reader is closed and the command disposed
    ''' in every case.
    ''' </summary>
    Public Function DTCreate(ByVal strSQL As String, ByVal dt As DataTable) As DataTable
        Dim reader As SqlDataReader = Nothing
        Dim cmd As New SqlCommand(strSQL)

        Try
            reader = SQL_Safe.ExecuteReaderSafe(cmd)
            dt.Clear()
            dt.Load(reader)
        Catch ex As Exception
            MsgBox("Error DTCreate: " & ex.Message)
        Finally
            If reader IsNot Nothing Then reader.Close()
            cmd.Dispose()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' The name the linked DB_Uploader (002's file) reads the local database by: same as DTCreate.
    ''' </summary>
    Public Function DTCreateL(ByVal strSQL As String, ByVal dt As DataTable) As DataTable
        Return DTCreate(strSQL, dt)
    End Function
    ''' <summary>
    ''' Returns a new DataSet holding one table named dsNames filled by the query; errors reach the
    ''' caller.
    ''' </summary>
    Public Function DataTableFromAdapter(ByVal strSQL As String, ByVal dsNames As String) As DataSet
        Dim ds As New DataSet
        Using cmd As New SqlCommand(strSQL, CONN.Open)
            Using adapter As New SqlDataAdapter(cmd)
                ds.Clear()
                adapter.Fill(ds, dsNames)
            End Using
        End Using
        Return ds
    End Function

#End Region
    ''' <summary>
    ''' Queues a changed row for sync, and rows of Stock are never queued. When RelayServer is on
    ''' and the Server setting contains the relay host text, every location also gets a download
    ''' entry through Downloader_INS. With SemiOnlineDB on, one DataUploader row is added; KeyCol2
    ''' and KeyVal2 are not stored in it.
    ''' </summary>
    Public Sub Uploader_INS(ByVal TableName As String, ByVal KeyCol As String, ByVal KeyVal As String, Optional ByVal Method As String = "Insert", Optional ByVal KeyCol2 As String = "", Optional ByVal KeyVal2 As String = "")
        If TableName = "Stock" Then Exit Sub
        If My.Settings.RelayServer = True And My.Settings.Server.Contains("relay.example") Then
            Downloader_INS(TableName, KeyCol, KeyVal, Method, KeyCol2, KeyVal2)
        End If

        If My.Settings.SemiOnlineDB = True Then
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "INSERT INTO DataUploader (TableName, KeyCol, KeyVal, Method) VALUES (@TableName,@KeyCol,@KeyVal,@Method)"
                    .Parameters.AddWithValue("@TableName", TableName)
                    .Parameters.AddWithValue("@KeyCol", KeyCol)
                    .Parameters.AddWithValue("@KeyVal", KeyVal)
                    .Parameters.AddWithValue("@Method", Method)
                    SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                HandleError(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds one DataDownloader row per location in GlobalVariable.dtLokasi, so
    ''' SELECT_Lokasi_Startup must have loaded it; an empty table queues nothing. Stock rows are
    ''' skipped, and parameters are cleared on each pass because the command is reused.
    ''' </summary>
    Public Sub Downloader_INS(ByVal TableName As String, ByVal KeyCol As String, ByVal KeyVal As String, Optional ByVal Method As String = "Insert", Optional ByVal KeyCol2 As String = "", Optional ByVal KeyVal2 As String = "")
        If TableName = "Stock" Then Exit Sub
        Try
            Dim cmd As New SqlCommand
            With cmd
                For Each dr As DataRow In GlobalVariable.dtLokasi.Rows
                    .CommandText = "INSERT INTO DataDownloader (TableName, KeyCol, KeyVal, Method, KeyCol2, KeyVal2, Lokasi) VALUES (@TableName,@KeyCol,@KeyVal,@Method,@KeyCol2,@KeyVal2,@Lokasi)"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@TableName", TableName)
                    .Parameters.AddWithValue("@KeyCol", KeyCol)
                    .Parameters.AddWithValue("@KeyVal", KeyVal)
                    .Parameters.AddWithValue("@Method", Method)
                    .Parameters.AddWithValue("@KeyCol2", KeyCol2)
                    .Parameters.AddWithValue("@KeyVal2", KeyVal2)
                    .Parameters.AddWithValue("@Lokasi", dr("Kode"))
                    SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Next
            End With
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds a single DataDownloader row for the given location only, and only with SemiOnlineDB on;
    ''' unlike the other two queue methods, it does not skip Stock.
    ''' </summary>
    Public Sub Downloader_INS_Transfer(ByVal TableName As String, ByVal KeyCol As String, ByVal KeyVal As String, ByVal Lokasi As String, Optional ByVal Method As String = "Insert", Optional ByVal KeyCol2 As String = "", Optional ByVal KeyVal2 As String = "")
        Try
            If My.Settings.SemiOnlineDB = True Then
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "INSERT INTO DataDownloader (TableName, KeyCol, KeyVal, Method, KeyCol2, KeyVal2, Lokasi) VALUES (@TableName,@KeyCol,@KeyVal,@Method,@KeyCol2,@KeyVal2,@Lokasi)"
                    .Parameters.AddWithValue("@TableName", TableName)
                    .Parameters.AddWithValue("@KeyCol", KeyCol)
                    .Parameters.AddWithValue("@KeyVal", KeyVal)
                    .Parameters.AddWithValue("@Method", Method)
                    .Parameters.AddWithValue("@KeyCol2", KeyCol2)
                    .Parameters.AddWithValue("@KeyVal2", KeyVal2)
                    .Parameters.AddWithValue("@Lokasi", Lokasi)
                    SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With SemiOnlineDB on, records a sync event once per distinct combination of type, action,
    ''' table, key and message.
    ''' </summary>
    Public Sub Sync_Log(ByVal Tipe As String, ByVal Action As String, ByVal TableName As String, ByVal KeyVal As String, ByVal Msg As String)

        If My.Settings.SemiOnlineDB = True Then
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .CommandText = "INSERT INTO Sync_Log VALUES ('" & Now & "'," & Tipe & "','" & Action & "','" & TableName & "','" & KeyVal & "','" & Msg & "')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Tipe", Tipe)
                    .Parameters.AddWithValue("@Action", Action)
                    .Parameters.AddWithValue("@TableName", TableName)
                    .Parameters.AddWithValue("@KeyVal", KeyVal)
                    .Parameters.AddWithValue("@Msg", Msg)
                    .Parameters.AddWithValue("@Tanggal", Now)
                    ' This parameterized statement is what runs: if the same five values are
                    ' already logged, only their Date is refreshed, otherwise a row is inserted,
                    ' so repeating an error keeps one row with its latest time.
                    .CommandText = "IF EXISTS (SELECT * FROM Sync_Log WHERE Tipe=@Tipe AND Action=@Action AND TableName=@TableName AND KeyVal=@KeyVal AND Msg=@Msg) BEGIN UPDATE Sync_Log SET Date=@Tanggal WHERE Tipe=@Tipe AND Action=@Action AND TableName=@TableName AND KeyVal=@KeyVal AND Msg=@Msg End Else INSERT INTO Sync_Log VALUES(@Tanggal,@Tipe,@Action , @TableName , @KeyVal , @Msg)" 'Debug kode lama
                    SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
            Catch ex As Exception
                HandleError(ex)

            End Try
        End If
    End Sub


    ''' <summary>
    ''' Returns True, after a warning, when the date is on or before the shared LockDate, the lock
    ''' date itself included; True means the date is locked.
    ''' </summary>
    Public Function CekLock(ByVal Tanggal As DateTime) As Boolean

        Dim Status As Boolean = False
        Try
            If Tanggal <= LockDate Then
                Status = True
                MsgBox("Transaksi Tanggal " & Tanggal & " Sudah Terkunci." & vbCrLf & "Silahkan Buka Kunci untuk Merubah Data", vbCritical)
            End If
        Catch ex As Exception
            Status = False
        End Try

        Return Status
    End Function

#Region "KHUSUS DLM GLOBAL"
    ''' <summary>
    ''' KeyPress handler for numeric boxes: digits, the period and Backspace (code 8) pass, and any
    ''' other key is replaced with the null character, which the box does not insert. A minus sign
    ''' is blocked, and a second period is not stopped.
    ''' </summary>
    Public Sub Numeric_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
    End Sub


    ''' <summary>
    ''' Replaces the shared dtJualDetailTemp with a new, empty table, so any rows it held before are
    ''' dropped. Code that reads columns by number relies on the order noted beside each column.
    ''' </summary>
    Public Sub Create_dtJualDetailTemp()
        dtJualDetailTemp = New DataTable
        With dtJualDetailTemp.Columns
            '0
            .Add("NoFak", GetType(String))
            '1
            .Add("Idx", GetType(Integer))
            '2
            .Add("TglFak", GetType(DateTime))
            '3
            .Add("Jenis", GetType(Integer))
            '4
            .Add("KodeBrg", GetType(String))
            '5
            .Add("NamaBrg", Type.GetType("System.String"))
            '6
            .Add("HPP", GetType(Decimal))
            '7
            .Add("Harga", GetType(Decimal))
            '8
            .Add("Discount", GetType(Decimal))
            '9
            .Add("Qty", GetType(Decimal))
            '10
            .Add("Satuan", Type.GetType("System.String"))
            '11
            .Add("SubHPP", GetType(Decimal))
            '12
            .Add("Subtotal", GetType(Decimal))
            '13
            .Add("SubDiscount", GetType(Decimal))
            '14
            .Add("UserID", GetType(String))
            '15
            .Add("Lokasi", GetType(String))
            '16
            .Add("BKP", GetType(Boolean))
            '17
            .Add("Point_Enabled", GetType(Boolean))
            '18
            .Add("Satuan2", Type.GetType("System.String"))
            '19
            .Add("Konversi", GetType(Decimal))


            ' Idx numbers new rows itself, starting at 0 and stepping by 1 under the DataColumn
            ' defaults.
            dtJualDetailTemp.Columns.Item("Idx").AutoIncrement = True
        End With
    End Sub
#End Region

    ''''''''HandleError refine
    Public Sub HandleError(ByVal ex As Exception, Optional ByVal Query As String = "N/A (Handled by Global)", Optional ByVal MethodName As String = "", Optional ByVal ShowMessage As Boolean = True)
        ' Frame 1 of a new stack trace is the method that called HandleError, so its name is
        ' logged when none is given.
        If MethodName = "" Then
            Dim trace As New StackTrace(True) ' Menyertakan informasi debugging
            Dim frame As StackFrame = trace.GetFrame(1) ' Mendapatkan frame panggilan sebelumnya (1)
            MethodName = frame.GetMethod().Name ' Mendapatkan nama method pemanggil
        End If

        ' Tulis log ke file dengan informasi yang disederhanakan
        WriteLog(MethodName, Query, GetSimpleError(ex))

        ' Holds the same path WriteLog writes to, rebuilt here for the prompt and for opening the
        ' file. If the file is missing the LOG folder is opened instead, and if that is missing
        ' too only a notice is shown.
        Dim LogFilePath As String = Application.StartupPath & "\LOG\" & Date.Now.ToString("yyyy-MM-dd") & ".log"
        ' Tampilkan pesan ke pengguna
        If ShowMessage Then
            ' Msg VB Fungsi Pertama
            Msg = MsgBox("Terjadi kesalahan teknis " & vbCrLf &
               MethodName & vbCrLf &
               "Pesan   : " & ex.Message & vbCrLf &
                "Detail telah dicatat di " & LogFilePath & vbCrLf &
               "Buka Log File?",
               vbCritical Or vbYesNo Or vbDefaultButton2)
            If Msg = MsgBoxResult.Yes Then
                Try
                    ' 1. Cek apakah File Spesifik ada?
                    If System.IO.File.Exists(LogFilePath) Then
                        Process.Start(LogFilePath)
                    Else
                        ' 2. Jika File belum ada, coba buka Folder LOG-nya saja
                        Dim folderPath As String = System.IO.Path.GetDirectoryName(LogFilePath)
                        If System.IO.Directory.Exists(folderPath) Then
                            Process.Start(folderPath) ' Membuka Windows Explorer ke folder tersebut
                        Else
                            MessageBox.Show("File log tidak ditemukan dan folder LOG tidak tersedia.", "Informasi", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                Catch ex1 As Exception
                    MessageBox.Show("Gagal membuka file log: " & ex1.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the logged text from the message and the filtered stack lines. Splitting on both CR
    ''' and LF with empty entries removed keeps CRLF line ends from producing blank lines.
    ''' </summary>
    Public Function GetSimpleError(ex As Exception) As String
        Dim result As String = "Error: " & ex.Message & vbCrLf

        ' Ambil baris kode Brirovia dari stack trace
        Dim traceText As String = ex.StackTrace
        If Not String.IsNullOrEmpty(traceText) Then
            ' Pecah stack trace menjadi baris-baris
            Dim lines As String() = traceText.Split(Environment.NewLine.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)

            ' Tambahkan baris yang relevan
            For Each line In lines
                ' Only stack lines mentioning "brirovia", in any case, are kept, so framework
                ' frames are dropped.
                If line.ToLower().Contains("brirovia") Then
                    result &= "Lokasi   : " & line.Trim() & vbCrLf
                End If
            Next
        End If

        Return result
    End Function
    ''' <summary>
    ''' Appends a framed block to LOG\yyyy-MM-dd.log under the program folder, one file per day.
    ''' StreamWriter creates the file but not the folder, so without a LOG folder nothing is written
    ''' and the error is swallowed. The query line is left out when the caller passed the default
    ''' placeholder.
    ''' </summary>
    Private Sub WriteLog(MethodName As String, Query As String, ErrorMessage As String)
        Try
            ' Tentukan path file log
            Dim logFilePath As String = Application.StartupPath & "\LOG\" & Date.Now.ToString("yyyy-MM-dd") & ".log"

            ' Tulis log dengan mode append (menambah ke file jika sudah ada)
            Using writer As New System.IO.StreamWriter(logFilePath, True)
                writer.WriteLine("====================================================")
                writer.WriteLine("Waktu    : " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))
                writer.WriteLine("Method   : " & MethodName)
                If Not Query = "N/A (Handled by Global)" Then
                    writer.WriteLine("Query    : " & Query)
                End If

                writer.WriteLine("Error    : " & ErrorMessage)
                writer.WriteLine("====================================================")
                writer.WriteLine(vbCrLf & vbCrLf)
            End Using
        Catch logEx As Exception
            ' Jika pencatatan log gagal, tidak perlu memberi tahu pengguna
        End Try
    End Sub

    ''''''''''Checker Versi
    Public Function GetApiBaseUrl() As String
        ' Reads the base address of the version API from settings.
        Return My.Settings.Api_URL
    End Function
    '2. Ekstraksi JSON Manual
    Public Function ExtractJsonValue(ByVal json As String, ByVal key As String) As String
        ' Finds a value by plain text search, without a JSON parser. It first looks for "key":"
        ' and returns the text up to the next quote; failing that, it looks for "key": and returns
        ' the text up to the next comma or closing brace, whichever comes first. Given
        ' {"lattest":1.5,"note":"Fix"}, note yields Fix and lattest yields 1.5. No space may
        ' follow the colon, an escaped quote ends the value, the first match anywhere wins, and a
        ' missing key gives an empty string.
        Dim keyStr As String = """" & key & """:"""
        Dim startIdx As Integer = json.IndexOf(keyStr)

        If startIdx < 0 Then
            ' Coba tanpa quotes (untuk angka)
            keyStr = """" & key & """:"
            startIdx = json.IndexOf(keyStr)
            If startIdx < 0 Then Return ""

            Dim valueStart As Integer = startIdx + keyStr.Length
            Dim valueEnd As Integer = json.IndexOf(",", valueStart)
            ' Cari akhir nilai (bisa koma atau kurung kurawal)
            Dim endPos As Integer = json.IndexOf("}", valueStart)

            ' The comma must be found and lie before the brace; otherwise the value runs to the
            ' brace, as for the last member of an object.
            If valueEnd > 0 AndAlso valueEnd < endPos Then
                Return json.Substring(valueStart, valueEnd - valueStart).Trim()
            ElseIf endPos > 0 Then
                Return json.Substring(valueStart, endPos - valueStart).Trim()
            End If
        Else
            ' Nilai string (ada quotes)
            Dim valueStart As Integer = startIdx + keyStr.Length
            Dim valueEnd As Integer = json.IndexOf("""", valueStart)

            If valueEnd > 0 Then
                Return json.Substring(valueStart, valueEnd - valueStart)
            End If
        End If

        Return ""
    End Function
    'Fungsi ParseNewerVersions
    Public Function ParseNewerVersions(ByVal json As String, ByVal currentVer As Double) As List(Of KeyValuePair(Of Double, String))
        ' Returns, in array order, each versions entry whose lattest number is above currentVer,
        ' paired with its note. The text must contain "versions":[{ exactly, without spaces;
        ' otherwise the list is empty.
        Dim result As New List(Of KeyValuePair(Of Double, String))
        Dim versionsIdx As Integer = json.IndexOf("""versions"":[{")

        If versionsIdx < 0 Then Return result

        ' Subtracting one leaves startIdx on the first entry's opening brace, so the loop counts
        ' that brace itself.
        Dim startIdx As Integer = versionsIdx + """versions"":[{".Length - 1
        ' The count starts at 1 for the enclosing object; each entry's opening brace takes it to 2
        ' and its closing brace back to 1, which marks a complete entry. Braces nested inside an
        ' entry go higher and come back to 2, so they do not end it. After the last entry, the
        ' enclosing object's closing brace brings the count to 0 and the loop stops.
        Dim braceCount As Integer = 1
        Dim objStart As Integer = -1

        For i As Integer = startIdx To json.Length - 1
            Dim c As Char = json(i)

            If c = "{"c AndAlso objStart < 0 Then objStart = i
            If c = "{"c Then braceCount += 1
            If c = "}"c Then
                braceCount -= 1
                If braceCount = 1 AndAlso objStart >= 0 Then
                    ' Objek lengkap ditemukan
                    Dim obj As String = json.Substring(objStart, i - objStart + 1)

                    ' Parse lattest
                    Dim latttestStr As String = ExtractJsonValue(obj, "lattest")
                    ' Parse notes
                    Dim noteStr As String = ExtractJsonValue(obj, "note")

                    Dim lattestVal As Double = 0
                    ' The number is parsed with the invariant culture, so "1.5" reads the same on
                    ' any machine; an entry whose value does not parse is skipped.
                    If Double.TryParse(latttestStr, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, lattestVal) AndAlso lattestVal > currentVer Then
                        result.Add(New KeyValuePair(Of Double, String)(lattestVal, noteStr))
                    End If

                    objStart = -1
                End If
            End If
            If braceCount <= 0 Then Exit For
        Next

        Return result
    End Function
    ''' <summary>
    ''' When the stored ApplicationVersion differs from the running assembly's version,
    ''' My.Settings.Upgrade copies user settings from the previous version's configuration, then the
    ''' new version is stamped and saved, so this runs once per new build. Errors are ignored.
    ''' </summary>
    Public Sub MigrateUserConfig()
        Try
            Dim currentVer As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()
            If My.Settings.ApplicationVersion <> currentVer Then
                My.Settings.Upgrade()
                My.Settings.ApplicationVersion = currentVer
                My.Settings.Save()
            End If

        Catch ex As Exception
            ' Abaikan error saat migrasi, karena ini adalah proses otomatis
        End Try
    End Sub


End Module
