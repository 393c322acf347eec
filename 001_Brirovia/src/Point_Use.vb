' Records a points redemption against a customer's balance. On load in "New" mode it reserves a
' transaction number and inserts a bare PStockHead row for it. Each item line chosen from
' Barang_Point by code or name is priced in HITUNG, checked against the balance in Point, staged
' in PStockDetailTemp under NoTrx and Idx, and shown in DGX with sums from SUM_DB. Saving updates
' the point balance, optionally prints a receipt, then Save fills in the header, copies the staged
' lines into PStockDetail and empties the staging rows. Cancel, delete and close paths remove the
' staged rows and, for new transactions, the header too.
Imports System.Data.SqlClient

Public Class Point_Use
    ''' <summary>
    ''' Mode flag read throughout. "New" reserves a number and header row and copies detail without
    ''' deleting first. Any other value is treated as an existing transaction. SUM_DB only captures
    ''' Total when the value is exactly "Edit".
    ''' </summary>
    Public Jenis_Penggunaan_BB As String
    ''' <summary>
    ''' Set to "OK" by CEK_Detail when committed PStockDetail rows exist. btnClose_Click then closes
    ''' without asking. Nothing in this class resets it.
    ''' </summary>
    Dim Status_Trx As String
    Dim Total As Double
    ''' <summary>
    ''' Point sum of all staged lines. It is refreshed both by SUM_DB and by
    ''' txtGrandTotalPoint_TextChanged, and Submit adds the pending line to it.
    ''' </summary>
    Dim TotalPoint As Double = 0
    ''' <summary>
    ''' Staged points plus the line being submitted. Submit compares this against Point.
    ''' </summary>
    Dim GrandTotalPoint As Double = 0
    Dim SubTotalPoint As Double = 0
    ''' <summary>
    ''' Balance as displayed at load, parsed back from the formatted text, so decimals are already
    ''' rounded away. It is passed to the receipt as the starting balance.
    ''' </summary>
    Dim PointAwal As Double = 0
    Dim TotalDisc As Double
    Dim Subtotal As Double
    Dim SubDiscount As Double
    Dim Bayar As Double
    Dim Sisa As Double
    ''' <summary>
    ''' Next Idx for a staged line. GET_IDx always leaves it as a whole-number string, and
    ''' INSERT_DETAIL_TEMP reads it.
    ''' </summary>
    Public strIDx As String
    ''' <summary>
    ''' Controls DEL_PStockDetailTemp. "Del_One" deletes only the grid's current line. Any other
    ''' value, including the initial Nothing, deletes every staged line of the transaction.
    ''' </summary>
    Dim DGX_DEL As String
    Dim Lunas As Boolean
    Dim StatusLokasi As Boolean
    Dim cmdcboBarang_Point As SqlCommand
    Dim dacboBarang_Point As SqlDataAdapter
    Dim drcboBarang_Point As SqlDataReader
    Dim dtcboBarang_Point As New DataTable
    Dim dvcboBarang_Point As DataView
    Dim strSQLBarang_Point As String
    Dim strSQLInsertBarang_Point As String
    Dim cmdBarang_Point As SqlCommand
    Dim daBarang_Point As SqlDataAdapter
    Dim drBarang_Point As SqlDataReader
    Dim dtBarang_Point As New DataTable
    Dim dvBarang_Point As DataView
    ''' <summary>
    ''' Available point balance, set by the caller before the form loads. It is the ceiling Submit
    ''' enforces and the base for the remaining balance shown in txtPoint.
    ''' </summary>
    Public Point As Double

#Region "Function"
    ''' <summary>
    ''' Prepares the form for its mode. A new transaction gets a number and an immediate header
    ''' insert, so UPDATE_Head later has a row to update. Saving stays disabled until Submit stages
    ''' a line. In the other mode saving is enabled at once and Close is disabled.
    ''' </summary>
    Public Sub FIRST_LOAD()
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
        ' This literal is what UPDATE_Head writes into the header's Jurnal_ID column.
        txtJurnal_ID.Text = "Auto"
        txtKodeBrg.Select()
        txtNamaBrg.Text = ""
    End Sub
    ''' <summary>
    ''' Both combos are bound to the same DataTable and therefore share one binding position.
    ''' Picking a code moves the name combo to the same row, and the reverse. Clearing Text
    ''' afterwards leaves both empty instead of showing the first item.
    ''' </summary>
    Public Sub Populate_Combo()
        Dim cboX As ComboBox
        Try
            DTCreate("Select * From Barang_Point", dtcboBarang_Point)
            cboX = txtKodeBrg
            With cboX
                .DataSource = dtcboBarang_Point
                .DisplayMember = "Kode"
                .ValueMember = "Kode"
                .Text = ""
            End With
            cboX = Nothing

            cboX = txtNamaBrg
            With cboX
                .DataSource = dtcboBarang_Point
                .DisplayMember = "Nama"
                .ValueMember = "Nama"
                .Text = ""
            End With
            cboX = Nothing

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' The SELECT_ wrappers fill a table from the SQL string a caller has just placed in the
    ''' matching strSQL variable. Exceptions go to HandleError instead of propagating, so the caller
    ''' carries on.
    ''' </summary>
    Public Sub SELECT_PStockHead()
        Try
            DTCreate(strSQLPStockHead, dtPStockHead)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the local header table, then removes this transaction's header row from the database.
    ''' </summary>
    Public Sub DELETE_PStockHead()
        dtPStockHead.Clear()
        cmdPStockHead = New SqlCommand
        With cmdPStockHead
            .CommandType = CommandType.Text
            .CommandText = "Delete From PStockHead Where NoTrx=@NoTrx"
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                ExecuteNonQuerySafe(cmdPStockHead, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    Public Sub SELECT_PStockDetailTemp()
        Try
            DTCreate(strSQLPStockDetailTemp, dtPStockDetailTemp)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub SELECT_PStockDetail()
        Try
            DTCreate(strSQLPStockDetail, dtPStockDetail)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub SELECT_Barang_Point()
        Try
            DTCreate(strSQLBarang_Point, dtBarang_Point)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a header holding only NoTrx to claim the number. Date, totals, customer and points
    ''' are filled in later by UPDATE_Head.
    ''' </summary>
    Public Sub INS_NUM()
        cmdPStockHead = New SqlCommand
        With cmdPStockHead
            .CommandText = "Insert Into PStockHead(NoTrx)" _
                           & "VALUES(@NoTrx)"


            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                ExecuteNonQuerySafe(cmdPStockHead, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End With
    End Sub
    ''' <summary>
    ''' Looks up the typed code and binds the entry boxes to the result table, so they show its
    ''' first row. HPP and point price are then reformatted in place. With multiple locations focus
    ''' goes to the location box; otherwise quantity defaults to 1. If nothing is found, a message
    ''' is shown and the code text is selected for retyping.
    ''' </summary>
    Public Sub CEK_Barang_Point()
        strSQLBarang_Point = "Select * From Barang_Point WHERE Kode='" & txtKodeBrg.Text.Replace("'", "''") & "'"
        SELECT_Barang_Point()
        If dtBarang_Point.Rows.Count > 0 Then
            txtNamaBrg.DataBindings.Clear()
            txtNamaBrg.DataBindings.Add("Text", dtBarang_Point, "Nama")

            txtSatuan.DataBindings.Clear()
            txtSatuan.DataBindings.Add("Text", dtBarang_Point, "Satuan")

            txtHPP.DataBindings.Clear()
            txtHPP.DataBindings.Add("Text", dtBarang_Point, "HPP")
            ' Overwrites the bound text with a grouped two-decimal form, for example 1234.5
            ' becomes "1,234.50" under an en-US style culture.
            txtHPP.Text = Format(CDec(txtHPP.Text), "###,##0.#0")

            txtHarga_Point.DataBindings.Clear()
            txtHarga_Point.DataBindings.Add("Text", dtBarang_Point, "Harga_Point")
            txtHarga_Point.Text = Format(CDec(txtHarga_Point.Text), "###,##0.#0")

            If My.Settings.MultiLocation = True Then
                cboLocation.Select()
            Else
                txtQty.Text = 1
                txtQty.Select()
            End If
        Else
            Msg = MsgBox("Barang dengan kode " & txtKodeBrg.Text & " Tidak ditemukan. Masukkan kembali kode Barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
            txtKodeBrg.SelectAll()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Mirror of CEK_Barang_Point keyed on the item name. It fills the code box from the match
    ''' instead of the name box.
    ''' </summary>
    Public Sub CEK_Barang_Point2()
        strSQLBarang_Point = "Select * From Barang_Point WHERE Nama='" & txtNamaBrg.Text.Replace("'", "''") & "'"
        SELECT_Barang_Point()
        If dtBarang_Point.Rows.Count > 0 Then
            txtKodeBrg.DataBindings.Clear()
            txtKodeBrg.DataBindings.Add("Text", dtBarang_Point, "Kode")

            txtSatuan.DataBindings.Clear()
            txtSatuan.DataBindings.Add("Text", dtBarang_Point, "Satuan")

            txtHPP.DataBindings.Clear()
            txtHPP.DataBindings.Add("Text", dtBarang_Point, "HPP")
            txtHPP.Text = Format(CDec(txtHPP.Text), "###,##0.#0")

            txtHarga_Point.DataBindings.Clear()
            txtHarga_Point.DataBindings.Add("Text", dtBarang_Point, "Harga_Point")
            txtHarga_Point.Text = Format(CDec(txtHarga_Point.Text), "###,##0.#0")

            If My.Settings.MultiLocation = True Then
                cboLocation.Select()
            Else
                txtQty.Text = 1
                txtQty.Select()
            End If
        Else
            Msg = MsgBox("Barang dengan Nama " & txtNamaBrg.Text & " Tidak ditemukan. Masukkan kembali Nama Barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
            txtKodeBrg.SelectAll()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Relies on VB converting the text boxes to numbers. Quantity 2 with point price 250 gives
    ''' SubTotalPoint 500, and with HPP 1500 gives Subtotal 3000. It must run before
    ''' INSERT_DETAIL_TEMP, which stores both values.
    ''' </summary>
    Public Sub HITUNG()
        Subtotal = txtQty.Text * txtHPP.Text
        SubTotalPoint = txtQty.Text * txtHarga_Point.Text
    End Sub
    ''' <summary>
    ''' The header is updated first, from the totals still in the text boxes, because CLEAR_ALL_TEXT
    ''' at the end empties them. In edit mode the old detail is deleted before copying, so the
    ''' staged set fully replaces it. The staging rows are deleted last, and the grid reload then
    ''' shows an empty list.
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
        INS_DGX()
        CLEAR_ALL_TEXT()

    End Sub
    Public Sub GET_IDx()

        Dim MaxNoID As Integer
        Dim dtScalar As Object
        Dim cmdScalar As New SqlClient.SqlCommand("SELECT MAX([Idx]) AS MaxIDx" & " FROM PStockDetailTemp WHERE NoTrx=@NoTrx", CONN.Open)
        cmdScalar.Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
        dtScalar = cmdScalar.ExecuteScalar()
        If dtScalar Is DBNull.Value Then
            MaxNoID = 1
        Else
            strIDx = dtScalar
            MaxNoID = dtScalar + 1
        End If
        strIDx = MaxNoID.ToString

    End Sub
    Public Sub INSERT_DETAIL_TEMP()
        GET_IDx()

        cmdPStockDetailTemp = New SqlCommand
        With cmdPStockDetailTemp
            .CommandText = "Insert Into PStockDetailTemp(NoTrx,Idx,Tanggal,KodeBarang,NamaBarang,HPP,Qty,Subtotal,UserID,Lokasi,Point_Used)" _
                           & "VALUES (@NoTrx,@Idx,@Tanggal,@KodeBarang_Point,@NamaBarang_Point,@Price,@Qty,@Subtotal,@UserID,@Lokasi,@Point_Used)"

            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            .Parameters.AddWithValue("@Idx", strIDx)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@KodeBarang_Point", txtKodeBrg.Text)
            .Parameters.AddWithValue("@NamaBarang_Point", txtNamaBrg.Text)
            .Parameters.AddWithValue("@Price", Convert.ToDecimal(txtHPP.Text))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text))
            .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(Subtotal))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .Parameters.AddWithValue("@Point_Used", Convert.ToDecimal(SubTotalPoint))
            Try
                ExecuteNonQuerySafe(cmdPStockDetailTemp, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End With
    End Sub
    ''' <summary>
    ''' Reloads the grid from the staged lines of this transaction. Formatting is reapplied each
    ''' time because the columns are rebuilt from the new table.
    ''' </summary>
    Public Sub INS_DGX()
        strSQLPStockDetailTemp = "Select * From PStockDetailTemp Where NoTrx='" & txtNoTrx.Text.Replace("'", "''") & "'"
        SELECT_PStockDetailTemp()
        With DGX
            .DataSource = dtPStockDetailTemp
        End With

        FORMAT_DGX()
    End Sub
    ''' <summary>
    ''' Columns are addressed by position, in the order NoTrx, Idx, date, code, name, HPP, Qty,
    ''' Subtotal, UserID, location, Point_Used. Adding or reordering columns in PStockDetailTemp
    ''' shifts every index below.
    ''' </summary>
    Public Sub FORMAT_DGX()
        With DGX
            ' Cells cannot be edited by the user. Lines are removed only through DGX_KeyDown.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False 'menyembunyikan default row
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns(0).Visible = False 'NoTrx
            .Columns(1).Width = 40
            .Columns(1).HeaderText = "No" 'Idx
            .Columns(2).Visible = False 'tgl
            .Columns(2).Width = 100

            .Columns(3).HeaderText = "Kode" 'Kode Barang
            .Columns(3).Width = 120
            .Columns(4).HeaderText = "Nama Barang"
            .Columns(4).Width = 150
            With .Columns(5) 'HPP
                .Visible = False
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(6) 'Qty
                .Width = 53
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(7) 'SubTotal
                .Visible = False
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            .Columns(8).Visible = False 'UserID
            .Columns(9).Width = 50

            With .Columns(10) 'Point_Used
                .Width = 120
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
        End With
    End Sub
    ''' <summary>
    ''' Reads the money and point sums of the staged lines in one row. Writing txtGrandTotalPoint
    ''' raises its TextChanged handler, which recomputes the remaining balance in txtPoint. The
    ''' "###,##0" format drops decimals, so 1500.4 shows as "1,500".
    ''' </summary>
    Public Sub SUM_DB()
        cmdSumPStockDetailTemp = New SqlCommand
        With cmdSumPStockDetailTemp
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            .CommandText = "SELECT SUM(Subtotal),SUM(Point_Used) FROM PStockDetailTemp WHERE NoTrx=@NoTrx"
        End With
        Reader = ExecuteReaderSafe(cmdSumPStockDetailTemp)
        While Reader.Read
            txtGrandTotal.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
            txtGrandTotalPoint.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
            If Jenis_Penggunaan_BB = "Edit" Then
                Total = CDbl(Reader.GetValue(0))
            End If
            TotalPoint = CDbl(Reader.GetValue(1))

        End While
    End Sub
    ''' <summary>
    ''' Clears only the item entry fields. The grand totals and the grid keep their values for the
    ''' next line.
    ''' </summary>
    Public Sub CLEAR_TEXT()
        txtKodeBrg.Text = ""
        txtNamaBrg.Text = ""
        txtHPP.Text = ""
        txtHarga_Point.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtKodeBrg.Focus()
    End Sub
    ''' <summary>
    ''' Marks the transaction as committed when PStockDetail already holds lines for this number.
    ''' </summary>
    Public Sub CEK_Detail()
        strSQLPStockDetail = "Select * From PStockDetail Where NoTrx='" & txtNoTrx.Text.Replace("'", "''") & "'"
        SELECT_PStockDetail()
        If dtPStockDetail.Rows.Count > 0 Then
            Status_Trx = "OK"
        End If
    End Sub
    Public Sub UPDATE_Head()

        With cmdPStockHead
            .CommandText = "Update PStockHead Set Tanggal=@Tanggal,Total=@Total, " _
                           & "Jurnal_ID=@Jurnal_ID,Customer=@Customer,Point_Used=@Point_Used WHERE NoTrx=@NoTrx"

            .Parameters.Clear()
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Total", Convert.ToDecimal(txtGrandTotal.Text))
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@Customer", txtKode.Text)
            .Parameters.AddWithValue("@Point_Used", Convert.ToDecimal(txtGrandTotalPoint.Text))
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                ExecuteNonQuerySafe(cmdPStockHead, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            Uploader_INS("PStockHead", "NoTrx", txtNoTrx.Text, "Insert", "", "")
        End With
    End Sub
    ''' <summary>
    ''' Copies the staged lines to PStockDetail in a single INSERT ... SELECT on the server, so rows
    ''' never pass through the client.
    ''' </summary>
    Public Sub INS_Detail()
        cmdPStockDetail = New SqlCommand
        With cmdPStockDetail
            .CommandText = "INSERT INTO PStockDetail(NoTrx,Idx,Tanggal,KodeBarang,HPP,Qty,SubTotal,UserID,Lokasi,Point_Used) SELECT DISTINCT NoTrx,Idx,Tanggal,KodeBarang,HPP,Qty,SubTotal,UserID,Lokasi,Point_Used FROM PStockDetailTemp WHERE NoTrx=@NoTrx"
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                ExecuteNonQuerySafe(cmdPStockDetail, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
        Uploader_INS("PStockDetail", "NoTrx", txtNoTrx.Text, "Insert", "", "")
    End Sub
    ''' <summary>
    ''' Removes the committed detail lines of this transaction. Save calls it before re-copying in
    ''' edit mode, and cancel and close call it when discarding.
    ''' </summary>
    Public Sub DEL_PStockDetail()
        cmdPStockDetail = New SqlCommand
        With cmdPStockDetail
            .CommandText = "DELETE FROM PStockDetail WHERE NoTrx=@NoTrx"
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                ExecuteNonQuerySafe(cmdPStockDetail, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' In "Del_One" mode the Idx comes from column 1 of the grid's current row, which is the
    ''' hidden-number column FORMAT_DGX labels "No".
    ''' </summary>
    Public Sub DEL_PStockDetailTemp()
        cmdPStockDetailTemp = New SqlCommand
        With cmdPStockDetailTemp
            If DGX_DEL = "Del_One" Then
                .CommandText = "DELETE FROM PStockDetailTemp WHERE NoTrx=@NoTrx" _
                               & " AND Idx=@Idx"
                .Parameters.AddWithValue("@Idx", DGX.Item(1, DGX.CurrentRow.Index).Value)
            Else
                .CommandText = "DELETE FROM PStockDetailTemp WHERE NoTrx=@NoTrx"
            End If
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)

            Try
                ExecuteNonQuerySafe(cmdPStockDetailTemp, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Unlike DEL_PStockDetailTemp, this ignores DGX_DEL and always clears every staged line of the
    ''' transaction.
    ''' </summary>
    Public Sub DEL_All_PStockDetailTemp()
        cmdPStockDetailTemp = New SqlCommand
        With cmdPStockDetailTemp
            .CommandText = "DELETE FROM PStockDetailTemp WHERE NoTrx=@NoTrx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                ExecuteNonQuerySafe(cmdPStockDetailTemp, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Also empties the totals. Clearing txtGrandTotalPoint makes its TextChanged handler reset it
    ''' to 0 and show the full Point balance in txtPoint again.
    ''' </summary>
    Public Sub CLEAR_ALL_TEXT()
        txtKodeBrg.Text = ""
        txtNamaBrg.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtHPP.Text = ""
        txtHPP.Text = ""
        txtHarga_Point.Text = ""
        txtGrandTotal.Text = ""
        txtGrandTotalPoint.Text = ""
        txtPoint.Text = ""
    End Sub

#End Region

#Region "Procedure"

    ''' <summary>
    ''' Rejects a line only when the new total exceeds the balance. With Point 1000 and 700 staged,
    ''' a 400-point line (1100) is refused but a 300-point line (exactly 1000) is accepted. After
    ''' staging, the grid is reloaded before SUM_DB refreshes the totals.
    ''' </summary>
    Private Sub Submit()
        HITUNG()
        GrandTotalPoint = TotalPoint + SubTotalPoint
        If GrandTotalPoint > Point Then
            MsgBox("Point Tidak Mencukupi", MsgBoxStyle.Critical)
            Exit Sub
        Else
            INSERT_DETAIL_TEMP()

            INS_DGX()
            SUM_DB()

            CLEAR_TEXT()
            mnuSimpan.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter on an empty code with a running total clicks the menu Save, which enables and focuses
    ''' btnSimpan. Enter with nothing entered and no total does nothing. F5 opens the Barang_Point
    ''' search in "Tukar Point" mode.
    ''' </summary>
    Private Sub txtKodeBarang_Point_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeBrg.Text = "" And Not txtGrandTotalPoint.Text = "" Then
                mnuSimpan.PerformClick()
                Exit Sub
            ElseIf txtKodeBrg.Text = "" And txtGrandTotalPoint.Text = "" Then
                Exit Sub
            Else
                CEK_Barang_Point()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            With Barang_Point
                .Status = "Tukar Point"
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same as the code box but looks up by name. Its F5 path also places the search form under
    ''' MDI_Parent.
    ''' </summary>
    Private Sub txtNamaBarang_Point_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Barang_Point2()
        End If
        If e.KeyCode = Keys.F5 Then
            With Barang_Point
                .MdiParent = MDI_Parent
                .Status = "Tukar Point"
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Lets through only digits, the dot and backspace (code 8). Any other key is replaced by
    ''' Chr(0), which suppresses it. More than one dot still passes.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' When prices are not automatic, focus moves to the point price for editing. Otherwise the
    ''' line is submitted right away unless CekLock reports the date as locked.
    ''' </summary>
    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            If My.Settings.Auto_Price = False Then
                txtHarga_Point.Select()
            Else
                If CekLock(dtTanggal.Value.Date) Then Exit Sub
                Submit()
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter here submits the line with whatever point price is now in the box, which HITUNG reads.
    ''' </summary>
    Private Sub txtHarga_Point_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHarga_Point.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A locked date stops the line here, as it does on the Auto_Price path.
            If CekLock(dtTanggal.Value.Date) Then Exit Sub
            Submit()
        End If
    End Sub
#End Region

#Region "Event"

    ''' <summary>
    ''' Caps the form height to the MDI area left after the ribbon, the status strip and a 30-pixel
    ''' margin. It then applies the saved style colour and theme background.
    ''' </summary>
    Private Sub Penggunaan_Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style

        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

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

        ' The location combo lists dtLokasi and starts on the saved default location.
        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        ' FIRST_LOAD runs before the balance is shown. Point must already be set by the caller,
        ' since PointAwal is taken from its display here.
        FIRST_LOAD()
        txtPoint.Text = Format(CDec(Point), "###,##0")
        PointAwal = CDbl(txtPoint.Text)
        lblUserID.Text = User_ID
        lblUserName.Text = User_Name
        If My.Settings.MultiLocation = False Then
            cboLocation.Enabled = False
        End If

        ' DoEvents lets the form paint before the full item table is loaded into the combos.
        If My.Settings.PopulateCombo = True Then
            Application.DoEvents()
            Populate_Combo()
        End If
        If My.Settings.Auto_Price = False Then
            txtHarga_Point.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A committed transaction closes directly. Otherwise, with more than one staged line, the user
    ''' is asked to discard them, header included. With one line or none, the Cancel button's
    ''' cleanup runs and the list refresh is skipped.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        CEK_Detail()
        If Status_Trx = "OK" Then
            Me.Close()
        Else
            If DGX.RowCount > 1 Then
                Msg = MsgBox("Transaksi Penggunaan Stock Baku Nomor " & txtNoTrx.Text & " Belum Disimpan, Apakah Akan Dibatalkan..?",
                             MsgBoxStyle.OkCancel)
                If Msg = DialogResult.OK Then
                    DEL_PStockDetailTemp()
                    DEL_PStockDetail()
                    DELETE_PStockHead()
                    Me.Close()
                End If
            Else
                btnCancel.PerformClick()
                Exit Sub
            End If
        End If
        Point_Use_List.btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' Discards the staged lines and the header, then FIRST_LOAD runs again. In "New" mode that
    ''' reserves a fresh number with a new header row.
    ''' </summary>
    Private Sub BatalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatalToolStripMenuItem.Click
        Msg = MsgBox("Yakin Akan Membatalkan PenPStockan Nomor " & txtNoTrx.Text & "..??", MsgBoxStyle.YesNo, "Konfirmasi")
        If Msg = DialogResult.Yes Then
            CLEAR_ALL_TEXT()
            DEL_PStockDetailTemp()
            DELETE_PStockHead()
            INS_DGX()
            FIRST_LOAD()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' With more than one line, only the current line is deleted and the totals and grid are
    ''' refreshed. Deleting the last line instead discards the whole transaction and restarts it.
    ''' DGX_DEL is then reset so that later deletions elsewhere remove all lines.
    ''' </summary>
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            Msg = MsgBox("Yakin Akan Dihapus?", MsgBoxStyle.YesNo, "Konfirmasi")
            If Msg = DialogResult.Yes Then
                If DGX.RowCount > 1 Then
                    DGX_DEL = "Del_One"
                    DEL_PStockDetailTemp()
                    SUM_DB()
                    INS_DGX()

                    txtKodeBrg.Select()
                Else
                    CLEAR_ALL_TEXT()
                    DEL_PStockDetailTemp()
                    DELETE_PStockHead()
                    INS_DGX()
                    FIRST_LOAD()
                End If
                DGX_DEL = "Del_All"
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' The balance is written through Update_Point from globals set here, with the remaining
    ''' balance taken from txtPoint. The receipt prints before Save because Save clears the text
    ''' boxes it reads. After closing, the Sales form and any open member or list forms reload the
    ''' customer.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Point_Kode_C = txtKode.Text
        GlobalVariable.Point = txtPoint.Text
        Update_Point()
        Msg = MsgBox("Cetak Bukti?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
        Dim DP_Form As DP_TukarPoint
        If Msg = DialogResult.Yes Then
            DP_Form = DP_TukarPoint
            DP_Form.PointUsed = txtGrandTotalPoint.Text
            DP_Form.SisaPoint = txtPoint.Text
            DP_Form.PointAwal = PointAwal
            DP_Form.Print_To_Printer()
            DP_Form = Nothing
        End If
        Save()
        Me.Close()
        With Sales
            .CEK_Customer()
        End With
        If Customer_Member.IsHandleCreated = True Then
            With Customer_Member
                .CEK_Customer()
            End With
        End If
        If Point_Use_List.IsHandleCreated = True Then
            With Point_Use_List
                .CEK_Customer()
                .btnRefresh.PerformClick()
            End With
        End If
    End Sub

    ''' <summary>
    ''' "All" makes DEL_PStockDetailTemp clear every staged line. A new transaction also loses its
    ''' detail and header. In edit mode the committed detail and header stay untouched.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DGX_DEL = "All"
        If Jenis_Penggunaan_BB = "New" Then
            DEL_PStockDetailTemp()
            DEL_PStockDetail()
            DELETE_PStockHead()
        Else
            DEL_PStockDetailTemp()
        End If
        CLEAR_ALL_TEXT()
        Me.Dispose()
    End Sub

    Private Sub txtBayar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txtJW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub cboAkun_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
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
    ''' The menu Save does not save. It only enables and focuses btnSimpan, whose click does the
    ''' work.
    ''' </summary>
    Private Sub Simpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSimpan.Click
        btnSimpan.Enabled = True
        btnSimpan.Focus()
    End Sub
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Barang_Point
            .Status = "Tukar Point"
            .Show()
            .Focus()
        End With
    End Sub
    ''' <summary>
    ''' CEK_Lokasi reports through GlobalVariable.StatusLokasi. A valid location moves on to
    ''' quantity preset to 1; otherwise a message is shown and focus stays.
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
#End Region

    ''' <summary>
    ''' An empty box is set to 0, which raises this handler once more with a non-empty value. The
    ''' remaining balance is Point minus the total, so 1000 with "300" shows "700".
    ''' </summary>
    Private Sub txtGrandTotalPoint_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGrandTotalPoint.TextChanged
        If txtGrandTotalPoint.Text = "" Then
            txtGrandTotalPoint.Text = 0
        End If
        TotalPoint = CDbl(txtGrandTotalPoint.Text)
        Dim SisaPoint As Double = (Point - TotalPoint)
        txtPoint.Text = Format(CDec(SisaPoint), "###,##0")
    End Sub
End Class
