' Queues rows of a set of tables into the DataUploader table, one queue row per record key, for a
' date range the user picks. On load, the form fills the category list. The upload button turns
' the chosen category into one or more BulkCopy calls, each naming a table, a WHERE filter and a
' key column. BulkCopy either queues every matching row, or, when chkDiffOnly is checked, reads
' the same query through DTCreateL and DTCreateO and queues only the keys the DTCreateO result
' lacks. Every queued row carries the method 'Insert' and empty second-key fields.
Imports JalveRen.Online_DB
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Public Class DB_Uploader

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The upload handler compares cboData.Text with these exact strings, so renaming an item
        ' here without renaming its ElseIf makes that choice queue nothing while still reporting
        ' success.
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
            .Items.Add("System")
            ' The form starts on Penjualan, which queues JualHead and JualDetail.
            .Text = "Penjualan"
        End With

    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        ' Each full-copy BulkCopy call resets PB again, so the bar shows progress for the current
        ' table only.
        PB.Value = 0
        ' The bounds go into the SQL as yyyyMMdd, which SQL Server reads the same whatever the
        ' workstation's culture or the session's language.
        Dim Dari As String = dtDari.Value.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
        Dim Sampai As String = dtSampai.Value.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)

        ' Semua Data runs the calls of every category below, in branch order, except System, which
        ' is queued only when chosen on its own.
        If cboData.Text = "Semua Data" Then
            BulkCopy("JualHead", "TglFaktur Between '" & Dari & "' AND '" & Sampai & "'", "NoFaktur")
            ' Only JualDetail gets explicit times. 23:59:59.997 is the largest SQL Server datetime
            ' value before the next midnight, so a TglFak at 14:30 on the Sampai day falls inside
            ' the range.
            BulkCopy("JualDetail", "TglFak Between '" & Dari & " 00:00:00.000' AND '" & Sampai & " 23:59:59.997'", "NoFak")
            BulkCopy("BeliHead", "TglFaktur Between '" & Dari & "' AND '" & Sampai & "'", "NoFaktur")
            BulkCopy("BeliDetail", "TglFak Between '" & Dari & "' AND '" & Sampai & "'", "NoFak")
            BulkCopy("PStockHead", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("PStockDetail", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("ReturBeliHead", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("ReturBeli", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("ReturJualHead", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("ReturJual", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("AturStock", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("Stock_Transfer", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "No_Trx")
            BulkCopy("PecahStock", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("Hutang", "TglFaktur Between '" & Dari & "' AND '" & Sampai & "'", "NoFaktur")
            BulkCopy("Piutang", "TglFaktur Between '" & Dari & "' AND '" & Sampai & "'", "NoFaktur")
            BulkCopy("Jurnal_Kasir", "Tgl_Trx Between '" & Dari & "' AND '" & Sampai & "'", "No_Trx")
            BulkCopy("Jurnal_Head", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "No_Trx")
            BulkCopy("Jurnal_Detail", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "No_Trx")
        ElseIf cboData.Text = "Penjualan" Then
            BulkCopy("JualHead", "TglFaktur Between '" & Dari & "' AND '" & Sampai & "'", "NoFaktur")
            BulkCopy("JualDetail", "TglFak Between '" & Dari & " 00:00:00.000' AND '" & Sampai & " 23:59:59.997'", "NoFak")
        ElseIf cboData.Text = "Pembelian" Then
            BulkCopy("BeliHead", "TglFaktur Between '" & Dari & "' AND '" & Sampai & "'", "NoFaktur")
            BulkCopy("BeliDetail", "TglFak Between '" & Dari & "' AND '" & Sampai & "'", "NoFak")
        ElseIf cboData.Text = "Penggunaan Stok" Then
            BulkCopy("PStockHead", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("PStockDetail", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
        ElseIf cboData.Text = "Retur Beli" Then
            BulkCopy("ReturBeliHead", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("ReturBeli", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
        ElseIf cboData.Text = "Retur Jual" Then
            BulkCopy("ReturJualHead", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
            BulkCopy("ReturJual", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
        ElseIf cboData.Text = "Stok Opname" Then
            BulkCopy("AturStock", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
        ElseIf cboData.Text = "Transfer Stok" Then
            BulkCopy("Stock_Transfer", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "No_Trx")
        ElseIf cboData.Text = "Pecah Stok" Then
            BulkCopy("PecahStock", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "NoTrx")
        ElseIf cboData.Text = "Hutang" Then
            BulkCopy("Hutang", "TglFaktur Between '" & Dari & "' AND '" & Sampai & "'", "NoFaktur")
        ElseIf cboData.Text = "Piutang" Then
            BulkCopy("Piutang", "TglFaktur Between '" & Dari & "' AND '" & Sampai & "'", "NoFaktur")
        ElseIf cboData.Text = "Kas Keluar Kasir" Then
            BulkCopy("Jurnal_Kasir", "Tgl_Trx Between '" & Dari & "' AND '" & Sampai & "'", "No_Trx")
        ElseIf cboData.Text = "Jurnal" Then
            BulkCopy("Jurnal_Head", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "No_Trx")
            BulkCopy("Jurnal_Detail", "Tanggal Between '" & Dari & "' AND '" & Sampai & "'", "No_Trx")
        ElseIf cboData.Text = "System" Then
            ' System has no date condition: every row with a non-null NamaPerusahaan is queued,
            ' keyed by that column.
            BulkCopy("System", "NamaPerusahaan IS NOT NULL", "NamaPerusahaan")
        End If
        Me.Cursor = Cursors.Default

        ' Sukses follows every run in which no exception escapes: the full-copy branch and
        ' Uploader_INS show their own error boxes and carry on.
        lblProcess.Text = "Sukses"
        MsgBox("Sukses", vbInformation)
    End Sub


    ''' <summary>
    ''' The key value always comes from column 0 of each row, so KeyCol must name the table's first
    ''' column for the queued pair and the diff comparison to match. Filter is pasted into the SQL
    ''' text as it is.
    ''' </summary>
    Sub BulkCopy(ByVal tblName As String, ByVal Filter As String, ByVal KeyCol As String)

        'choose newrecords or all
        If chkDiffOnly.Checked Then
            Dim dtL As New DataTable
            Dim dtO As New DataTable

            DTCreateL("SELECT * FROM " & tblName & " WHERE " & Filter & "", dtL)
            DTCreateO("SELECT * FROM " & tblName & " WHERE " & Filter & "", dtO)
            For Each r As DataRow In dtL.Rows
                ' The key is quoted as a string literal in the DataTable filter with single quotes
                ' doubled, so AB'1 becomes 'AB''1'. A key with no match in dtO is queued through
                ' Uploader_INS, which opens one connection per row.
                If dtO.Select(KeyCol & "= '" & r(0).ToString.Replace("'", "''") & "'").Length = 0 Then
                    Uploader_INS(tblName, KeyCol, r(0))
                End If
            Next
        Else
            Dim dt As New DataTable
            ' One command serves every row; its parameters are cleared before each insert.
            Dim SQ As New SqlCommand

            Try
                PB.Value = 0
                Me.Cursor = Cursors.WaitCursor
                lblProcess.Text = "Memasukan ke antrian " & tblName & ""
                DTCreateL("SELECT * FROM " & tblName & " WHERE " & Filter & "", dt)

                SQ.Connection = CONN.Open

                ' Maximum equals the row count, so the bar fills after the last insert. With zero
                ' rows the loop never runs and the bar stays at 0.
                PB.Maximum = dt.Rows.Count

                For Each rData As DataRow In dt.Rows
                    With SQ
                        ' The positional VALUES list fills six columns in the order TableName,
                        ' KeyCol, KeyVal, Method, KeyCol2, KeyVal2 that Uploader_INS names.
                        ' DataUploader must therefore have exactly those six columns, in that
                        ' order.
                        .CommandText = "INSERT INTO DataUploader  VALUES(@tn,@kc,@kv,'Insert','','')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@tn", tblName)
                        .Parameters.AddWithValue("@kc", KeyCol)
                        .Parameters.AddWithValue("@kv", rData(0).ToString)
                        .ExecuteNonQuery()
                    End With

                    PB.value += 1
                Next
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                ' Queuing stops for this table only. Rows already inserted stay queued, and the
                ' caller goes on to the next table.
                MsgBox("" & System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message & "", MsgBoxStyle.Critical)
            End Try

        End If
    End Sub

    Private Sub chkDiffOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDiffOnly.CheckedChanged
        ' Only unchecking asks for confirmation, since queuing all rows takes long.
        If chkDiffOnly.Checked = False Then
            Msg = MsgBox("Proses Semua Data akan membutuhkan waktu cukup panjang dalam antrian data.Lanjutkan?", vbQuestion + vbYesNo)
            ' 7 is the No result. Re-checking raises this handler again with Checked True, so
            ' there is no second prompt. On Yes the box stays unchecked, and setting False again
            ' raises no event.
            If Msg = 7 Then
                chkDiffOnly.Checked = True
            Else
                chkDiffOnly.Checked = False
            End If
        End If
    End Sub

End Class
