''' <summary>
''' Queues the keys of transaction rows, within a chosen date range, into the DataUploader table,
''' one table pair or every pair at a time. On load the form applies the saved style and fills
''' cboData, whose entries must match the strings btnUpload_Click compares against. btnUpload_Click
''' formats both date pickers as yyyyMMdd and calls BulkCopy once per table with a WHERE filter and
''' a key column. BulkCopy's mode depends on chkDiffOnly: checked queues only keys missing from the
''' DTCreateO result, unchecked queues every matching row. Unchecking the box asks for confirmation
''' first.
''' </summary>
Public Class DB_Uploader

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' StyleManager takes the saved style number first; the checks below then match the form's
        ' BackColor to that same number.
        StyleManager.ManagerStyle = My.Settings.Style

        ' The checks run independently, so a Style value outside 0 to 9 leaves the BackColor from
        ' the designer unchanged.
        If My.Settings.Style = 0 Then
            BackColor = Color.FromArgb(194, 217, 247)
        End If
        'silver
        If My.Settings.Style = 1 Then
            BackColor = Color.FromArgb(202, 205, 214)
        End If
        'black, hitam background x
        If My.Settings.Style = 2 Then
            BackColor = Color.FromArgb(125, 125, 125)
        End If
        'biru muda (default)
        If My.Settings.Style = 3 Then
            BackColor = Color.FromArgb(238, 243, 250)
        End If
        'whitesmoke x
        If My.Settings.Style = 4 Then
            BackColor = Color.WhiteSmoke
        End If
        'metro
        If My.Settings.Style = 5 Then
            BackColor = Color.FromArgb(207, 221, 238)
        End If

        ' Office 2010 silver
        If My.Settings.Style = 6 Then
            BackColor = Color.FromArgb(211, 211, 211)
        End If

        'office2010 Black, buat menu warna hitam x
        If My.Settings.Style = 7 Then
            BackColor = Color.WhiteSmoke
        End If

        'office2010 blue
        If My.Settings.Style = 8 Then
            BackColor = Color.FromArgb(208, 215, 226)
        End If

        'windows
        If My.Settings.Style = 9 Then
            BackColor = Color.White
        End If

        ' Clearing first keeps a repeated Load from duplicating entries; each text here must match
        ' a branch in btnUpload_Click exactly, or that choice runs no BulkCopy.
        With cboData
            .Items.Clear()
            .Items.Add("Semua Data")
            .Items.Add("Penjualan")
            .Items.Add("Pembelian")
            .Items.Add("Penggunaan Stok")
            .Items.Add("Retur Beli")
            .Items.Add("Retur Jual")
            .Items.Add("Stok Opname")
            .Items.Add("Transfer Stok")
            .Items.Add("Pecah Stok")
            .Items.Add("Hutang")
            .Items.Add("Piutang")
            .Items.Add("Kas Keluar Kasir")
            .Items.Add("Jurnal")

            ' Preselects the sales entry, so an upload without touching the combo queues only
            ' JualHead and JualDetail.
            .Text = "Penjualan"
        End With

    End Sub

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click

        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        ' Resets the bar before the first table; BulkCopy also resets it per table in full mode.
        PB.Value = 0
        ' The bounds go into the SQL as yyyyMMdd, which SQL Server reads the same whatever the
        ' workstation's culture or the session's language.
        Dim Dari As String = dtDari.Value.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
        Dim Sampai As String = dtSampai.Value.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)

        ' Semua Data repeats every single-choice branch in list order, always calling a head table
        ' before its detail table.
        If cboData.Text = "Semua Data" Then
            BulkCopy("JualHead", "TglFaktur Between '" + Dari + "' AND '" + Sampai + "'", "NoFaktur")
            ' Only JualDetail gets explicit times: without the 23:59:59.999 suffix the upper bound
            ' would be midnight at the start of Sampai, and rows timed later that day would be
            ' left out.
            BulkCopy("JualDetail", "TglFak Between '" + Dari + " 00:00:00.000' AND '" + Sampai + " 23:59:59.999'", "NoFak")

            BulkCopy("BeliHead", "TglFaktur Between '" + Dari + "' AND '" + Sampai + "'", "NoFaktur")
            BulkCopy("BeliDetail", "TglFak Between '" + Dari + "' AND '" + Sampai + "'", "NoFak")

            BulkCopy("PStockHead", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
            BulkCopy("PStockDetail", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")

            BulkCopy("ReturBeliHead", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
            BulkCopy("ReturBeli", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")

            BulkCopy("ReturJualHead", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
            BulkCopy("ReturJual", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")

            BulkCopy("AturStock", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")

            BulkCopy("Stock_Transfer", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "No_Trx")

            BulkCopy("PecahStock", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")

            BulkCopy("Hutang", "TglFaktur Between '" + Dari + "' AND '" + Sampai + "'", "NoFaktur")

            BulkCopy("Piutang", "TglFaktur Between '" + Dari + "' AND '" + Sampai + "'", "NoFaktur")

            BulkCopy("Jurnal_Kasir", "Tgl_Trx Between '" + Dari + "' AND '" + Sampai + "'", "No_Trx")


            BulkCopy("Jurnal_Head", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "No_Trx")
            BulkCopy("Jurnal_Detail", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "No_Trx")
        ElseIf cboData.Text = "Penjualan" Then
            BulkCopy("JualHead", "TglFaktur Between '" + Dari + "' AND '" + Sampai + "'", "NoFaktur")
            BulkCopy("JualDetail", "TglFak Between '" + Dari + " 00:00:00.000' AND '" + Sampai + " 23:59:59.999'", "NoFak")
        ElseIf cboData.Text = "Pembelian" Then
            BulkCopy("BeliHead", "TglFaktur Between '" + Dari + "' AND '" + Sampai + "'", "NoFaktur")
            BulkCopy("BeliDetail", "TglFak Between '" + Dari + "' AND '" + Sampai + "'", "NoFak")
        ElseIf cboData.Text = "Penggunaan Stok" Then
            BulkCopy("PStockHead", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
            BulkCopy("PStockDetail", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
        ElseIf cboData.Text = "Retur Beli" Then
            BulkCopy("ReturBeliHead", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
            BulkCopy("ReturBeli", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
        ElseIf cboData.Text = "Retur Jual" Then
            BulkCopy("ReturJualHead", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
            BulkCopy("ReturJual", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
        ElseIf cboData.Text = "Stok Opname" Then
            BulkCopy("AturStock", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
        ElseIf cboData.Text = "Transfer Stok" Then
            BulkCopy("Stock_Transfer", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "No_Trx")
        ElseIf cboData.Text = "Pecah Stok" Then
            BulkCopy("PecahStock", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "NoTrx")
        ElseIf cboData.Text = "Hutang" Then
            BulkCopy("Hutang", "TglFaktur Between '" + Dari + "' AND '" + Sampai + "'", "NoFaktur")
        ElseIf cboData.Text = "Piutang" Then
            BulkCopy("Piutang", "TglFaktur Between '" + Dari + "' AND '" + Sampai + "'", "NoFaktur")
        ElseIf cboData.Text = "Kas Keluar Kasir" Then
            BulkCopy("Jurnal_Kasir", "Tgl_Trx Between '" + Dari + "' AND '" + Sampai + "'", "No_Trx")
        ElseIf cboData.Text = "Jurnal" Then
            BulkCopy("Jurnal_Head", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "No_Trx")
            BulkCopy("Jurnal_Detail", "Tanggal Between '" + Dari + "' AND '" + Sampai + "'", "No_Trx")
        End If
        Cursor = Cursors.Default
        ' Reached after every table has been processed, because BulkCopy's full mode catches its
        ' own errors.
        lblProcess.Text = "Sukses"
        MsgBox("Sukses", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Filter is raw SQL placed after WHERE, and row(0) supplies the key value, so KeyCol must name
    ''' the table's first column.
    ''' </summary>
    Sub BulkCopy(tblName As String, Filter As String, KeyCol As String)
        If chkDiffOnly.Checked = True Then 'diff only
            Dim DT As New DataTable
            ' The same SELECT runs through DTCreate and DTCreateO, so both tables hold rows for
            ' the identical date filter.
            DTCreate("SELECT * FROM " + tblName + " WHERE " + Filter + "", DT)

            Dim DTpusat As New DataTable
            DTCreateO("SELECT * FROM " + tblName + " WHERE " + Filter + "", DTpusat)

            For Each row As DataRow In DT.Rows
                ' For KeyCol NoFak and a first-column value A1, the filter is "NoFak= 'A1'"; zero
                ' matches means DTpusat lacks that key. There is no de-duplication, so a detail
                ' table with three rows for one missing key queues that key three times.
                If DTpusat.Select(KeyCol + "= '" + row(0).ToString + "'").Length = 0 Then
                    ' Passes the same action and empty trailing values that the full-mode INSERT
                    ' below writes directly.
                    Uploader_INS(tblName, KeyCol, CStr(row(0)), "Insert", "", "")
                End If
            Next
        Else
            ' Full mode queues every row the filter returns, whether or not it already exists
            ' elsewhere.
            Try
                PB.Value = 0
                Cursor = Cursors.WaitCursor
                lblProcess.Text = "Memasukan ke antrian " + tblName + ""

                Dim DTLocal As New DataTable
                DTCreate("SELECT * FROM " + tblName + " WHERE " + Filter + "", DTLocal)

                Dim CMD As New SqlClient.SqlCommand
                ' One command and the connection returned by CONN.Open serve every row of this
                ' table.
                CMD.Connection = CONN.Open

                ' Setting Maximum to the row count lets the loop's PB.Value += 1 end exactly at
                ' Maximum; with zero rows the loop never runs.
                PB.Maximum = DTLocal.Rows.Count
                For Each row As DataRow In DTLocal.Rows
                    With CMD
                        ' The VALUES list is positional (table name, key column, key value,
                        ' 'Insert', two empty strings) and must follow DataUploader's column
                        ' order.
                        .CommandText = "INSERT INTO DataUploader  VALUES('" + tblName + "','" + KeyCol + "',@KeyValue,'Insert','','')"
                        ' Clearing each pass keeps the command holding only the current row's
                        ' @KeyValue.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@KeyValue", row(0).ToString)
                        .ExecuteNonQuerySafe(System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    PB.Value += 1
                Next

                Cursor = Cursors.Default
            Catch ex As Exception
                Cursor = Cursors.Default
                ' Rows inserted before the failure stay queued because the shown code uses no
                ' transaction, and the caller then moves on to its next table.
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If
    End Sub

    Private Sub chkDiffOnly_CheckedChanged(sender As Object, e As EventArgs) Handles chkDiffOnly.CheckedChanged
        If chkDiffOnly.Checked = False Then
            ' Only unchecking prompts; checking the box again needs no confirmation.
            Msg = MsgBox("Proses Semua Data akan membutuhkan waktu cukup panjang dalam antrian data.Lanjutkan?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            ' 7 is MsgBoxResult.No. Re-checking the box raises CheckedChanged again with Checked
            ' True, so no second prompt appears.
            If Msg = 7 Then
                chkDiffOnly.Checked = True
            Else
                ' Assigning the value the box already has raises no further event.
                chkDiffOnly.Checked = False
            End If
        End If
    End Sub
End Class
