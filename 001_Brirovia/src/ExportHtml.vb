''' <summary>
''' Builds three HTML reports of labour charges (ongkos kerja) on sales lines within a date range,
''' writes each to a file in a Report folder beside the executable, and opens it in the
''' R_Sales_Pekerja form. Each report runs one SQL query that joins Jual_Detail with
''' Sales_Ongkos_Kerja on transaction number and line index, fills a DataTable through DTCreate or a
''' SqlDataAdapter fallback, and builds the markup in a StringBuilder. The detail report groups rows
''' per transaction line and adds a worker sub-table. The summary report lets SQL total the
''' per-worker charge times quantity for each transaction and item. The per-worker report splits
''' each line's charge across the names in its worker list. HtmlEncode escapes the text fields taken
''' from the database, GetConnectionString feeds the fallback adapters, and ExportHtmlToPdf
''' separately loads a saved file into a WebBrowser to reach the print dialog.
''' </summary>
Module ExportHtml

    ''' <summary>
    ''' Membuat laporan HTML sederhana dari Jual_Detail untuk periode tertentu.
    ''' Menyimpan file ke folder "Report" di direktori aplikasi dengan nama "rptSales_Ongkos_Kerja.html".
    ''' </summary>
    Public Sub GenerateSalesOngkosKerja(ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal pekerja As String = "")
        ' The outer Try turns any failure in querying, grouping or writing into one message box,
        ' so errors do not propagate to the caller.
        Try
            Dim dt As New DataTable
            ' Only the date part of each argument is formatted, so the range runs from the start
            ' of dtFrom's day to 23:59:59 on dtTo's day. ISNULL turns a missing Qty into 1 and
            ' missing text or charges into '' or 0, so the null checks further down act as a
            ' second guard.
            Dim q As String = "SELECT jd.NoFak AS NoTrx, jd.Idx, jd.TglFak, ISNULL(jd.Qty,1) AS Qty, ISNULL(jd.KodeBrg,'') AS KodeBrg, ISNULL(jd.Nama,'') AS NamaBrg, ISNULL(s.OngkosKerja,0) AS OngkosKerja, ISNULL(s.Pekerja,'') AS Pekerja, ISNULL(s.OngkosPerPekerja,0) AS OngkosPerPekerja FROM Jual_Detail jd INNER JOIN Sales_Ongkos_Kerja s ON s.NoTrx = jd.NoFak AND s.Idx = jd.Idx WHERE jd.TglFak BETWEEN '" & dtFrom.ToString("yyyy-MM-dd") & "' AND '" & dtTo.ToString("yyyy-MM-dd") & " 23:59:59'"
            If Not String.IsNullOrEmpty(pekerja) Then
                ' The filter matches against the row's whole worker list. A match on one name
                ' therefore brings every co-worker on that row into the detail sub-table. Doubling
                ' single quotes keeps a name that contains an apostrophe inside the string
                ' literal.
                q &= " AND s.Pekerja LIKE '%" & pekerja.Replace("'", "''") & "%'"
            End If
            ' This ordering sets the sequence in which the grouping loop first meets each
            ' transaction-and-index key.
            q &= " ORDER BY jd.NoFak ASC, jd.TglFak ASC, jd.Idx ASC"

            Try
                ' If DTCreate throws, the same query runs again through a SqlDataAdapter and fills
                ' the same DataTable.
                DTCreate(q, dt)
            Catch ex As Exception
                ' Fallback via DB lookup in case DTCreate signature behaves unexpectedly
                Dim da As New Data.SqlClient.SqlDataAdapter(q, GetConnectionString())
                ' Fill opens and closes its own connection. An empty connection string from
                ' GetConnectionString makes it throw, and that exception goes to the outer
                ' handler.
                da.Fill(dt)
            End Try

            ' Build per-transaction ongkos per pekerja for each row, then group totals
            Dim rowsSb As New System.Text.StringBuilder
            ' The styles are inlined in the head, so the single written file needs no other
            ' resources to render.
            rowsSb.AppendLine("<!doctype html>")
            rowsSb.AppendLine("<html><head><meta charset='utf-8'><title>Sales Ongkos Kerja</title>")
            ' Inline printing-friendly CSS: make table-layout fixed so print renders visible and column widths are respected
            rowsSb.AppendLine("<style>")
            rowsSb.AppendLine("body{font-family:Segoe UI, Tahoma, Arial; font-size:12px;}")
            rowsSb.AppendLine("table{border-collapse:collapse; width:100%;}")
            rowsSb.AppendLine(".report-table{border-collapse:collapse; width:100%; table-layout:fixed;}")
            ' Fixed layout, together with nowrap and ellipsis, clips long values inside the set
            ' widths instead of letting a column grow.
            rowsSb.AppendLine(".report-table th,.report-table td{border:1px solid #ccc; padding:6px; text-align:left; overflow:hidden; white-space:nowrap; text-overflow:ellipsis;}")
            rowsSb.AppendLine(".report-table th{background:#f0f0f0;}")
            ' explicit column widths to avoid clipping in print
            rowsSb.AppendLine(".report-table th.col-tgl{width:8%;}")
            ' These widths are attached through th classes. Under fixed table layout, the header
            ' row's widths decide the column widths for the whole table.
            rowsSb.AppendLine(".report-table th.col-notrx{width:18%;}")
            rowsSb.AppendLine(".report-table th.col-idx{width:5%;}")
            rowsSb.AppendLine(".report-table th.col-kode{width:10%;}")
            rowsSb.AppendLine(".report-table th.col-nama{width:30%;}")
            rowsSb.AppendLine(".report-table th.col-qty{width:6%;}")
            rowsSb.AppendLine(".report-table th.col-jml{width:6%;}")
            rowsSb.AppendLine(".report-table th.col-total{width:9%;}")
            rowsSb.AppendLine(".report-table th.col-ongkos{width:8%;}")
            'Sub table style
            rowsSb.AppendLine(".detail{font-size:11px;}")
            ' The nested worker table uses auto layout, so its two columns size to their content
            ' instead of taking the fixed widths of the outer table.
            rowsSb.AppendLine(".report-detail{table-layout:auto; width:auto; white-space:nowrap;}")
            rowsSb.AppendLine("@media print { .report-table { table-layout:fixed; } }")
            rowsSb.AppendLine("</style>")
            rowsSb.AppendLine("</head><body>")
            rowsSb.AppendLine("<h2>Sales Ongkos Kerja</h2>")
            ' The period is printed with two-digit years, unlike the per-worker report, which
            ' prints four.
            rowsSb.AppendLine("<p>Periode: " & dtFrom.ToString("dd-MM-yy") & " s/d " & dtTo.ToString("dd-MM-yy") & "</p>")

            ' Group per transaction (NoTrx+Idx). For each transaction, distribute per-pekerja ongkos.
            Dim groups As New Dictionary(Of String, Decimal) ' key -> total OngkosKerja per transaction
            ' details, dates, kode, nama and totalsQty all share the NoTrx|Idx key used by groups.
            ' Each gets its entry when groups first sees the key, so later lookups by that key can
            ' rely on the entry being there.
            Dim details As New Dictionary(Of String, List(Of KeyValuePair(Of String, Decimal))) ' key -> list of (pekerja, ongkosPerPekerja)
            Dim dates As New Dictionary(Of String, Date)
            Dim kode As New Dictionary(Of String, String)
            Dim nama As New Dictionary(Of String, String)
            Dim totalsQty As New Dictionary(Of String, Decimal)

            For Each r As DataRow In dt.Rows
                ' A null transaction number becomes "", so such rows still group together under a
                ' key that starts with "|".
                Dim noTrx As String = If(r("NoTrx") Is DBNull.Value, "", r("NoTrx").ToString())
                ' Worked example: NoTrx "J001" with Idx 2 gives the key "J001|2". A missing Idx
                ' falls back to "0".
                Dim idx As String = If(dt.Columns.Contains("Idx") AndAlso Not IsDBNull(r("Idx")), r("Idx").ToString(), "0")
                Dim key As String = noTrx & "|" & idx

                Dim qty As Decimal = 1D
                ' Qty only feeds the per-key quantity total. A value that cannot be converted
                ' falls back to 1, the same default SQL gives a null Qty.
                If dt.Columns.Contains("Qty") AndAlso Not IsDBNull(r("Qty")) Then
                    Try
                        qty = Convert.ToDecimal(r("Qty"))
                    Catch
                        qty = 1D
                    End Try
                End If

                ' OngkosPerPekerja from DB (could be same for every row)
                Dim dbOngkos As Decimal = 0D
                ' A positive stored per-worker amount takes priority over dividing the total
                ' charge, as the branch further down shows.
                If dt.Columns.Contains("OngkosPerPekerja") AndAlso Not IsDBNull(r("OngkosPerPekerja")) Then
                    dbOngkos = Convert.ToDecimal(r("OngkosPerPekerja"))
                End If

                ' OngkosKerja (DB) is already the total for the transaction
                Dim dbOngkosKerja As Decimal = 0D
                If dt.Columns.Contains("OngkosKerja") AndAlso Not IsDBNull(r("OngkosKerja")) Then
                    dbOngkosKerja = Convert.ToDecimal(r("OngkosKerja"))
                End If

                Dim pekerjaRaw As String = ""
                If dt.Columns.Contains("Pekerja") AndAlso Not IsDBNull(r("Pekerja")) Then pekerjaRaw = r("Pekerja").ToString()
                ' Empty entries are dropped, and whitespace-only parts are not counted. "A; ;B"
                ' gives cnt 2, matching the A and B listed later after trimming, so the split
                ' divides by 2.
                Dim parts = pekerjaRaw.Split(New Char() {";"c, ","c, "|"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim cnt As Integer = Array.FindAll(parts, Function(p) p.Trim() <> "").Length

                ' compute amount to distribute per pekerja: use OngkosKerja (per-transaction) then split by cnt
                ' To avoid accumulating per-row multipliers, use the raw OngkosKerja once and divide by number of pekerja
                Dim ongkosKerjaTotal As Decimal = 0D
                Try
                    ongkosKerjaTotal = dbOngkosKerja
                Catch
                    ongkosKerjaTotal = 0D
                End Try

                Dim ongkosPerPekerja As Decimal = 0D
                ' How the per-worker amount is chosen: OngkosPerPekerja 25000 with workers "A;B;C"
                ' gives 25000 each. OngkosPerPekerja 0 with OngkosKerja 90000 gives 90000 / 3 =
                ' 30000 each. When no names are listed, the stored per-worker amount is used as
                ' is, and it may be 0.
                If cnt > 0 Then
                    If dbOngkos > 0 Then
                        ongkosPerPekerja = dbOngkos
                    Else
                        Try
                            ongkosPerPekerja = If(cnt > 0, ongkosKerjaTotal / cnt, 0D)
                        Catch
                            ongkosPerPekerja = 0D
                        End Try
                    End If
                Else
                    ongkosPerPekerja = dbOngkos
                End If

                ' The first row seen for a key initialises every parallel dictionary, taking the
                ' date, item code and item name from that row.
                If Not groups.ContainsKey(key) Then
                    groups(key) = 0D
                    details(key) = New List(Of KeyValuePair(Of String, Decimal))()
                    If dt.Columns.Contains("TglFak") AndAlso Not IsDBNull(r("TglFak")) Then
                        ' A missing date is stored as Date.MinValue, which the output step prints
                        ' as an empty cell.
                        dates(key) = Convert.ToDateTime(r("TglFak"))
                    Else
                        dates(key) = Date.MinValue
                    End If
                    If dt.Columns.Contains("KodeBrg") AndAlso Not IsDBNull(r("KodeBrg")) Then
                        kode(key) = r("KodeBrg").ToString()
                    Else
                        kode(key) = ""
                    End If
                    If dt.Columns.Contains("NamaBrg") AndAlso Not IsDBNull(r("NamaBrg")) Then
                        nama(key) = r("NamaBrg").ToString()
                    Else
                        nama(key) = ""
                    End If
                    totalsQty(key) = 0D
                End If

                ' add per-pekerja allocations for this transaction row
                If cnt > 0 Then
                    ' Each non-blank trimmed name gets its own sub-row with the same amount, so a
                    ' name listed twice appears twice.
                    For Each ppart In parts
                        Dim pcode = ppart.Trim()
                        If pcode = "" Then Continue For
                        details(key).Add(New KeyValuePair(Of String, Decimal)(pcode, ongkosPerPekerja))
                    Next
                Else
                    ' no pekerja listed: add single row with name '(tanpa pekerja)'
                    details(key).Add(New KeyValuePair(Of String, Decimal)("(tanpa pekerja)", ongkosPerPekerja))
                End If

                ' Add the transaction's OngkosKerja total to the group
                groups(key) += ongkosKerjaTotal

                ' Quantities of all rows that share a key are summed, just as groups adds
                ' OngkosKerja once for each such row.
                totalsQty(key) += qty

                ' Fills in the item code and name from a later row when the first row for the key
                ' left them empty.
                If String.IsNullOrEmpty(kode(key)) AndAlso dt.Columns.Contains("KodeBrg") AndAlso Not IsDBNull(r("KodeBrg")) Then
                    kode(key) = r("KodeBrg").ToString()
                End If
                If String.IsNullOrEmpty(nama(key)) AndAlso dt.Columns.Contains("NamaBrg") AndAlso Not IsDBNull(r("NamaBrg")) Then
                    nama(key) = r("NamaBrg").ToString()
                End If
            Next

            ' Output grouped rows with pekerja sub-tables
            rowsSb.AppendLine("<table class='report-table'>")
            ' There are seven header cells. The worker detail row spans all seven, and the footer
            ' uses 6 plus 1 cells to stay aligned with them.
            rowsSb.AppendLine("<thead><tr><th class='col-tgl'>TglFak</th><th class='col-notrx'>NoTrx</th><th class='col-idx'>Idx</th><th class='col-kode'>KodeBrg</th><th class='col-nama'>Nama Brg</th><th class='col-qty' style='text-align:right'>Qty</th><th class='col-total' style='text-align:right'>OngkosKerja</th></tr></thead>")
            rowsSb.AppendLine("<tbody>")
            Dim grandOngkos As Decimal = 0D
            ' Each key produces a main row followed by a detail row that holds its worker
            ' sub-table.
            For Each key In groups.Keys
                ' Splitting the composite key on "|" recovers the transaction number and index
                ' shown in the second and third columns.
                Dim parts = key.Split("|"c)
                Dim noTrx = parts(0)
                Dim idxVal = If(parts.Length > 1, parts(1), "")
                ' Date.MinValue marks a missing date and is printed as an empty cell.
                Dim tglText As String = If((dates.ContainsKey(key) AndAlso dates(key) <> Date.MinValue), dates(key).ToString("dd-MM-yy"), "")
                Dim ongkosVal = groups(key)
                rowsSb.AppendLine("<tr>")
                rowsSb.AppendLine("<td>" & HtmlEncode(tglText) & "</td>")
                rowsSb.AppendLine("<td>" & HtmlEncode(noTrx) & "</td>")
                rowsSb.AppendLine("<td>" & HtmlEncode(idxVal) & "</td>")
                rowsSb.AppendLine("<td>" & HtmlEncode(If(kode.ContainsKey(key), kode(key), "")) & "</td>")
                rowsSb.AppendLine("<td>" & HtmlEncode(If(nama.ContainsKey(key), nama(key), "")) & "</td>")
                ' Quantity and line charge are rounded to whole numbers by FormatNumber with 0
                ' decimals, while worker amounts keep 2 decimals. A 100000 charge split three ways
                ' therefore shows each worker at 33333.33 in two-decimal form.
                rowsSb.AppendLine("<td style='text-align:right'>" & FormatNumber(If(totalsQty.ContainsKey(key), totalsQty(key), 0D), 0) & "</td>")
                rowsSb.AppendLine("<td style='text-align:right'>" & FormatNumber(ongkosVal, 0) & "</td>")
                rowsSb.AppendLine("</tr>")

                ' Pekerja detail subtable
                rowsSb.AppendLine("<tr class='detail'><td colspan='7' style='padding-left:48px;'>")
                rowsSb.AppendLine("<strong>Detail Pekerja:</strong>")
                rowsSb.AppendLine("<table style='width:94%; margin-top:6px; margin-left:24px;'><thead><tr><th>Nama Pekerja</th><th style='text-align:right'>Ongkos</th></tr></thead><tbody>")
                For Each p In details(key)
                    rowsSb.AppendLine("<tr><td>" & HtmlEncode(p.Key) & "</td><td style='text-align:right'>" & FormatNumber(p.Value, 2) & "</td></tr>")
                Next
                rowsSb.AppendLine("</tbody></table>")
                rowsSb.AppendLine("</td></tr>")

                ' The grand total sums each key's accumulated charge, which is the same value
                ' printed in that row's OngkosKerja column.
                grandOngkos += ongkosVal
            Next
            rowsSb.AppendLine("</tbody>")
            ' colspan 6 covers the first six columns, so the total lands under the OngkosKerja
            ' column.
            rowsSb.AppendLine("<tfoot><tr><td colspan='6' style='text-align:right;font-weight:bold'>Grand Total</td><td style='text-align:right;font-weight:bold'>" & FormatNumber(grandOngkos, 0) & "</td></tr></tfoot>")
            rowsSb.AppendLine("</table>")

            rowsSb.AppendLine("</body></html>")

            ' Files go to a Report folder next to the executable. If creating that folder throws,
            ' the startup folder itself is used.
            Dim outDir = System.IO.Path.Combine(Application.StartupPath, "Report")
            Try
                If Not IO.Directory.Exists(outDir) Then IO.Directory.CreateDirectory(outDir)
            Catch ex As Exception
                outDir = Application.StartupPath
            End Try
            ' The file name is fixed, so each run overwrites the previous detail report.
            Dim outPath = System.IO.Path.Combine(outDir, "rptSales_Ongkos_Kerja.html")
            Debug.WriteLine("Report output path: " & outPath)
            Try
                ' A write failure shows the path and the exception, then returns before the report
                ' viewer is opened.
                IO.File.WriteAllText(outPath, rowsSb.ToString(), Text.Encoding.UTF8)
            Catch ex As Exception
                MsgBox("Gagal menulis file laporan. Path: " & outPath & vbCrLf & ex.ToString(), vbCritical, "Error")
                Return
            End Try
            ' Buka laporan di R_Sales_Pekerja agar bisa print / export PDF via WebBrowser
            OpenReportInR_Sales_Pekerja(outPath)


        Catch ex As Exception
            ' ex.ToString() puts the exception type, message and stack trace into the message box.
            MsgBox("Gagal membuat laporan HTML: " & ex.ToString(), vbCritical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Membuat laporan HTML versi Summary (group by NoTrx + Kode Barang) dengan total nominal ongkos per pekerja yang sudah dikali Qty.
    ''' </summary>
    Public Sub GenerateSalesOngkosKerjaSummaries(ByVal dtFrom As Date, ByVal dtTo As Date)
        ' This method has the same outer handler as the detail report. Here, write errors also end
        ' up in it, because the file write has no Try of its own.
        Try
            Dim dt As New DataTable
            ' SQL does the arithmetic: each joined row adds OngkosPerPekerja times Qty to its
            ' NoTrx and KodeBrg group, so two rows at 5000 with Qty 3 and 2 give 25000. Unlike the
            ' other reports, OngkosKerja and the worker list play no part here, and there is no
            ' worker filter.
            Dim q As String = "SELECT s.NoTrx, ISNULL(s.KodeBrg, '') AS KodeBrg, SUM(ISNULL(s.OngkosPerPekerja,0) * ISNULL(jd.Qty,1)) AS TotalNominal FROM Jual_Detail jd INNER JOIN Sales_Ongkos_Kerja s ON s.NoTrx = jd.NoFak AND s.Idx = jd.Idx WHERE jd.TglFak BETWEEN '" & dtFrom.ToString("yyyy-MM-dd") & "' AND '" & dtTo.ToString("yyyy-MM-dd") & " 23:59:59' GROUP BY s.NoTrx, s.KodeBrg ORDER BY s.NoTrx, s.KodeBrg"

            Try
                ' Uses the same DTCreate-then-SqlDataAdapter fallback as the detail report.
                DTCreate(q, dt)
            Catch ex As Exception
                ' Fallback via DB lookup
                Dim da As New Data.SqlClient.SqlDataAdapter(q, GetConnectionString())
                da.Fill(dt)
            End Try

            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("<!doctype html>")
            sb.AppendLine("<html><head><meta charset='utf-8'><title>Sales Ongkos Kerja - Summary</title>")
            ' A single style block; the three-column table keeps the default auto layout.
            sb.AppendLine("<style>body{font-family:Segoe UI, Tahoma, Arial; font-size:12px;} table{border-collapse:collapse; width:100%;} th,td{border:1px solid #ccc; padding:6px; text-align:left;} th{background:#f0f0f0;}</style>")
            sb.AppendLine("</head><body>")
            sb.AppendLine("<h2>Sales Ongkos Kerja - Summary</h2>")
            sb.AppendLine("<p>Periode: " & dtFrom.ToString("dd-MM-yy") & " s/d " & dtTo.ToString("dd-MM-yy") & "</p>")

            sb.AppendLine("<table>")
            sb.AppendLine("<thead><tr><th>NoTrx</th><th>Kode Barang</th><th style='text-align:right'>Total Nominal</th></tr></thead>")
            sb.AppendLine("<tbody>")
            Dim grand As Decimal = 0D
            ' Rows arrive already grouped and ordered by SQL, so each DataRow becomes one table
            ' row with no further aggregation.
            For Each r As DataRow In dt.Rows
                sb.AppendLine("<tr>")
                ' HtmlEncode takes the raw field object and turns DBNull into an empty cell.
                sb.AppendLine("<td>" & HtmlEncode(r("NoTrx")) & "</td>")
                sb.AppendLine("<td>" & HtmlEncode(r("KodeBrg")) & "</td>")
                ' The same converted value is added to grand just below. A query with no rows
                ' prints only the footer, with a total of 0.
                sb.AppendLine("<td style='text-align:right'>" & FormatNumber(Convert.ToDecimal(r("TotalNominal")), 0) & "</td>")
                sb.AppendLine("</tr>")
                grand += Convert.ToDecimal(r("TotalNominal"))
            Next
            sb.AppendLine("</tbody>")
            ' colspan 2 places the total under the Total Nominal column.
            sb.AppendLine("<tfoot><tr><td colspan='2' style='text-align:right;font-weight:bold'>Total</td><td style='text-align:right;font-weight:bold'>" & FormatNumber(grand, 0) & "</td></tr></tfoot>")
            sb.AppendLine("</table>")

            sb.AppendLine("</body></html>")

            Dim outDir = System.IO.Path.Combine(Application.StartupPath, "Report")
            Try
                If Not IO.Directory.Exists(outDir) Then IO.Directory.CreateDirectory(outDir)
            Catch ex As Exception
                outDir = Application.StartupPath
            End Try
            ' A separate file name keeps the summary from overwriting the detail report.
            Dim outPath = System.IO.Path.Combine(outDir, "rptSales_Ongkos_Kerja_Summary.html")
            ' There is no local Try here, so a write error goes to the outer handler and the
            ' viewer is not opened.
            IO.File.WriteAllText(outPath, sb.ToString(), Text.Encoding.UTF8)
            ' Buka laporan di R_Sales_Pekerja agar bisa print / export PDF via WebBrowser
            OpenReportInR_Sales_Pekerja(outPath)


        Catch ex As Exception
            MsgBox("Gagal membuat laporan Summary HTML: " & ex.ToString(), vbCritical, "Error")
        End Try
    End Sub

    ' Buat laporan Per Pekerja: kelompokkan total ongkos per pekerja (dipecah berdasarkan jumlah pekerja pada transaksi)
    Public Sub GenerateSalesOngkosKerjaPerPekerja(ByVal dtFrom As Date, ByVal dtTo As Date, Optional ByVal pekerja As String = "")
        Try
            Dim dt As New DataTable
            ' Same query and ordering as the detail report, but without the SQL-side worker
            ' filter. Filtering happens per individual name in memory further down.
            Dim q As String = "SELECT jd.NoFak AS NoTrx, jd.Idx, jd.TglFak, ISNULL(jd.Qty,1) AS Qty, ISNULL(jd.KodeBrg,'') AS KodeBrg, ISNULL(jd.Nama,'') AS NamaBrg, ISNULL(s.OngkosKerja,0) AS OngkosKerja, ISNULL(s.Pekerja,'') AS Pekerja, ISNULL(s.OngkosPerPekerja,0) AS OngkosPerPekerja FROM Jual_Detail jd INNER JOIN Sales_Ongkos_Kerja s ON s.NoTrx = jd.NoFak AND s.Idx = jd.Idx WHERE jd.TglFak BETWEEN '" & dtFrom.ToString("yyyy-MM-dd") & "' AND '" & dtTo.ToString("yyyy-MM-dd") & " 23:59:59'"
            q &= " ORDER BY jd.NoFak ASC, jd.TglFak ASC, jd.Idx ASC"

            Try
                DTCreate(q, dt)
            Catch ex As Exception
                ' Fallback via DB lookup if DTCreate behaves differently
                Dim da As New Data.SqlClient.SqlDataAdapter(q, GetConnectionString())
                da.Fill(dt)
            End Try

            ' Aggregate per pekerja
            Dim pekerjaMap As New Dictionary(Of String, List(Of Dictionary(Of String, Object)))
            ' pekerjaMap holds, for each worker name, one field dictionary per sales line that
            ' names that worker. summary holds that worker's running total of per-worker amounts.
            Dim summary As New Dictionary(Of String, Decimal)
            For Each r As DataRow In dt.Rows
                Dim pekerjaRaw As String = If(dt.Columns.Contains("Pekerja") AndAlso Not IsDBNull(r("Pekerja")), r("Pekerja").ToString(), "")
                Dim parts = pekerjaRaw.Split(New Char() {";"c, ","c, "|"c}, StringSplitOptions.RemoveEmptyEntries)
                ' Non-blank names are counted the same way as in the detail report, so the divisor
                ' matches the number of names that get entries.
                Dim cnt As Integer = Array.FindAll(parts, Function(p) p.Trim() <> "").Length
                ' Hitung ongkos per pekerja (per baris)
                Dim qty As Decimal = 1D
                If dt.Columns.Contains("Qty") AndAlso Not IsDBNull(r("Qty")) Then
                    Try
                        qty = Convert.ToDecimal(r("Qty"))
                    Catch
                        qty = 1D
                    End Try
                End If

                Dim dbOngkos As Decimal = 0D
                If dt.Columns.Contains("OngkosPerPekerja") AndAlso Not IsDBNull(r("OngkosPerPekerja")) Then dbOngkos = Convert.ToDecimal(r("OngkosPerPekerja"))
                Dim dbOngkosKerja As Decimal = 0D
                If dt.Columns.Contains("OngkosKerja") AndAlso Not IsDBNull(r("OngkosKerja")) Then dbOngkosKerja = Convert.ToDecimal(r("OngkosKerja"))

                Dim ongkosPerPekerja As Decimal = 0D
                ' The amount is chosen as in the detail report: a positive stored per-worker
                ' amount wins, otherwise OngkosKerja is divided by the name count. For example,
                ' 60000 over "A, B" gives 30000 each.
                If cnt > 0 Then
                    If dbOngkos > 0 Then
                        ongkosPerPekerja = dbOngkos
                    Else
                        ' dbOngkosKerja adalah total per transaksi; bagi rata ke pekerja
                        Try
                            ongkosPerPekerja = If(cnt > 0, dbOngkosKerja / CDec(cnt), 0D)
                        Catch
                            ongkosPerPekerja = 0D
                        End Try
                    End If
                Else
                    ongkosPerPekerja = dbOngkos
                End If

                ' Catat ongkos untuk setiap pekerja (jika ada)
                If cnt > 0 Then
                    For Each pcode In parts
                        Dim trimmed = pcode.Trim()
                        If trimmed = "" Then Continue For
                        ' filter berdasarkan parameter pekerja jika diset (case-insensitive)
                        If Not String.IsNullOrEmpty(pekerja) Then
                            ' The filter is a case-insensitive substring test against each single
                            ' name. Filter "an" keeps a name containing "An" but skips the other
                            ' names on the same line.
                            If trimmed.IndexOf(pekerja, StringComparison.CurrentCultureIgnoreCase) < 0 AndAlso Not trimmed.Equals(pekerja, StringComparison.CurrentCultureIgnoreCase) Then
                                Continue For
                            End If
                        End If
                        ' A worker's entries are created on the first name that passes the filter,
                        ' so only workers that pass it ever appear.
                        If Not pekerjaMap.ContainsKey(trimmed) Then
                            pekerjaMap(trimmed) = New List(Of Dictionary(Of String, Object))()
                            summary(trimmed) = 0D
                        End If
                        ' Each detail is a loosely typed field map that the output loop reads back
                        ' by key, so the key strings here must match the keys used in those reads.
                        Dim detail As New Dictionary(Of String, Object)
                        detail("NoTrx") = If(dt.Columns.Contains("NoTrx") AndAlso Not IsDBNull(r("NoTrx")), r("NoTrx").ToString(), "")
                        detail("Idx") = If(dt.Columns.Contains("Idx") AndAlso Not IsDBNull(r("Idx")), r("Idx").ToString(), "")
                        detail("TglFak") = If(dt.Columns.Contains("TglFak") AndAlso Not IsDBNull(r("TglFak")), Convert.ToDateTime(r("TglFak")), Date.MinValue)
                        detail("Qty") = qty
                        detail("KodeBrg") = If(dt.Columns.Contains("KodeBrg") AndAlso Not IsDBNull(r("KodeBrg")), r("KodeBrg").ToString(), "")
                        detail("NamaBrg") = If(dt.Columns.Contains("NamaBrg") AndAlso Not IsDBNull(r("NamaBrg")), r("NamaBrg").ToString(), "")
                        detail("Ongkos") = ongkosPerPekerja
                        ' TotalOngkos shows the whole line charge from this worker's view. Three
                        ' workers at 30000 each show 90000.
                        detail("TotalOngkos") = ongkosPerPekerja * cnt
                        detail("JumlahPekerja") = cnt
                        pekerjaMap(trimmed).Add(detail)
                        ' summary adds the same amount as the Ongkos column, so each worker's
                        ' summary total equals the subtotal of that worker's section.
                        summary(trimmed) += ongkosPerPekerja
                    Next
                Else
                    ' Jika tidak ada pekerja dilist, tetap tunjukkan summary total (rata ke no pekerja) 
                    Dim key = "(tanpa pekerja)"
                    ' Lines with no names are filed under the placeholder. An active filter keeps
                    ' them only when it equals the placeholder exactly, ignoring case, not when it
                    ' is merely a substring of it.
                    If Not String.IsNullOrEmpty(pekerja) AndAlso Not pekerja.Equals(key, StringComparison.CurrentCultureIgnoreCase) Then
                        ' jika filter aktif dan bukan untuk placeholder ini, skip
                        Continue For
                    End If
                    If Not pekerjaMap.ContainsKey(key) Then
                        pekerjaMap(key) = New List(Of Dictionary(Of String, Object))()
                        summary(key) = 0D
                    End If
                    Dim detail As New Dictionary(Of String, Object)
                    detail("NoTrx") = If(dt.Columns.Contains("NoTrx") AndAlso Not IsDBNull(r("NoTrx")), r("NoTrx").ToString(), "")
                    detail("Idx") = If(dt.Columns.Contains("Idx") AndAlso Not IsDBNull(r("Idx")), r("Idx").ToString(), "")
                    detail("TglFak") = If(dt.Columns.Contains("TglFak") AndAlso Not IsDBNull(r("TglFak")), Convert.ToDateTime(r("TglFak")), Date.MinValue)
                    detail("Qty") = qty
                    detail("KodeBrg") = If(dt.Columns.Contains("KodeBrg") AndAlso Not IsDBNull(r("KodeBrg")), r("KodeBrg").ToString(), "")
                    detail("NamaBrg") = If(dt.Columns.Contains("NamaBrg") AndAlso Not IsDBNull(r("NamaBrg")), r("NamaBrg").ToString(), "")
                    detail("Ongkos") = ongkosPerPekerja
                    ' With no names there is nothing to multiply, so TotalOngkos equals the single
                    ' amount and JumlahPekerja is 0.
                    detail("TotalOngkos") = ongkosPerPekerja
                    detail("JumlahPekerja") = 0
                    pekerjaMap(key).Add(detail)
                    summary(key) += ongkosPerPekerja
                End If
            Next

            ' Buat HTML: ringkasan per pekerja + daftar detail per pekerja
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("<!doctype html>")
            sb.AppendLine("<html><head><meta charset='utf-8'><title>Sales Ongkos Kerja - Per Pekerja</title>")
            sb.AppendLine("<style>body{font-family:Segoe UI, Tahoma, Arial; font-size:12px;} table{border-collapse:collapse; width:100%;} th,td{border:1px solid #ccc; padding:6px; text-align:left;} th{background:#f0f0f0;} .sub{font-size:11px;}</style>")
            sb.AppendLine("</head><body>")
            sb.AppendLine("<h2>Sales Ongkos Kerja - Per Pekerja</h2>")
            ' Four-digit years are used here, unlike the other two reports.
            sb.AppendLine("<p>Periode: " & dtFrom.ToString("dd-MM-yyyy") & " s/d " & dtTo.ToString("dd-MM-yyyy") & "</p>")
            If Not String.IsNullOrEmpty(pekerja) Then
                sb.AppendLine("<p>Filter Pekerja: " & HtmlEncode(pekerja) & "</p>")
            End If

            ' Jika ada filter pekerja dan tidak ada pekerja yang cocok, tampilkan pesan singkat. Every
            ' key in pekerjaMap already passed the filter while collecting.
            If Not String.IsNullOrEmpty(pekerja) AndAlso pekerjaMap.Count = 0 Then
                sb.AppendLine("<p>Tidak ada data untuk pekerja: " & HtmlEncode(pekerja) & "</p>")
            End If

            Dim grand As Decimal = 0D
            ' Urutkan key pekerja
            Dim keys = New List(Of String)(pekerjaMap.Keys)
            ' The sorted key list drives both the per-worker sections and the final summary table,
            ' so both list workers in the same order.
            keys.Sort()
            For Each pkey In keys
                ' jika filter pekerja aktif dan key tidak cocok dengan filter, lewati
                If Not String.IsNullOrEmpty(pekerja) Then
                    If Not pkey.Equals(pekerja, StringComparison.CurrentCultureIgnoreCase) AndAlso pkey.IndexOf(pekerja, StringComparison.CurrentCultureIgnoreCase) < 0 Then
                        Continue For
                    End If
                End If

                sb.AppendLine("<h3>" & HtmlEncode(pkey) & "</h3>")
                sb.AppendLine("<table>")
                sb.AppendLine("<thead><tr><th>TglFak</th><th>NoTrx</th><th>Idx</th><th>KodeBrg</th><th>Nama Brg</th><th style='text-align:right'>Qty</th><th style='text-align:right'>Jumlah Pekerja</th><th style='text-align:right'>Total Ongkos</th><th style='text-align:right'>Ongkos</th></tr></thead>")
                sb.AppendLine("<tbody>")
                Dim subtotal As Decimal = 0D
                For Each d In pekerjaMap(pkey)
                    ' Each condition is checked before converting; a Date.MinValue stored for a
                    ' missing date prints as an empty cell.
                    Dim tglText As String = If(d.ContainsKey("TglFak") AndAlso d("TglFak") IsNot Nothing AndAlso Not Convert.IsDBNull(d("TglFak")) AndAlso Convert.ToDateTime(d("TglFak")) <> Date.MinValue, Convert.ToDateTime(d("TglFak")).ToString("dd-MM-yy"), "")
                    sb.AppendLine("<tr>")
                    sb.AppendLine("<td>" & HtmlEncode(tglText) & "</td>")
                    sb.AppendLine("<td>" & HtmlEncode(d("NoTrx")) & "</td>")
                    sb.AppendLine("<td>" & HtmlEncode(d("Idx")) & "</td>")
                    sb.AppendLine("<td>" & HtmlEncode(d("KodeBrg")) & "</td>")
                    sb.AppendLine("<td>" & HtmlEncode(d("NamaBrg")) & "</td>")
                    ' Values come back from the map as Object, so each one is converted to Decimal
                    ' before being formatted as a whole number.
                    sb.AppendLine("<td style='text-align:right'>" & FormatNumber(Convert.ToDecimal(d("Qty")), 0) & "</td>")
                    sb.AppendLine("<td style='text-align:right'>" & FormatNumber(Convert.ToDecimal(d("JumlahPekerja")), 0) & "</td>")
                    sb.AppendLine("<td style='text-align:right'>" & FormatNumber(Convert.ToDecimal(d("TotalOngkos")), 0) & "</td>")
                    sb.AppendLine("<td style='text-align:right'>" & FormatNumber(Convert.ToDecimal(d("Ongkos")), 0) & "</td>")
                    sb.AppendLine("</tr>")
                    ' The subtotal sums only the Ongkos column, not TotalOngkos, so each worker is
                    ' credited with their own share alone.
                    subtotal += Convert.ToDecimal(d("Ongkos"))
                Next
                sb.AppendLine("</tbody>")
                ' colspan 8 spans every column before Ongkos, which places the subtotal under that
                ' column.
                sb.AppendLine("<tfoot><tr><td colspan='8' style='text-align:right;font-weight:bold'>Subtotal " & HtmlEncode(pkey) & "</td><td style='text-align:right;font-weight:bold'>" & FormatNumber(subtotal, 0) & "</td></tr></tfoot>")
                sb.AppendLine("</table>")
                sb.AppendLine("<br />")
                ' grand adds only the sections that were actually printed, so it equals the sum of
                ' the summary rows printed below.
                grand += subtotal
            Next

            ' Ringkasan keseluruhan per pekerja
            sb.AppendLine("<h3>Ringkasan Keseluruhan</h3>")
            sb.AppendLine("<table>")
            sb.AppendLine("<thead><tr><th>Pekerja</th><th style='text-align:right'>Total Nominal</th></tr></thead>")
            sb.AppendLine("<tbody>")
            For Each pkey In keys
                If Not String.IsNullOrEmpty(pekerja) Then
                    If Not pkey.Equals(pekerja, StringComparison.CurrentCultureIgnoreCase) AndAlso pkey.IndexOf(pekerja, StringComparison.CurrentCultureIgnoreCase) < 0 Then
                        Continue For
                    End If
                End If
                sb.AppendLine("<tr>")
                sb.AppendLine("<td>" & HtmlEncode(pkey) & "</td>")
                ' summary(pkey) exists for every key, because it was set to 0 together with the
                ' matching pekerjaMap entry.
                sb.AppendLine("<td style='text-align:right'>" & FormatNumber(summary(pkey), 0) & "</td>")
                sb.AppendLine("</tr>")
            Next
            sb.AppendLine("</tbody>")
            ' The footer reuses grand from the section loop instead of summing this table again.
            sb.AppendLine("<tfoot><tr><td style='text-align:right;font-weight:bold'>Total</td><td style='text-align:right;font-weight:bold'>" & FormatNumber(grand, 0) & "</td></tr></tfoot>")
            sb.AppendLine("</table>")

            sb.AppendLine("</body></html>")

            Dim outDir = System.IO.Path.Combine(Application.StartupPath, "Report")
            Try
                If Not IO.Directory.Exists(outDir) Then IO.Directory.CreateDirectory(outDir)
            Catch ex As Exception
                outDir = Application.StartupPath
            End Try
            ' Uses its own file name, separate from the detail and summary outputs.
            Dim outPath = System.IO.Path.Combine(outDir, "rptSales_Ongkos_Kerja_PerPekerja.html")
            IO.File.WriteAllText(outPath, sb.ToString(), Text.Encoding.UTF8)
            ' Buka laporan di R_Sales_Pekerja agar bisa print / export PDF via WebBrowser
            OpenReportInR_Sales_Pekerja(outPath)

        Catch ex As Exception
            MsgBox("Gagal membuat laporan HTML: " & ex.ToString(), vbCritical, "Error")
        End Try
    End Sub


    ''' <summary>
    ''' Reuses an open R_Sales_Pekerja instance when one exists, so repeated reports load into the
    ''' same window; otherwise it creates a new instance.
    ''' </summary>
    Private Sub OpenReportInR_Sales_Pekerja(ByVal outPath As String)
        Try
            Dim f As Brirovia.R_Sales_Pekerja = Nothing
            ' Scans Application.OpenForms and stops at the first form of that type.
            For Each fm As Form In Application.OpenForms
                If TypeOf fm Is Brirovia.R_Sales_Pekerja Then
                    f = DirectCast(fm, Brirovia.R_Sales_Pekerja)
                    Exit For
                End If
            Next
            If f Is Nothing Then
                f = New Brirovia.R_Sales_Pekerja()
            End If

            ' The file is passed to the form before the form is shown or brought to the front.
            f.LoadFile(outPath)
            ' A hidden instance is shown; a visible one is brought in front of other windows.
            If Not f.Visible Then
                f.Show()
            Else
                f.BringToFront()
            End If
        Catch ex As Exception
            Try
                ' If the form step throws, the file is opened through the shell with the program
                ' associated with its file type.
                Dim psi As New System.Diagnostics.ProcessStartInfo(outPath)
                psi.UseShellExecute = True
                System.Diagnostics.Process.Start(psi)
            Catch
                Try
                    ' As a last resort the path goes to explorer.exe. Only if that also fails does
                    ' a message appear, showing both the form error and this one.
                    System.Diagnostics.Process.Start("explorer.exe", outPath)
                Catch ex2 As Exception
                    MsgBox("Gagal membuka laporan. Path: " & outPath & vbCrLf & "Error: " & ex.ToString() & vbCrLf & ex2.ToString(), vbCritical, "Error")
                End Try
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Used only by the SqlDataAdapter fallbacks in the three report methods.
    ''' </summary>
    Private Function GetConnectionString() As String
        Try
            ' Returns an empty string when the BriroviaConnection entry is absent, because the
            ' missing entry makes the property access throw.
            Return System.Configuration.ConfigurationManager.ConnectionStrings("BriroviaConnection").ConnectionString
        Catch
            Return ""
        End Try
    End Function

    Private Function HtmlEncode(obj As Object) As String
        ' Nothing and DBNull both become "", so callers can pass raw DataRow fields or dictionary
        ' values directly.
        If obj Is Nothing OrElse Convert.IsDBNull(obj) Then Return ""
        Dim s = obj.ToString()
        ' Ampersands are replaced first, so the entities added by the later replacements are not
        ' escaped again. For example, "a<b & c" becomes "a&lt;b &amp; c".
        s = s.Replace("&", "&amp;")
        s = s.Replace("<", "&lt;")
        s = s.Replace(">", "&gt;")
        ' Escaping both kinds of quote keeps a value usable inside an attribute delimited by
        ' either quote.
        s = s.Replace("""", "&quot;")
        s = s.Replace("'", "&#39;")
        Return s
    End Function

    ' Export using WebBrowser control: load the HTML file and call ShowPrintDialog (choose PDF printer in the dialog)
    Public Sub ExportHtmlToPdf(ByVal htmlPath As String)
        Try
            ' A null or empty path stops with a warning before any file or form work begins.
            If String.IsNullOrEmpty(htmlPath) Then
                MsgBox("Path HTML kosong.", vbExclamation, "Export PDF")
                Return
            End If

            ' GetFullPath resolves a relative path against the current directory, so the existence
            ' check and the URI below use the same absolute location.
            Dim fullPath = System.IO.Path.GetFullPath(htmlPath)
            If Not System.IO.File.Exists(fullPath) Then
                MsgBox("File HTML tidak ditemukan: " & fullPath, vbExclamation, "Export PDF")
                Return
            End If

            ' The WebBrowser is navigated to a file URI, which AbsoluteUri builds from the
            ' absolute path with characters such as spaces escaped.
            Dim fileUri = New Uri(fullPath).AbsoluteUri
            ' Using disposes the host form and its WebBrowser once ShowDialog returns.
            Using f As New Form()
                f.StartPosition = FormStartPosition.CenterParent
                f.WindowState = FormWindowState.Maximized
                Dim wb As New WebBrowser()
                ' Script errors from the page are suppressed, so no script error dialog interrupts
                ' the print flow.
                wb.ScriptErrorsSuppressed = True
                wb.Dock = DockStyle.Fill
                f.Controls.Add(wb)

                ' use DocumentCompleted to show print dialog
                Dim shownFlag = False
                ' The handler is attached before Navigate so the completion event cannot be
                ' missed. Finally closes the form only when the print dialog could not be shown,
                ' which ends ShowDialog; otherwise the user closes it once printing is done.
                AddHandler wb.DocumentCompleted, Sub(s, e)
                                                      Try
                                                          ' Show the standard print dialog so user can choose the PDF printer
                                                          wb.ShowPrintDialog()
                                                          ' The lambda captures the flag, and it is set only
                                                          ' after ShowPrintDialog returns. If that call
                                                          ' throws, the flag stays False and Finally closes
                                                          ' the form.
                                                          shownFlag = True
                                                      Catch ex As Exception
                                                          MsgBox("Gagal mencetak ke PDF: " & ex.Message, vbCritical, "Export PDF")
                                                      Finally
                                                          Try
                                                              If Not shownFlag Then f.Close()
                                                          Catch
                                                          End Try
                                                      End Try
                                                  End Sub

                ' Navigate returns before loading finishes; the DocumentCompleted handler above
                ' does the printing once the document has loaded.
                wb.Navigate(fileUri)
                ' Show modal so the print dialog lives while preview open
                f.ShowDialog()
            End Using
        Catch ex As Exception
            MsgBox("Error saat export ke PDF: " & ex.ToString(), vbCritical, "Export PDF")
        End Try
    End Sub

End Module
