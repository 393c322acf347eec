' Builds daily sales and cashier recap text, checks the database version, loads accounting and
' shop settings at startup, and runs the shutdown path of the main MDI window. GET_Summaries and
' SEND_Sales_Kasir each pad numbers into fixed-width columns. They store the result in the shared
' Sumaries and outMessage fields, and the recap is also sent over Telegram to every registered
' chat. CEK_VER and Read_Setting read through ExecuteReaderSafe into form fields that later code
' depends on. Closing is allowed only when no transaction form is open, may back the database up
' first, and ends by killing the app's own processes, so nothing after Kill_Me runs.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Security.Permissions
Imports System.Security.Cryptography

Partial Public Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Gathers today's totals with four aggregate queries on one reused SqlCommand and writes the
    ''' report into Sumaries. Sumaries is assigned only at the very end, so any failing query leaves
    ''' it at its previous value, and the empty Catch hides the failure. Each query wraps SUM in
    ''' ISNULL and always returns one row, so Read succeeds and missing data counts as 0.
    ''' </summary>
    Sub GET_Summaries()
        Dim com As SqlCommand = New SqlCommand

        Try
            Dim rd As SqlDataReader
            Dim omset As Double
            Dim penjualan As Double
            Dim disc As Double
            Dim hpp As Double
            Dim penggunaanstock As Double
            Dim retur As Double
            Dim hppretur As Double
            Dim labakotor As Double
            Dim Jasa As Double
            Dim labaBersih As Double
            Dim persentase As Double
            Dim persentasebersih As Double
            Dim StrOmset As String
            Dim StrPenjualan As String
            Dim StrDisc As String
            Dim StrRetur As String
            Dim StrPenggunaanStock As String
            Dim StrJasa As String
            Dim StrLabakotor As String
            Dim StrLabaBersih As String
            Dim StrPersentase As String
            Dim StrPersentaseBersih As String

            'HPP & STOCK
            With com
                .CommandText = "SELECT ISNULL(SUM(SubHPP),0) AS HPP, ISNULL(SUM(SubTotal),0) AS Subtotal, ISNULL(SUM(SubDiscount )," & _
                    "0) AS SubDiscount  FROM JualDetail WHERE TglFak BETWEEN '" & Date.Today.Date & " 00:00:00.000' AND '" & Date.Today.Date & " 23:59:59.000'"
            End With
            ' Sales lines are matched by their TglFak timestamp between the start and end of
            ' today, built by concatenating Date.Today into the SQL text.
            rd = ExecuteReaderSafe(com)
            If rd.Read Then
                penjualan = rd.Item("Subtotal")
                disc = rd.Item("SubDiscount")
                hpp = rd.Item("HPP")
            End If
            rd.Close()

            With com
                .CommandText = "SELECT ISNULL(SUM(HPP),0) AS StockUse FROM PStockDetail WHERE Tanggal BETWEEN '" & Date.Today.Date & " ' AND '" _
                    & Date.Today.Date & "'"
            End With
            rd = ExecuteReaderSafe(com)
            If rd.Read Then
                ' penggunaanstock starts at 0, so += acts as a plain assignment here.
                penggunaanstock += rd.Item("StockUse")
            End If
            rd.Close()

            'RETUR
            com.CommandText = "SELECT ISNULL(SUM(SubHarga),0) AS Retur,ISNULL(SUM(SubHPP),0) AS HPPRetur  FROM ReturJual WHERE Tanggal='" _
                & Date.Today.Date & "'"
            rd = ExecuteReaderSafe(com)
            If rd.Read Then
                retur = rd.Item("Retur")
                hppretur = rd.Item("HPPRetur")
            End If
            rd.Close()
            'LABA KOTOR
            omset = (penjualan - retur)
            ' Gross profit removes returns, discount, cost of goods and stock use, then adds back
            ' the cost of returned goods. Example: sales 1,000,000, returns 100,000, discount
            ' 50,000, HPP 600,000, returned HPP 60,000 and stock 10,000 give 300,000, with omset
            ' 900,000.
            labakotor = (penjualan - retur - disc - hpp + hppretur - penggunaanstock)

            'JasaService
            com.CommandText = "SELECT ISNULL(SUM(SubTotal),0) AS Jasa  FROM JualDetail WHERE Jenis=1000 AND TglFak BETWEEN '" & Date.Today.Date & " 00:00:00.000' AND '" & Date.Today.Date & " 23:59:59.000'"
            rd = ExecuteReaderSafe(com)
            If rd.Read Then
                Jasa = rd.Item("Jasa")
                ' labaBersih subtracts today's total for lines with Jenis 1000 from gross profit.
                ' It stays 0 if this query fails to read.
                labaBersih = (labakotor - Jasa)
            End If
            rd.Close()

            ' With the example above this is 300,000 / 900,000 * 100 = 33.33. When omset is 0,
            ' Double division returns NaN or infinity instead of throwing.
            persentase = (labakotor / omset) * 100
            persentasebersih = (labaBersih / (omset - Jasa)) * 100

            ' The "Total" line shows gross sales, while StrPenjualan below holds sales minus
            ' returns for the "SubTotal" line.
            StrOmset = Format(penjualan, "###,##0")
            ' Left-pads to 9 characters so the values right-align in the report. For example,
            ' "1,250" gets 4 spaces. Longer values are left as they are and push the column out.
            If Len(StrOmset) < 9 Then
                StrOmset = Space(9 - Len(StrOmset)) & StrOmset
            End If
            StrPenjualan = Format(omset, "###,##0")
            If Len(StrPenjualan) < 9 Then
                StrPenjualan = Space(9 - Len(StrPenjualan)) & StrPenjualan
            End If
            StrDisc = Format(disc, "###,##0")
            If Len(StrDisc) < 9 Then
                StrDisc = Space(9 - Len(StrDisc)) & StrDisc
            End If
            StrRetur = Format(retur, "###,##0")
            If Len(StrRetur) < 9 Then
                StrRetur = Space(9 - Len(StrRetur)) & StrRetur
            End If
            StrPenggunaanStock = Format(penggunaanstock, "###,##0")
            If Len(StrPenggunaanStock) < 9 Then
                StrPenggunaanStock = Space(9 - Len(StrPenggunaanStock)) & StrPenggunaanStock
            End If
            StrJasa = Format(Jasa, "###,##0")
            If Len(StrJasa) < 9 Then
                StrJasa = Space(9 - Len(StrJasa)) & StrJasa
            End If
            StrLabakotor = Format(labakotor, "###,##0")
            If Len(StrLabakotor) < 9 Then
                StrLabakotor = Space(9 - Len(StrLabakotor)) & StrLabakotor
            End If
            StrLabaBersih = Format(labaBersih, "###,##0")
            If Len(StrLabaBersih) < 9 Then
                StrLabaBersih = Space(9 - Len(StrLabaBersih)) & StrLabaBersih
            End If
            ' Percentages use two decimals and pad to 8 characters, so 33.33 becomes "   33.33".
            StrPersentase = Format(persentase, "###,##0.#0")
            If Len(StrPersentase) < 8 Then
                StrPersentase = Space(8 - Len(StrPersentase)) & StrPersentase
            End If
            StrPersentaseBersih = Format(persentasebersih, "###,##0.#0")
            If Len(StrPersentaseBersih) < 8 Then
                StrPersentaseBersih = Space(8 - Len(StrPersentaseBersih)) & StrPersentaseBersih
            End If

            Sumaries = "Laporan Penjualan" & vbCrLf & " " & Format(Now, "dd.MM.yyyy h:mm tt") & vbCrLf & vbCrLf & _
                " Total             : " & StrOmset & vbCrLf & _
                " Retur Jual        : " & StrRetur & vbCrLf & _
                " Discount          : " & StrDisc & vbCrLf & _
                " SubTotal          : " & StrPenjualan & vbCrLf & _
                " Tukar Point       : " & StrPenggunaanStock & vbCrLf & _
                " *Jasa             : " & StrJasa & vbCrLf & _
                " Laba              : " & StrLabakotor & vbCrLf & _
                " Persentase        : " & StrPersentase & "%" & vbCrLf

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Builds a cashier recap from amounts that are already formatted and sends it over Telegram.
    ''' Each line puts the label and its value LP characters apart. For example, with LP = 30,
    ''' "MODAL" (5) and "1,000,000" (9) are separated by 16 spaces.
    ''' </summary>
    Sub SEND_Sales_Kasir(Kasir As String, Modal1 As String, Jual1 As String, Discount1 As String, Charge1 As String, _
                    Piutang_Out1 As String, Piutang_In1 As String, Hutang1 As String, Beli1 As String, Kas_Keluar1 As String, _
                    Retur1 As String, Pending1 As String, Card1 As String, Cash1 As String, Saldo1 As String)
        ' LP is the setting minus 25. If a label plus its value is longer than LP, Space gets a
        ' negative count and throws. The Catch then leaves outMessage unchanged and nothing is
        ' sent.
        Dim LP As Integer = My.Settings.CPL_M_Small - 25

        Try
            outMessage = "REKAP KASIR" & vbCrLf _
            & " Tanggal : " & Format(Now, "dd.MM.yyyy h:mm tt") & vbCrLf _
            & " User    : " & Kasir & vbCrLf _
            & " " & vbCrLf _
            & " MODAL" & Space(LP - "MODAL".Length - Modal1.Length) & Modal1 & vbCrLf & vbCrLf _
            & " PENJUALAN" & Space(LP - "PENJUALAN".Length - Jual1.Length) & Jual1 & vbCrLf _
            & " DISCOUNT" & Space(LP - "DISCOUNT".Length - Discount1.Length) & Discount1 & vbCrLf _
            & " SURE CHARGE" & Space(LP - "SURE CHARGE".Length - Charge1.Length) & Charge1 & vbCrLf _
            & " JUAL KREDIT" & Space(LP - "JUAL KREDIT".Length - Piutang_Out1.Length) & Piutang_Out1 & vbCrLf _
            & " TERIMA PIUTANG" & Space(LP - "TERIMA PIUTANG".Length - Piutang_In1.Length) & Piutang_In1 & vbCrLf _
            & " BAYAR HUTANG" & Space(LP - "BAYAR HUTANG".Length - Hutang1.Length) & Hutang1 & vbCrLf _
            & " PEMBELIAN" & Space(LP - "PEMBELIAN".Length - Beli1.Length) & Beli1 & vbCrLf _
            & " KAS KELUAR" & Space(LP - "KAS KELUAR".Length - Kas_Keluar1.Length) & Kas_Keluar1 & vbCrLf _
            & " RETUR JUAL" & Space(LP - "RETUR JUAL".Length - Retur1.Length) & Retur1 & vbCrLf _
            & " PENDING" & Space(LP - "PENDING".Length - Pending1.Length) & Pending1 & vbCrLf _
            & " CARD" & Space(LP - "CARD".Length - Card1.Length) & Card1 & vbCrLf _
            & " " & vbCrLf _
            & " PENERIMAAN" & Space(LP - "PENERIMAAN".Length - Cash1.Length) & Cash1 & vbCrLf & vbCrLf _
            & " KAS" & Space(LP - "KAS".Length - Saldo1.Length) & Saldo1 & vbCrLf

            ' Column 0 of each registered row is used as the Telegram destination. All chats get
            ' the same text.
            If My.Settings.Telegram_Report = True Then
                For Each row In dtTelegram_Registered.Rows
                    SEND_Telegram(row(0), outMessage, "Default", "", "")
                Next
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Reads the Ver table into DBVer, keeping the value from the last row. If the read fails, it
    ''' reports through HandleError and stops before any comparison.
    ''' </summary>
    Sub CEK_VER()
        Dim Com As SqlCommand = New SqlCommand
        With Com
            .CommandText = "SELECT * FROM Ver"
        End With
        Try
            Reader = ExecuteReaderSafe(Com)
            While Reader.Read()
                DBVer = Reader("DB_Ver").ToString
            End While
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
            Return
        End Try
        If DBVer < MinDBVer Then
            Msg = MsgBox("Upgrade Database Diperlukan. Upgrade Sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            ' 6 is the Yes result of MsgBox. The upgrade form opens as an MDI child and starts at
            ' once through a simulated click on its start button.
            If Msg = 6 Then
                With DB_Upgrade
                    .MdiParent = Me
                    .Show()
                    .Focus()
                    .StartButton.PerformClick()
                End With
            End If
        ElseIf DBVer > AppVer Then
            Msg = MsgBox("Versi Database Lebih Besar Dari Versi Aplikasi. Silahkan Update Aplikasi.", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Loads the ledger account settings, shop options and the non-member customer defaults,
    ''' reusing one SqlCommand by changing CommandText between the three queries. Every row is read,
    ''' so the last row wins.
    ''' </summary>
    Sub Read_Setting()
        Dim Com As SqlCommand = New SqlCommand
        With Com
            .CommandText = "Select * From Settings"

            Try
                Reader = ExecuteReaderSafe(Com)
                While Reader.Read()
                    ' Kas comes from application settings, not the database row. Columns 1 to 18
                    ' are read by position, so they depend on the column order of the Settings
                    ' table.
                    Me.Kas = My.Settings.Kas
                    Me.Persediaan = Reader.GetValue(1)
                    Me.Piutang = Reader.GetValue(2)
                    Me.Hutang = Reader.GetValue(3)
                    Me.Pendapatan_Penjualan = Reader.GetValue(4)
                    Me.HPP = Reader.GetValue(5)
                    Me.Biaya_Disc = Reader.GetValue(6)
                    Me.Pendapatan_Disc = Reader.GetValue(7)
                    Me.Biaya_Retur = Reader.GetValue(8)
                    Me.Pendapatan_HPP = Reader.GetValue(9)
                    Me.Biaya_HPP = Reader.GetValue(10)
                    Me.Pendapatan_Stok = Reader.GetValue(11)
                    Me.Biaya_Stok = Reader.GetValue(12)
                    Me.Laba_Ditahan = Reader.GetValue(13)
                    Me.SimpananPokok = Reader.GetValue(14)
                    Me.SimpananWajib = Reader.GetValue(15)
                    Me.SimpananSukarela = Reader.GetValue(16)
                    Me.Penjualan_Jasa = Reader.GetValue(17)
                    Me.PenggunaanStock = Reader.GetValue(18)
                    Me.HutangPPN = Reader.Item("Hutang_PPN")
                    Me.HPP_Jasa = Reader.Item("HPP_Jasa")
                    Me.Persediaan_Jasa = Reader.Item("Persediaan_Jasa")
                    ' A NULL Komisi keeps whatever value the field already had.
                    If Not Reader.Item("Komisi") Is DBNull.Value Then
                        Me.Komisi = Reader.Item("Komisi")
                    End If
                End While
                Reader.Close()
            Catch ex As Exception
                ' HandleError is called only if a reader was obtained. Failures in the two later
                ' queries are silently ignored.
                If Reader IsNot Nothing Then HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            .CommandText = "Select * From My_Setting"

            Try
                Reader = ExecuteReaderSafe(Com)
                While Reader.Read()
                    Pembulatan = Reader.Item("Pembulatan")
                    ' Point_Conversion is written into My.Settings in memory, and nothing here
                    ' saves it.
                    My.Settings.Point_Conversion = Reader.Item("Point_Conversion")
                    Perpanjang_Member = Reader.Item("Perpanjang_Member")
                    If Not IsDBNull(Reader.Item("Lock_Date")) Then LockDate = Reader.Item("Lock_Date")
                End While
                Reader.Close()
            Catch ex As Exception
            End Try

            ' Customer code '000' supplies the name and price type used for sales without a
            ' member.
            .CommandText = "Select * From Customer WHERE Kode='000'"

            Try
                Reader = ExecuteReaderSafe(Com)
                While Reader.Read()
                    NamaNonMember = Reader.Item("Nama")
                    TypeHargaNonMember = Reader.Item("TipeHarga")
                End While
            Catch ex As Exception
            End Try
        End With
    End Sub
    Private Sub MDI_Parent_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs CreateDSN.SQL on every activation while the DSN setting is on, not just once.
        If My.Settings.DSN = True Then CreateDSN.SQL()
    End Sub
    Private Sub MDI_Parent_FormClosing(ByVal sender As Object, ByVal e As _
            System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Backup As String
        Dim BackupPath As String
        ' A logout sets this flag so the close is cancelled once. Resetting the flag lets the next
        ' close go through normally.
        If Logout = True Then
            e.Cancel = True
            Logout = False
        Else
            ' Exit is allowed only when all four transaction form flags are 0. Otherwise the Else
            ' branch blocks the close.
            If Sales_Form_Status = 0 And Sales_Form_Status2 = 0 And Purchase_Form_Status = 0 And PenggunaanStok_Form_Status = 0 Then
                ' Removing ".Bak" and appending it again means the path ends in exactly one
                ' ".Bak". For example, "D:\shop.Bak" and "D:\shop" both give "D:\shop.Bak".
                ' Replace is case-sensitive, so ".bak" stays and gains a second extension.
                BackupPath = My.Settings.Backup.Replace(".Bak", "")
                Backup = BackupPath & ".Bak"

                Msg = MsgBox("Keluar dan Backup Database ?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
                ' Yes means back up and exit. An earlier file is deleted first, and WITH FORMAT
                ' overwrites the backup media. If the delete or the backup throws, the kill steps
                ' are skipped, e.Cancel stays False, and the form closes normally.
                If Msg = 6 Then
                    Try
                        If My.Computer.FileSystem.FileExists(Backup) Then
                            My.Computer.FileSystem.DeleteFile(Backup)
                        End If

                        If Backup <> "" Then
                            Me.Cursor = Cursors.WaitCursor
                            ' Single quotes in the path are doubled so the path stays a valid
                            ' T-SQL string literal.
                            Query("BACKUP Database " & My.Settings.DBName & " TO DISK='" & Backup.Replace("'", "''") & "' WITH FORMAT")
                            Me.Cursor = Cursors.Default
                        End If

                        ' The updater is started before the kills so it is already running when
                        ' this process ends itself in Kill_Me.
                        If ClosetoUpdate Then
                            Process.Start(Application.StartupPath & "\Brirovia Updater.exe", "")
                            Kill_BOT()
                            Kill_Sync()
                            Kill_Me()
                        Else
                            Kill_Me()
                        End If
                    Catch ex As Exception
                    End Try
                ElseIf Msg = 7 Then
                    Close_Telegram()
                    If ClosetoUpdate Then
                        Try
                            Process.Start(Application.StartupPath & "\Brirovia Updater.exe", "")
                        Catch ex As Exception
                        End Try
                        Kill_BOT()
                        Kill_Sync()
                        Kill_Me()
                        End
                    Else
                        Kill_Me()
                        End
                    End If
                ElseIf Msg = 2 Then 'Cancel
                    ' Cancel keeps the application open.
                    e.Cancel = True
                Else
                End If
            Else

                ' Only the first open form is reported and focused. The close is cancelled even
                ' when a flag is nonzero but not 1 and no message is shown.
                If Sales_Form_Status = 1 Then
                    MsgBox("Tidak Dapat Melanjutkan. Form Penjualan Belum Ditutup.", MsgBoxStyle.Critical)
                    Sales.Focus()
                ElseIf Sales_Form_Status2 = 1 Then
                    MsgBox("Tidak Dapat Melanjutkan. Form Penjualan Faktur Belum Ditutup.", MsgBoxStyle.Critical)
                    Sales_Faktur.Focus()
                ElseIf Purchase_Form_Status = 1 Then
                    MsgBox("Tidak Dapat Melanjutkan. Form Pembelian Belum Ditutup.", MsgBoxStyle.Critical)
                    Purchase.Focus()
                ElseIf PenggunaanStok_Form_Status = 1 Then
                    MsgBox("Tidak Dapat Melanjutkan. Form Penggunaan Stok Belum Ditutup.", MsgBoxStyle.Critical)
                    Penggunaan_Stock.Focus()
                End If

                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Kills every process named "Brirovia", including other instances. Errors such as access denied
    ''' are ignored.
    ''' </summary>
    Private Sub Kill_Me()
        Try
            For Each prowess As Process In Process.GetProcessesByName("Brirovia")
                prowess.Kill()
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as Kill_Me for processes named BriroviaBOT. The first failing Kill stops the
    ''' loop, and the error is ignored.
    ''' </summary>
    Private Sub Kill_BOT()
        Try
            For Each prowess As Process In Process.GetProcessesByName("BriroviaBOT")
                prowess.Kill()
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A failure in the name-based loop skips the pid-file step, because both are inside one Try.
    ''' </summary>
    Private Sub Kill_Sync()
        Try
            For Each prowess As Process In Process.GetProcessesByName("Brirovia-Sync")
                prowess.Kill()
            Next
            ' Under Mono the sync program's process is named "mono": the copy running keeps its id in Sync\Brirovia-Sync.pid.
            Dim pidFile = Application.StartupPath & "\Sync\Brirovia-Sync.pid"
            If IO.File.Exists(pidFile) Then
                ' CInt throws on non-numeric content, and the exception is swallowed, so the file
                ' is kept. Deleting the file before the kill removes it even if that process has
                ' already exited and the kill throws.
                Dim pid = CInt(IO.File.ReadAllText(pidFile))
                IO.File.Delete(pidFile)
                Process.GetProcessById(pid).Kill()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
