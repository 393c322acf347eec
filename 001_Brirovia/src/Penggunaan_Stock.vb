' Windows form for recording stock usage. Items are entered one line at a time into a temporary
' table keyed by the transaction number, shown in a grid, and copied to the permanent detail table
' on save. In New mode FIRST_LOAD reserves a number by inserting a bare header row. Each Enter in
' the quantity box appends a temp row, reloads the grid and re-sums the total. Save fills the
' header, moves the temp rows to PStockDetail, deletes them and starts again under a fresh number.
' When the Telegram authorization setting is on, saving waits: Otorisasi_Telegram sends the item
' list to registered recipients and TimerBlink polls an inbox table for a yes or no reply.
Imports System.Data.SqlClient

Public Class Penggunaan_Stock

    ''' <summary>
    ''' Either "New" or "Edit". Callers set it before showing the form, and it is reset to "New"
    ''' after Save or Cancel. FIRST_LOAD, Save, SUM_DB and btnCancel_Click branch on it.
    ''' </summary>
    Public Jenis_Penggunaan_BB As String
    ''' <summary>
    ''' Set to "OK" by CEK_Detail once PStockDetail holds rows for the current number, which lets
    ''' btnClose_Click close without asking.
    ''' </summary>
    Dim Status_Trx As String
    ''' <summary>
    ''' Subtotal is quantity times HPP from HITUNG and is stored in each temp row. Total takes the
    ''' summed grand total, but only in Edit mode.
    ''' </summary>
    Dim Total, TotalDisc, Subtotal, SubDiscount, Bayar, Sisa As Double
    ''' <summary>
    ''' Next line index as text, produced by GET_IDx and consumed by INSERT_DETAIL_TEMP.
    ''' </summary>
    Public strIDx As String
    ''' <summary>
    ''' Selects the delete scope in DEL_PStockDetailTemp: "Del_One" removes only the grid's current
    ''' row, and any other value removes all temp rows for the number.
    ''' </summary>
    Dim DGX_DEL As String
    ''' <summary>
    ''' Copy of the location check result taken in cboLocation_KeyDown.
    ''' </summary>
    Dim Lunas, StatusLokasi As Boolean

    ''' <summary>
    ''' In New mode a fresh number is generated and reserved at once by INS_NUM, so the header row
    ''' exists before any line is typed and UPDATE_Head can later fill it. Saving stays disabled
    ''' until a line is entered. In Edit mode the number is kept, the button reads Update and the
    ''' close button is disabled.
    ''' </summary>
    Sub FIRST_LOAD()
        If Jenis_Penggunaan_BB = "New" Then
            txtNoTrx.Text = GET_NEW_NUM("NoTrx", "PStockHead", 12, "U", "yy", "", "")
            INS_NUM()
            mnuSimpan.Enabled = False
            btnSimpan.Enabled = False
            mnuSimpan.Enabled = False
            btnSimpan.Text = "Simpan"
            btnClose.Enabled = True
            dtTanggal.Value = Date.Today
        Else
            mnuSimpan.Enabled = True
            mnuSimpan.Enabled = True
            btnSimpan.Text = "Update"
            mnuSimpan.Enabled = True
            btnClose.Enabled = False
        End If

        btnHPP.Visible = False

        ' UPDATE_Head stores this text as the journal id exactly as shown.
        txtJurnal_ID.Text = "Auto"
        txtKodeBrg.Select()
    End Sub

    ''' <summary>
    ''' Both combos bind to the same DataTable, so within one binding context they share a position:
    ''' picking a code moves the name box to the same row, and the reverse. Text is blanked so no
    ''' item appears preselected.
    ''' </summary>
    Sub Populate_Combo()
        Try
            DTCreate("Select * From Barang", dtcboBarang)

            With txtKodeBrg
                .DataSource = dtcboBarang
                .DisplayMember = "Kode"
                .ValueMember = "Kode"
                .Text = ""
            End With

            With txtNamaBrg
                .DataSource = dtcboBarang
                .DisplayMember = "Nama"
                .ValueMember = "Nama"
                .Text = ""
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Each SELECT_ helper loads its shared DataTable from the SQL string the caller stored just
    ''' before the call, and any error goes to HandleError.
    ''' </summary>
    Sub SELECT_PStockHead()
        Try
            DTCreate(strSQLPStockHead, dtPStockHead)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the header row for the current number, releasing the number reserved by INS_NUM. The
    ''' in-memory header table is emptied first.
    ''' </summary>
    Sub DELETE_PStockHead()
        dtPStockHead.Clear()
        cmdPStockHead = New SqlCommand
        With cmdPStockHead
            .CommandType = CommandType.Text
            .CommandText = "Delete From PStockHead Where NoTrx=@NoTrx"
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                Call ExecuteNonQuerySafe(cmdPStockHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    Sub SELECT_PStockDetailTemp()
        Try
            DTCreate(strSQLPStockDetailTemp, dtPStockDetailTemp)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub SELECT_PStockDetail()
        Try
            DTCreate(strSQLPStockDetail, dtPStockDetail)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub SELECT_Barang()
        Try
            DTCreate(strSQLBarang, dtBarang)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a header row that carries only NoTrx. UPDATE_Head fills every other column during
    ''' Save.
    ''' </summary>
    Sub INS_NUM()
        cmdPStockHead = New SqlCommand
        With cmdPStockHead
            .CommandText = "Insert Into PStockHead(NoTrx)VALUES(@NoTrx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                Call ExecuteNonQuerySafe(cmdPStockHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Looks up the typed code with quotes doubled, so O'R becomes O''R inside the SQL literal. On
    ''' a match the name, unit and HPP boxes are bound to the first result row, and HPP is then
    ''' reformatted, so 2500 shows as 2,500.00 under a comma-grouping culture. Focus moves to the
    ''' location combo when several locations are enabled. Otherwise quantity defaults to 1 and gets
    ''' focus.
    ''' </summary>
    Sub CEK_Barang()
        strSQLBarang = "Select * From Barangs WHERE Kode='" & txtKodeBrg.Text.Replace("'", "''") & "'"
        SELECT_Barang()

        If dtBarang.Rows.Count > 0 Then
            txtNamaBrg.DataBindings.Clear()
            txtNamaBrg.DataBindings.Add("Text", dtBarang, "Nama")

            txtSatuan.DataBindings.Clear()
            txtSatuan.DataBindings.Add("Text", dtBarang, "Satuan")

            txtHPP.DataBindings.Clear()
            txtHPP.DataBindings.Add("Text", dtBarang, "HPP")
            txtHPP.Text = Format(CDec(txtHPP.Text), "###,##0.#0")

            btnHPP.Visible = True

            If My.Settings.MultiLocation = True Then
                cboLocation.Select()
            Else
                txtQty.Text = 1
                txtQty.Select()
            End If
        Else
            ' The code stays selected so it can be retyped, or F5 can open the search window.
            Msg = MsgBox("Barang dengan kode " & txtKodeBrg.Text & " Tidak ditemukan. Masukkan kembali kode Barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
            txtKodeBrg.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as CEK_Barang, but matches by name and binds the code box instead of the
    ''' name box.
    ''' </summary>
    Sub CEK_Barang2()
        strSQLBarang = "Select * From Barangs WHERE Nama='" & txtNamaBrg.Text.Replace("'", "''") & "'"
        SELECT_Barang()

        If dtBarang.Rows.Count > 0 Then
            txtKodeBrg.DataBindings.Clear()
            txtKodeBrg.DataBindings.Add("Text", dtBarang, "Kode")

            txtSatuan.DataBindings.Clear()
            txtSatuan.DataBindings.Add("Text", dtBarang, "Satuan")

            txtHPP.DataBindings.Clear()
            txtHPP.DataBindings.Add("Text", dtBarang, "HPP")
            txtHPP.Text = Format(CDec(txtHPP.Text), "###,##0.#0")

            btnHPP.Visible = True

            If My.Settings.MultiLocation = True Then
                cboLocation.Select()
            Else
                txtQty.Text = 1
                txtQty.Select()
            End If
        Else
            Msg = MsgBox("Barang dengan Nama " & txtNamaBrg.Text & " Tidak ditemukan. Masukkan kembali Nama Barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
            txtKodeBrg.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' CDbl parses both boxes under the current culture, so quantity 3 and HPP 2,500.00 give a
    ''' Subtotal of 7500. This must run before INSERT_DETAIL_TEMP, which stores the field.
    ''' </summary>
    Sub HITUNG()
        Subtotal = CDbl(txtQty.Text) * CDbl(txtHPP.Text)
    End Sub

    ''' <summary>
    ''' Order matters. The header is updated while txtGrandTotal still holds the sum. Detail rows
    ''' are copied from temp before the temp rows are deleted. FIRST_LOAD runs last because it
    ''' replaces txtNoTrx with a newly reserved number.
    ''' </summary>
    Private Sub Save()
        UPDATE_Head()
        If Jenis_Penggunaan_BB = "New" Then
            INS_Detail()
        Else
            DEL_PStockDetail()
            INS_Detail()
        End If
        DEL_All_PStockDetailTemp()
        ' Uploader_INS is called for both tables with the current number, which has to happen
        ' before FIRST_LOAD changes it.
        Uploader_INS("PStockHead", "NoTrx", txtNoTrx.Text, "Insert", "", "")
        Uploader_INS("PStockDetail", "NoTrx", txtNoTrx.Text, "Insert", "", "")
        ' The reloaded grid now has no rows, because the temp rows for this number were just
        ' deleted.
        INS_DGX()
        CLEAR_ALL_TEXT()
        Jenis_Penggunaan_BB = "New"
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Line numbers count per transaction: with temp rows Idx 1, 2 and 3 the next is 4. With no
    ''' rows MAX returns NULL, ExecuteScalar gives DBNull and numbering starts at 1.
    ''' </summary>
    Sub GET_IDx()
        Dim myID As Integer

        Dim scmd As New SqlCommand( _
        "SELECT MAX([Idx]) AS MaxIDx FROM PStockDetailTemp WHERE NoTrx=@NoTrx", _
        CONN.Open)
        scmd.Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
        Dim ObjectValue As Object = scmd.ExecuteScalar()
        If ObjectValue Is DBNull.Value Then
            myID = 1
        Else
            strIDx = ObjectValue
            myID = ObjectValue + 1
        End If

        strIDx = myID.ToString
    End Sub

    ''' <summary>
    ''' Appends one line to the temp table under the next Idx. Price and quantity are parsed from
    ''' the boxes, Subtotal comes from HITUNG, and Point_Used is written as 0. FIRST_LOAD and
    ''' Otorisasi_Telegram read columns by position in this same order: name at 4, HPP 5, Qty 6,
    ''' Subtotal 7.
    ''' </summary>
    Sub INSERT_DETAIL_TEMP()
        Call GET_IDx()
        cmdPStockDetailTemp = New SqlCommand
        With cmdPStockDetailTemp
            .CommandText = "Insert Into PStockDetailTemp(NoTrx,Idx,Tanggal,KodeBarang,NamaBarang,HPP,Qty,Subtotal,UserID,Lokasi,Point_Used)VALUES (@NoTrx,@Idx,@Tanggal,@KodeBarang,@NamaBarang,@Price,@Qty,@Subtotal,@UserID,@Lokasi,0)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            .Parameters.AddWithValue("@Idx", strIDx)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@KodeBarang", txtKodeBrg.Text)
            .Parameters.AddWithValue("@NamaBarang", txtNamaBrg.Text)
            .Parameters.AddWithValue("@Price", Convert.ToDecimal(txtHPP.Text))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text))
            .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(Subtotal))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            Try
                Call ExecuteNonQuerySafe(cmdPStockDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Reloads every temp row of the current number into the grid, then reapplies the column
    ''' formatting after the rebind.
    ''' </summary>
    Sub INS_DGX()
        strSQLPStockDetailTemp = "Select * From PStockDetailTemp Where NoTrx='" & txtNoTrx.Text.Replace("'", "''") & "'"
        SELECT_PStockDetailTemp()

        With DGX
            .DataSource = dtPStockDetailTemp
        End With

        FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' Columns are addressed by position, so the grid needs at least eleven of them. Columns 0, 8
    ''' and 10 are hidden, column 1 is headed as the line number, and columns 5 to 7 are
    ''' right-aligned amounts.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns(0).Visible = False
            .Columns(1).Width = 40
            .Columns(1).HeaderText = "No"
            .Columns(2).HeaderText = "Tanggal"
            .Columns(2).Width = 100
            .Columns(3).HeaderText = "Kode"
            .Columns(3).Width = 120
            .Columns(4).HeaderText = "Nama Barang"
            .Columns(4).Width = 150
            With .Columns(5)
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With

            With .Columns(6)
                .Width = 53
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With

            With .Columns(7)
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            .Columns(8).Visible = False
            .Columns(9).Width = 50
            .Columns(10).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Sums Subtotal over the temp rows for this number. The aggregate returns one row, so the loop
    ''' body runs once; for lines of 7500 and 1250 the box shows 8,750.00.
    ''' </summary>
    Sub SUM_DB()
        cmdSumPStockDetailTemp = New SqlCommand
        With cmdSumPStockDetailTemp
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            .CommandText = "SELECT SUM(Subtotal) FROM PStockDetailTemp WHERE NoTrx=@NoTrx"
        End With
        Reader = ExecuteReaderSafe(cmdSumPStockDetailTemp)
        txtGrandTotal.Clear()
        Do While Reader.Read
            txtGrandTotal.Text = Format(CDec(Reader.GetValue(0)), "###,##0.#0")

            If Jenis_Penggunaan_BB = "Edit" Then
                Total = CDbl(Reader.GetValue(0))
            End If

        Loop
    End Sub

    ''' <summary>
    ''' Clears only the item inputs after a line is added, so the grand total stays visible.
    ''' </summary>
    Sub CLEAR_TEXT()
        txtKodeBrg.Text = ""
        txtNamaBrg.Text = ""
        txtHPP.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtKodeBrg.Focus()
    End Sub

    ''' <summary>
    ''' Status_Trx is assigned only here, and only to "OK", when saved detail rows exist for the
    ''' current number.
    ''' </summary>
    Sub CEK_Detail()
        strSQLPStockDetail = "Select * From PStockDetail Where NoTrx='" & txtNoTrx.Text.Replace("'", "''") & "'"
        SELECT_PStockDetail()
        If dtPStockDetail.Rows.Count > 0 Then
            Status_Trx = "OK"
        End If
    End Sub

    ''' <summary>
    ''' Reuses the shared header command last built by INS_NUM or DELETE_PStockHead, so its
    ''' parameters are cleared first. Total is parsed back from the formatted grand-total text, so
    ''' 8,750.00 becomes 8750. Customer and Point_Used are written as fixed values.
    ''' </summary>
    Sub UPDATE_Head()
        With cmdPStockHead
            .CommandText = "Update PStockHead Set Tanggal=@Tanggal,Total=@Total, Jurnal_ID=@Jurnal_ID, Customer='',Point_Used=0 WHERE NoTrx=@NoTrx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Total", Convert.ToDecimal(txtGrandTotal.Text))
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                Call ExecuteNonQuerySafe(cmdPStockHead, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Copies the temp lines in a single INSERT…SELECT. DISTINCT merges rows that match in every
    ''' copied column, and NamaBarang is not carried over.
    ''' </summary>
    Sub INS_Detail()
        cmdPStockDetail = New SqlCommand
        With cmdPStockDetail
            .CommandText = "INSERT INTO PStockDetail(NoTrx,Idx,Tanggal,KodeBarang,HPP,Qty,SubTotal,UserID,Lokasi,Point_Used) SELECT DISTINCT NoTrx,Idx,Tanggal,KodeBarang,HPP,Qty,SubTotal,UserID,Lokasi,Point_Used FROM PStockDetailTemp WHERE NoTrx=@NoTrx"
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                Call ExecuteNonQuerySafe(cmdPStockDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Removes every saved detail line of the current number. Save calls it in Edit mode before
    ''' copying the lines again.
    ''' </summary>
    Sub DEL_PStockDetail()
        cmdPStockDetail = New SqlCommand
        With cmdPStockDetail
            .CommandText = "DELETE FROM PStockDetail WHERE NoTrx=@NoTrx"
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                Call ExecuteNonQuerySafe(cmdPStockDetail, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try
        End With
    End Sub

    Sub DEL_PStockDetailTemp()
        cmdPStockDetailTemp = New SqlCommand
        With cmdPStockDetailTemp
            If DGX_DEL = "Del_One" Then
                .CommandText = "DELETE FROM PStockDetailTemp WHERE NoTrx=@NoTrx AND Idx=@Idx"
                ' Column 1 of the current grid row holds Idx, which identifies the line within the
                ' number.
                .Parameters.AddWithValue("@Idx", DGX.Item(1, DGX.CurrentRow.Index).Value)
            Else
                .CommandText = "DELETE FROM PStockDetailTemp WHERE NoTrx=@NoTrx"
            End If
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                Call ExecuteNonQuerySafe(cmdPStockDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Clears all temp lines for the number whatever DGX_DEL holds. Save uses it after the copy.
    ''' </summary>
    Sub DEL_All_PStockDetailTemp()
        cmdPStockDetailTemp = New SqlCommand
        With cmdPStockDetailTemp
            .CommandText = "DELETE FROM PStockDetailTemp WHERE NoTrx=@NoTrx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                Call ExecuteNonQuerySafe(cmdPStockDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Exit Sub
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Unlike CLEAR_TEXT, this also clears the grand total.
    ''' </summary>
    Sub CLEAR_ALL_TEXT()
        txtKodeBrg.Text = ""
        txtNamaBrg.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtHPP.Text = ""
        txtHPP.Text = ""
        txtGrandTotal.Text = ""
    End Sub

    ''' <summary>
    ''' ReadOtorisasi runs first. The condition below is true when Telegram_Autorizhed and
    ''' Telegram_UnAutorizhed are equal, meaning both false or both true, and only then is a new
    ''' request built and sent.
    ''' </summary>
    Sub Otorisasi_Telegram()
        ReadOtorisasi(txtNoTrx.Text, "PenggunaanStock")
        ' The timer starts only after a request has been sent, or when the approval flags differ.

        If Not (GlobalVariable.Telegram_Autorizhed And Not GlobalVariable.Telegram_UnAutorizhed Or Not GlobalVariable.Telegram_Autorizhed And GlobalVariable.Telegram_UnAutorizhed) Then
            ' With an empty grid nothing is sent and no polling starts.
            If Not Me.DGX.RowCount > 0 Then Exit Sub
            Dim dt_Barang As New DataTable
            ' The message header holds the title, today's date, the current time and the
            ' transaction number.
            Dim mytext As String = "TRANSAKSI PENGGUNAAN STOK" & vbCrLf & " " & Date.Today.Date & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & vbCrLf & vbCrLf & " No Trx   : " & txtNoTrx.Text & vbCrLf & ""
            Try
                ' Lines are read back from the temp table in Idx order, so the message follows the
                ' grid's order.
                Dim strsql_Barang As String = "Select * From PStockDetailTemp Where NoTrx='" & txtNoTrx.Text.Replace("'", "''") & "' Order By Idx"
                DTCreate(strsql_Barang, dt_Barang)
                For Each dr_barang As DataRow In dt_Barang.Rows
                    ' DoEvents keeps the form repainting while the rows are formatted.
                    Application.DoEvents()
                    Try
                        Dim Nama_Brg As String = dr_barang(4)
                        ' Names longer than 21 characters are cut to their first 21, so a
                        ' 30-character name loses its last 9.
                        If Len(Nama_Brg) > 21 Then Nama_Brg = Nama_Brg.Remove(21, Len(Nama_Brg) - 21)
                        mytext = mytext & "**Barang  : " & Nama_Brg & vbCrLf & _
                                            "  HPP     : " & Format(dr_barang(5), "###,##0") & vbCrLf & _
                                            "  Qty     : " & Format(dr_barang(6), "###,##0") & vbCrLf & _
                                            "  Subtotal: " & Format(dr_barang(7), "###,##0") & vbCrLf
                    Catch ex As Exception
                        ' A row that fails to format is reported and skipped, and the remaining
                        ' rows are still added.
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                Next
                ' The total is parsed from the grand-total box and shown without decimals,
                ' followed by the current user's name.
                mytext = mytext & vbCrLf & " TOTAL      : " & Format(Convert.ToDecimal(txtGrandTotal.Text), "###,##0") & vbCrLf & " Kasir      : " & GlobalVariable.User_Name & vbCrLf & vbCrLf

            Catch ex As Exception
                MsgBox("Error Req Telegram " & vbCrLf & Err.Description, MsgBoxStyle.Critical)
            End Try
            ' With no registered recipients nothing is sent and no polling starts.
            If Not GlobalVariable.dtTelegram_Registered.Rows.Count > 0 Then
                MsgBox("Penerima Telegram Tidak Ada. Silahkan Buka Brirovia Bot, Kemudian Klik Daftar Penerima", MsgBoxStyle.Information)
                Exit Sub
            Else
                ' Each registered recipient, taken from column 0, gets the same text with a yes/no
                ' reply option tagged with this number and type. TimerBlink then polls for the
                ' reply.
                For Each r As DataRow In GlobalVariable.dtTelegram_Registered.Rows
                    SEND_Telegram(r(0), mytext, "YesNo", txtNoTrx.Text, "PenggunaanStock")
                Next
                TimerBlink.Start()
            End If
        Else
            TimerBlink.Start()
        End If
    End Sub
    ''' <summary>
    ''' Enter with a code looks it up. Enter on an empty box, or F5, opens the search window through
    ''' btnCari.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeBrg.Text <> "" Then
                CEK_Barang()
            Else
                btnCari.PerformClick()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Enter looks the item up by name. F5 opens Find_Barang with this form's status and the
    ''' default location.
    ''' </summary>
    Private Sub txtNamaBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Barang2()
        End If
        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = My.Settings.Location
                .MdiParent = MDI_Parent
                .Status = "Penggunaan Stock"
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Only digits, the decimal point and Backspace (code 8) get through; every other key is
    ''' blanked.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter commits one line, but CekLock runs first and stops everything when it returns true.
    ''' The order is required: HITUNG sets Subtotal, the insert uses it, the grid and total are
    ''' reloaded from the database, and then the inputs clear for the next item.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            If CekLock(dtTanggal.Value.Date) Then Exit Sub
            Call HITUNG()
            Call INSERT_DETAIL_TEMP()
            Call INS_DGX()
            Call SUM_DB()
            Call CLEAR_TEXT()
            ' Enabling the save menu is the first step toward btnSimpan becoming usable.
            mnuSimpan.Enabled = True
            btnHPP.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the same numeric filter as txtQty_KeyPress.
    ''' </summary>
    Private Sub txtDisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets back to 0 the status flag that the Load handler sets to 1.
    ''' </summary>
    Private Sub Penggunaan_Stock_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        PenggunaanStok_Form_Status = 0
    End Sub

    ''' <summary>
    ''' Height is capped to the space inside the MDI parent. With a 900-pixel parent, a 150-pixel
    ''' ribbon and a 25-pixel status strip, the form may be at most 695 pixels tall.
    ''' </summary>
    Private Sub Penggunaan_Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Background colour follows the numbered style setting. Values outside 0 to 9 keep the
        ' designer colour.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If

        ' The theme picks a background image. A theme name not listed here leaves the current
        ' image unchanged.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' The location list defaults to the configured location, and it is disabled below when
        ' multi-location is off.
        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        PenggunaanStok_Form_Status = 1
        FIRST_LOAD()

        lblUserID.Text = User_ID
        lblUserName.Text = User_Name

        If My.Settings.MultiLocation = False Then cboLocation.Enabled = False

        ' Loading every item into both combos is optional, and DoEvents lets the form paint before
        ' the query runs.
        If My.Settings.PopulateCombo = True Then
            Application.DoEvents()
            Call Populate_Combo()
        End If
    End Sub

    ''' <summary>
    ''' Closing is silent when detail rows are already saved. Otherwise a confirmation discards the
    ''' temp lines, the detail and the reserved header. The list form is refreshed either way, even
    ''' when the user cancels.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        CEK_Detail()
        If Status_Trx = "OK" Then
            Me.Close()
        Else
            Msg = MsgBox("Transaksi Penggunaan Stock Baku Nomor " & txtNoTrx.Text & " Belum Disimpan, Apakah Akan Dibatalkan..?", MsgBoxStyle.OkCancel)
            If Msg = vbOK Then
                DEL_PStockDetailTemp()
                DEL_PStockDetail()
                DELETE_PStockHead()
                Me.Close()
            End If
        End If
        Penggunaan_Stock_List.btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Deletes only the header and clears the inputs. The grid is reloaded for the same number
    ''' before FIRST_LOAD, which in New mode reserves a fresh number.
    ''' </summary>
    Private Sub BatalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatalToolStripMenuItem.Click
        Msg = MsgBox("Yakin Akan Membatalkan PenPStockan Nomor " & txtNoTrx.Text & "..??", MsgBoxStyle.YesNo, "Konfirmasi")
        If Msg = vbYes Then
            CLEAR_ALL_TEXT()
            DELETE_PStockHead()
            INS_DGX()
            Call FIRST_LOAD()
        End If
    End Sub

    ''' <summary>
    ''' With more than one line, Delete removes only the current line and re-sums the total.
    ''' Deleting the last remaining line instead clears the form and drops the header. DGX_DEL is
    ''' set back to "Del_All" afterwards, so later calls remove every line.
    ''' </summary>
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            Msg = MsgBox("Yakin Akan Dihapus?", MsgBoxStyle.YesNo, "Konfirmasi")
            If Msg = vbYes Then
                If DGX.RowCount > 1 Then
                    DGX_DEL = "Del_One"
                    DEL_PStockDetailTemp()
                    SUM_DB()
                    INS_DGX()
                    txtKodeBrg.Select()
                Else
                    CLEAR_ALL_TEXT()
                    DELETE_PStockHead()
                    INS_DGX()
                    Call FIRST_LOAD()
                End If
                DGX_DEL = "Del_All"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blocked when CekLock reports the date as locked. With Telegram authorization on, nothing is
    ''' saved here; Save runs later from TimerBlink_Tick once approval arrives.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If CekLock(dtTanggal.Value.Date) Then Exit Sub

        If My.Settings.TelegramAutorizePenggunaanStock = True Then
            Otorisasi_Telegram()
        Else
            Save()
        End If
    End Sub

    ''' <summary>
    ''' A new transaction is discarded entirely, including its reserved header. An edited one only
    ''' loses its unsaved temp lines and keeps the saved detail. Either way the form returns to New
    ''' mode, and FIRST_LOAD reserves a fresh number.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CLEAR_ALL_TEXT()
        If Jenis_Penggunaan_BB = "New" Then
            DEL_PStockDetailTemp()
            DEL_PStockDetail()
            DELETE_PStockHead()
        Else
            DEL_PStockDetailTemp()
        End If

        INS_DGX()
        Jenis_Penggunaan_BB = "New"
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Opens the HPP window prefilled with the current item code.
    ''' </summary>
    Private Sub btnHPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHPP.Click
        LR_By_HPP.MdiParent = MDI_Parent
        With LR_By_HPP
            .Status_LR_HPP = "Purchase"
            .txtKodeBarang.Text = txtKodeBrg.Text
            .Show()
            .CEK_Stock()
            .CEK_Stock()
        End With
    End Sub

    Private Sub txtBayar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtJW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Committing an account choice enables the save button and gives it focus.
    ''' </summary>
    Private Sub cboAkun_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnSimpan.Enabled = True
        btnSimpan.Focus()
    End Sub

    Private Sub cboAkun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnSimpan.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The save menu only enables btnSimpan; the actual save runs from btnSimpan_Click.
    ''' </summary>
    Private Sub Simpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSimpan.Click
        btnSimpan.Enabled = True
        btnSimpan.Focus()
    End Sub

    ''' <summary>
    ''' Opens the item search with this form's status and the default location.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Find_Barang
            .MdiParent = MDI_Parent
            .Lokasi = My.Settings.Location
            .Status = "Penggunaan Stock"
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' CEK_Lokasi reports its result through GlobalVariable.StatusLokasi, which is copied here. A
    ''' valid location moves on to quantity, defaulted to 1.
    ''' </summary>
    Private Sub cboLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Lokasi(cboLocation.Text)
            StatusLokasi = GlobalVariable.StatusLokasi
            If StatusLokasi = True Then
                txtQty.Text = 1
                txtQty.Focus()
            Else
                MsgBox("Lokasi Tidak Tersedia", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each tick toggles the waiting label so it blinks, then looks up a reply for this number in
    ''' Telegram_Inbox. YES or Y approves and NO or N rejects, ignoring case and surrounding spaces.
    ''' When no row is found, both flags are cleared.
    ''' </summary>
    Private Sub TimerBlink_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBlink.Tick
        ' Stays empty unless approval or rejection arrives. It is captured before Save because Save ends in
        ' FIRST_LOAD, which puts a new number into txtNoTrx.
        Dim NoTrx As String = ""
        lblTelegramAuthorize.Text = "Menunggu Konfirmasi Via Telegram"
        If lblTelegramAuthorize.Visible Then lblTelegramAuthorize.Visible = False Else lblTelegramAuthorize.Visible = True

        Dim dr As SqlDataReader
        Dim cmd_Inbox As New SqlCommand
        With cmd_Inbox
            .CommandText = "SELECT * FROM Telegram_Inbox WHERE NoTrx=@NoTrx AND Tipe='PenggunaanStock'"
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
        End With
        dr = ExecuteReaderSafe(cmd_Inbox)
        If dr.Read Then
            Dim result As String = dr("Pesan")
            Dim reply As String = If(result, "").Trim.ToUpper
            If reply = "YES" Or reply = "Y" Then
                GlobalVariable.Telegram_Autorizhed = True
                GlobalVariable.Telegram_UnAutorizhed = False
            ElseIf reply = "NO" Or reply = "N" Then
                GlobalVariable.Telegram_Autorizhed = False
                GlobalVariable.Telegram_UnAutorizhed = True
            End If
        Else
            GlobalVariable.Telegram_Autorizhed = False
            GlobalVariable.Telegram_UnAutorizhed = False
        End If
        dr.Close()

        ' Approval stops polling and saves the transaction.
        If GlobalVariable.Telegram_Autorizhed = True Then
            TimerBlink.Stop()
            NoTrx = txtNoTrx.Text
            Save()
            lblTelegramAuthorize.Visible = False
        End If
        ' Rejection stops polling and leaves the red label showing until the user retries or
        ' cancels.
        If GlobalVariable.Telegram_UnAutorizhed = True Then
            lblTelegramAuthorize.Visible = True
            lblTelegramAuthorize.Text = "Otorisasi DISETUJUI"
            lblTelegramAuthorize.ForeColor = Color.Green
            TimerBlink.Stop()
            NoTrx = txtNoTrx.Text
            lblTelegramAuthorize.Visible = True
            lblTelegramAuthorize.Text = "Otorisasi DITOLAK"
            lblTelegramAuthorize.ForeColor = Color.Red
            MsgBox("Otorisasi Ditolak. Silahkan Ulangi Atau Batalkan Transaksi", MsgBoxStyle.Critical)
        End If
        ' When no reply has arrived, NoTrx is still empty here and is passed as such.
        DELETE_Inbox(NoTrx, "PenggunaanStock")
        ' Both flags are reset on every tick, so an unrecognised reply leaves them false and
        ' polling continues on the next tick.
        GlobalVariable.Telegram_Autorizhed = False
        GlobalVariable.Telegram_UnAutorizhed = False
    End Sub
End Class
