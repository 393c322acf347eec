' Records the transfer of items from one location to another under a single transaction number,
' which ties one Stock_Transfer_Head row to its Stock_Transfer detail rows. On load the form fills
' both location lists and, for status "New", calls FIRST_LOAD to get a fresh number. The user
' looks up an item by code or name and submits a quantity. btnSubmit then writes or updates the
' header, inserts a detail row with the next Idx, and reloads the grid from Stock_Transfer_Q.
' btnSimpan can print the transfer, passes the number to the upload and download routines, and
' starts a new number.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions
Imports DevComponents.DotNetBar
Public Class Stock_Transfer
    ''' <summary>
    ''' Only the value "New" is tested. Load then calls FIRST_LOAD, and close or cancel delete the
    ''' rows already stored under the current number. Any other value leaves the number and stored
    ''' rows untouched.
    ''' </summary>
    Public Status_Trx As String
    ''' <summary>
    ''' Set by GET_IDx to the highest Idx found for the current number. It keeps its previous value
    ''' when the number has no rows yet.
    ''' </summary>
    Public strIDx As String

    Private Lunas As Boolean
    ''' <summary>
    ''' Copy of GlobalVariable.StatusLokasi taken right after CEK_Lokasi, so the location key
    ''' handlers can branch on the check's outcome.
    ''' </summary>
    Private StatusLokasi As Boolean
    Private cmdLokasiTo As SqlCommand
    Private daLokasiTo As SqlDataAdapter
    ''' <summary>
    ''' Kept separate from dtLokasi on purpose. Two combo boxes bound to the same DataTable share
    ''' one CurrencyManager, so picking a destination would also move the source selection.
    ''' </summary>
    Private dtLokasiTo As New DataTable

    ''' <summary>
    ''' Prepares the header for a new transaction. It gets a new number from GET_NEW_NUM, sets
    ''' today's date and puts both locations back on the configured location. It also re-enables the
    ''' location boxes, which btnSubmit disables after the first line.
    ''' </summary>
    Sub FIRST_LOAD()
        txtNo_Trx.Text = GET_NEW_NUM("No_Trx", "Stock_Transfer", 12, "T", "yy", "", "")
        btnSimpan.Text = "Simpan"
        btnClose.Enabled = True
        dtTanggal.Value = Date.Today
        cboLocationFrom.Text = My.Settings.Location
        cboLocationTo.Text = My.Settings.Location
        cboLocationFrom.Enabled = True
        cboLocationTo.Enabled = True
        txtKodeBrg.Select()
    End Sub

    ''' <summary>
    ''' Computes the next line index inside the current number as MAX(Idx)+1 and leaves it in
    ''' txtIdx, where INSERT_DETAIL reads it. For example, stored Idx values 1, 2 and 5 give 6.
    ''' </summary>
    Sub GET_IDx()
        Dim cmdIDx As New SqlCommand("SELECT MAX([Idx]) AS MaxIDx FROM Stock_Transfer WHERE No_Trx=@No_Trx", CONN.Open)
        cmdIDx.Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
        Dim MaxIDx As Object = cmdIDx.ExecuteScalar()
        Dim newIDx As Integer

        ' MAX over no matching rows returns NULL, which ExecuteScalar yields as DBNull, so the
        ' first line of a number gets Idx 1.
        If MaxIDx Is DBNull.Value Then
            newIDx = 1
        Else
            strIDx = MaxIDx
            newIDx = CInt(MaxIDx + 1)
        End If
        txtIdx.Text = newIDx
    End Sub

    ''' <summary>
    ''' Reloads the shared dtStock_Transfer from the view for the current number only. Single quotes
    ''' are doubled so a quote in the number cannot end the SQL literal early.
    ''' </summary>
    Sub SELECT_Stock_Transfer()
        Try
            DTCreate("SELECT * FROM Stock_Transfer_Q WHERE No_Trx='" & Replace(txtNo_Trx.Text, "'", "''") & "'", dtStock_Transfer)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub DGX_Stock_Transfer()
        With DGX
            .DataSource = dtStock_Transfer
        End With
    End Sub

    ''' <summary>
    ''' Column positions follow the column order of Stock_Transfer_Q. DELETE_DETAIL also reads
    ''' column 1 as the row's Idx, so a change in the view's column order affects both.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            ' Cells cannot be typed into. The grid changes only when it is reloaded from the
            ' database after a submit or delete.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns(0).Visible = False
            .Columns(1).Width = 50
            .Columns(2).Width = 60
            .Columns(3).Width = 70
            .Columns(4).Width = 125
            .Columns(5).Width = 50
            .Columns(6).Width = 50
            .Columns(7).Width = 70
        End With
    End Sub

    ''' <summary>
    ''' Looks up an item by its exact code. On a match it fills the name and unit, proposes a
    ''' quantity of 1 and moves focus to the quantity, so a following Enter submits. With no match
    ''' it warns and selects the code for retyping.
    ''' </summary>
    Sub CEK_Barang()
        Dim Command As New SqlCommand
        With Command
            .CommandText = "Select * From Barang WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
        End With
        Try
            Reader = ExecuteReaderSafe(Command)
            If Reader.Read Then
                txtNamaBrg.Text = Reader("Nama")
                txtSatuan.Text = Reader("Satuan")
                txtQty.Text = 1
                txtQty.Focus()
            Else
                Msg = MsgBox("Barang dengan kode " & txtKodeBrg.Text & " Tidak ditemukan. Masukkan kembali kode Barang atau tekan F5 Untuk Mencari", vbExclamation)
                txtKodeBrg.SelectAll()
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup by exact name, filling the code instead. If several items share a name, the
    ''' first row the reader returns is used.
    ''' </summary>
    Sub CEK_Barang2()
        Dim Command As New SqlCommand
        With Command
            .CommandText = "Select * From Barang WHERE Nama=@Nama"
            .Parameters.AddWithValue("@Nama", txtNamaBrg.Text)
        End With
        Try
            Reader = ExecuteReaderSafe(Command)
            If Reader.Read Then
                txtKodeBrg.Text = Reader("Kode")
                txtSatuan.Text = Reader("Satuan")
                txtQty.Text = 1
                txtQty.Focus()
            Else
                Msg = MsgBox("Barang dengan Nama " & txtNamaBrg.Text & " Tidak ditemukan. Masukkan kembali Nama Barang atau tekan F5 Untuk Mencari", vbExclamation)
                txtNamaBrg.SelectAll()
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Differs from CLEAR_ALL_TEXT only in also moving focus back to the code box.
    ''' </summary>
    Sub CLEAR_TEXT()
        txtKodeBrg.Text = ""
        txtNamaBrg.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
        txtKodeBrg.Focus()
    End Sub

    ''' <summary>
    ''' GET_IDx must run first, because the Idx parameter is read from txtIdx. The quantity is
    ''' converted outside the Try, so callers must pass text that parses as a decimal, as btnSubmit
    ''' checks.
    ''' </summary>
    Sub INSERT_DETAIL()
        GET_IDx()

        Dim Command As New SqlCommand
        With Command
            ' No column list is given, so the parameter order must match the column order of the
            ' Stock_Transfer table.
            .CommandText = "INSERT INTO Stock_Transfer VALUES (@No_Trx,@Tanggal,@KodeBrg,@NamaBrg,@Dari,@Ke,@Jumlah,@Idx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            .Parameters.AddWithValue("@NamaBrg", txtNamaBrg.Text)
            .Parameters.AddWithValue("@Dari", cboLocationFrom.Text)
            .Parameters.AddWithValue("@Ke", cboLocationTo.Text)
            .Parameters.AddWithValue("@Jumlah", Convert.ToDecimal(txtQty.Text))
            .Parameters.AddWithValue("@Idx", Convert.ToDecimal(txtIdx.Text))
        End With
        Try
            ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try


    End Sub

    ''' <summary>
    ''' Called only when the grid is empty, that is for the first line of a number. This keeps one
    ''' header per number.
    ''' </summary>
    Sub INSERT_HEAD()
        Dim Command As New SqlCommand
        With Command
            .CommandText = "INSERT INTO Stock_Transfer_Head VALUES (@No_Trx,@Tanggal,@Dari,@Ke,@UserName)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Dari", cboLocationFrom.Text)
            .Parameters.AddWithValue("@Ke", cboLocationTo.Text)
            .Parameters.AddWithValue("@UserName", lblUserName.Text)
        End With
        Try
            ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Used for every line after the first. It rewrites the date and user on the existing header.
    ''' The locations stay the same because btnSubmit disables both boxes after the first line.
    ''' </summary>
    Sub UPDATE_HEAD()
        Dim Command As New SqlCommand
        With Command
            .CommandText = "UPDATE Stock_Transfer_Head SET Tanggal=@Tanggal,Dari=@Dari,Ke=@Ke,UserName=@UserName WHERE No_Trx=@No_Trx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@Tanggal", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Dari", cboLocationFrom.Text)
            .Parameters.AddWithValue("@Ke", cboLocationTo.Text)
            .Parameters.AddWithValue("@UserName", lblUserName.Text)
        End With
        Try
            ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    Sub DELETE()
        Try
            Dim COMMAND As New SqlCommand
            With Command
                .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
                .CommandText = "DELETE FROM Stock_Transfer_Head WHERE No_Trx=@No_Trx"
                Call ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "DELETE FROM Stock_Transfer WHERE No_trx=@No_Trx"
                Call ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes one line identified by the number and the Idx in column 1 of the selected row.
    ''' Remaining lines are not renumbered. Because GET_IDx uses MAX, deleting Idx 2 of 1..3 gives
    ''' next Idx 4, while deleting Idx 3 lets 3 be used again.
    ''' </summary>
    Sub DELETE_DETAIL()
        Try
            Dim COMMAND As New SqlCommand
            With Command
                .CommandText = "DELETE FROM Stock_Transfer WHERE No_trx=@No_Trx AND Idx=@Idx"
                .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
                .Parameters.AddWithValue("@Idx", DGX.Item(1, DGX.CurrentRow.Index).Value)
                Call ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub CLEAR_ALL_TEXT()
        txtKodeBrg.Text = ""
        txtNamaBrg.Text = ""
        txtQty.Text = ""
        txtSatuan.Text = ""
    End Sub

    ''' <summary>
    ''' Fills dtLokasiTo with all locations. The load handler calls it before binding cboLocationTo.
    ''' </summary>
    Sub SELECT_Lokasi2()
        Try
            DTCreate("Select * From Lokasi", dtLokasiTo)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the report parameters Naper, Alamat and Telpon from the like-named variables. Each
    ''' block takes the field's current values, adds one discrete value and applies it. The
    ''' definitions come from the loaded report, so this must run after cryRpt.Load, and the names
    ''' must match those in the .rpt file.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Nama Perusahaan
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = Naper
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'Alamat Perusahaan
        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = Alamat
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'telpon perusahaan
        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        With crParameterDiscreteValue
            .Value = Telpon
        End With
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub


    ''' <summary>
    ''' Enter with a code runs the lookup and Enter on an empty box opens the search. F5 opens the
    ''' search in either case.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not txtKodeBrg.Text = "" Then
                CEK_Barang()
            Else
                Call btnCari.PerformClick()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            Call btnCari.PerformClick()
        End If
    End Sub

    Private Sub txtNamaBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNamaBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Barang2()
        End If

        ' Unlike btnCari, this opens the search with the configured location rather than the
        ' selected source location.
        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = My.Settings.Location
                .MdiParent = MDI_Parent
                .Status = "Transfer Stock"
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' InStr returns 0 when the typed character is not a digit or dot. Code 8 is Backspace, so
        ' editing still works. Other keys are blanked so the box ignores them. Repeated dots still
        ' get through, and btnSubmit's TryParse rejects such text.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSubmit.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Shrinks the form to fit the MDI client area. It then applies the configured style colour and
    ''' theme image, binds both location lists and starts a new number when status is "New".
    ''' </summary>
    Private Sub Penggunaan_Stock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The 30 leaves a margin below the ribbon and status strip so the form's bottom edge stays
        ' visible inside the parent.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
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

        lblUserName.Text = User_Name
        SELECT_Lokasi2()

        ' Text is set after binding so the list selects the item whose Kode equals the configured
        ' location.
        With cboLocationFrom
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        With cboLocationTo
            .DataSource = dtLokasiTo
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            .Text = My.Settings.Location
        End With

        ' For any other status the number, date and rows are expected to be filled in by whoever
        ' opened the form.
        If Status_Trx = "New" Then
            FIRST_LOAD()
        End If
    End Sub

    ''' <summary>
    ''' A new transaction that already has lines needs confirmation. Yes deletes its stored rows and
    ''' closes, and No keeps the form open.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If Status_Trx = "New" Then
            If DGX.RowCount > 0 Then
                Msg = MsgBox("Batalkan Transaksi?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                If Msg = vbYes Then
                    DELETE()
                    Me.Close()
                End If
            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Clears the entry fields and takes a new number. Unlike btnCancel, it does not call DELETE,
    ''' so lines already stored under the old number remain in the tables.
    ''' </summary>
    Private Sub BatalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatalToolStripMenuItem.Click
        Msg = MsgBox("Yakin Akan Membatalkan PenPStockan Nomor " & txtNo_Trx.Text & "..??", vbQuestion + vbYesNo, "Konfirmasi")
        If Msg = vbYes Then
            CLEAR_ALL_TEXT()
            FIRST_LOAD()
        End If
    End Sub

    ''' <summary>
    ''' Lines are already saved by btnSubmit. This handler optionally prints, passes the number to
    ''' the upload and download routines, and starts a new transaction.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        Try
            Msg = MsgBox("Print Transaksi?", vbYesNo + vbQuestion)
            If Msg = vbYes Then
                ' The previous report is closed before loading, since cryRpt is shared. The
                ' selection formula then limits the printout to rows of the current number.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptNota_Transfer.rpt")
                cryRpt.RecordSelectionFormula = "{Stock_Transfer.No_trx}='" & txtNo_Trx.Text & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
                cryRpt.PrintToPrinter(1, False, 1, 0)
            End If

            ' Header tables are passed before detail tables. The download call also receives the
            ' destination location.
            Downloader_INS_Transfer("Stock_Transfer_Head", "No_Trx", txtNo_Trx.Text, cboLocationTo.Text, "Insert", "", "")
            Downloader_INS_Transfer("Stock_Transfer", "No_Trx", txtNo_Trx.Text, cboLocationTo.Text, "Insert", "", "")
            Uploader_INS("Stock_Transfer_Head", "No_Trx", txtNo_Trx.Text, "Insert", "", "")
            Uploader_INS("Stock_Transfer", "No_Trx", txtNo_Trx.Text, "Insert", "", "")

            ' After the reset the grid reloads for the new number, which has no rows yet, so it
            ' shows empty.
            CLEAR_ALL_TEXT()
            Status_Trx = "New"
            FIRST_LOAD()
            SELECT_Stock_Transfer()
            DGX_Stock_Transfer()
            FORMAT_DGX()
            txtKodeBrg.Select()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Only a "New" transaction has its stored rows deleted. In both cases the form then resets to
    ''' a fresh number and an empty grid.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Msg = MsgBox("Batalkan Transaksi?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            If Status_Trx = "New" Then
                DELETE()
            End If
            CLEAR_ALL_TEXT()
            Status_Trx = "New"
            FIRST_LOAD()
            SELECT_Stock_Transfer()
            DGX_Stock_Transfer()
            FORMAT_DGX()
            txtKodeBrg.Select()
        End If
    End Sub

    Private Sub btnHPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With LR_By_HPP
            .MdiParent = MDI_Parent
            .Status_LR_HPP = "Purchase"
            .txtKodeBarang.Text = txtKodeBrg.Text
            .Show()
            .CEK_Stock()
            .CEK_Stock()
        End With

    End Sub
    Private Sub txtBayar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtJW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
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
    ''' The menu item does not save. It only enables and focuses btnSimpan so the user can press it.
    ''' </summary>
    Private Sub Simpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSimpan.Click
        btnSimpan.Enabled = True
        btnSimpan.Focus()
    End Sub

    ''' <summary>
    ''' Opens the item search filtered on the chosen source location. Status tells that form which
    ''' screen called it.
    ''' </summary>
    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Find_Barang
            .Lokasi = cboLocationFrom.Text
            .MdiParent = MDI_Parent
            .Status = "Transfer Stock"
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' CEK_Lokasi reports its result through GlobalVariable.StatusLokasi. A known source location
    ''' moves focus to the destination box, while an unknown one shows an error and keeps focus
    ''' here.
    ''' </summary>
    Private Sub cboLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLocationFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Lokasi(cboLocationFrom.Text)
            StatusLokasi = GlobalVariable.StatusLokasi
            If StatusLokasi = True Then
                cboLocationTo.Select()
            Else
                MsgBox("Lokasi Tidak Tersedia", MsgBoxStyle.Critical)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' A known destination enables and focuses the save button.
    ''' </summary>
    Private Sub cboLocationTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLocationTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Lokasi(cboLocationTo.Text)
            StatusLokasi = GlobalVariable.StatusLokasi
            If StatusLokasi = True Then
                btnSimpan.Enabled = True
                btnSimpan.Focus()
            Else
                MsgBox("Lokasi Tidak Tersedia", MsgBoxStyle.Critical)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops when CekLock returns True for the transaction date. Submission also needs a quantity
    ''' that parses as a decimal and an item name, which is set by a successful lookup.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSubmit.Click
        If CekLock(dtTanggal.Value.Date) Then
            Exit Sub
        End If

        Dim qtyValue As Decimal
        If Not Decimal.TryParse(txtQty.Text, qtyValue) Then
            Return
        End If

        If txtNamaBrg.Text = "" Then
            Return
        End If

        ' The grid holds the stored lines of this number, so an empty grid means no header exists
        ' yet. For example, the first submit inserts the header and the second updates it.
        If DGX.RowCount = 0 Then
            INSERT_HEAD()
        Else
            UPDATE_HEAD()
        End If

        INSERT_DETAIL()
        SELECT_Stock_Transfer()
        DGX_Stock_Transfer()
        FORMAT_DGX()
        txtKodeBrg.Text = ""
        txtNamaBrg.Text = ""
        txtQty.Text = ""
        txtKodeBrg.Select()
        ' Disabling both locations after the first line keeps every line of the number on the same
        ' source and destination.
        cboLocationFrom.Enabled = False
        cboLocationTo.Enabled = False
        btnSimpan.Enabled = True

    End Sub

    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            If DGX.RowCount <= 0 Then Exit Sub
            ' The date is read from the selected row, so lines dated in a locked period cannot be
            ' deleted.
            If CekLock(DGX.Item("Tanggal", DGX.CurrentRow.Index).Value) Then Exit Sub
            Msg = MsgBox("Delete?", vbQuestion + vbYesNo, "Konfirmasi")
            If Msg = vbYes Then
                DELETE_DETAIL()
                SELECT_Stock_Transfer()
                DGX_Stock_Transfer()
                FORMAT_DGX()
            End If
        End If
    End Sub

End Class
