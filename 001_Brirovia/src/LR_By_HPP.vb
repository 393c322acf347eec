' Records a change of an item's cost price (HPP) and what it does to stock value. On load the form
' reserves a new transaction number by inserting a bare LR_By_HPP row. Entering an item code loads
' the item's prices and stock quantity. Entering a new HPP computes the per-unit difference and
' its total over the quantity, and can raise the three selling prices by the same amount. Saving
' writes the new prices to Barang and fills or removes the reserved row, then acts on the calling
' form named in Status_LR_HPP; closing unsaved deletes the reservation.
Imports System.Data.SqlClient

Public Class LR_By_HPP
#Region "SUBROUTINE"
    ''' <summary>
    ''' Set by the caller before showing the form; btnSimpan_Click compares it with "Purchase",
    ''' "Input Barang" and "Pecah Stock", and any other value just saves without writing history or
    ''' closing.
    ''' </summary>
    Public Status_LR_HPP As String
    Dim cmdLR_By_HPP As SqlCommand
    Dim Status_HPP As String
    ''' <summary>
    ''' Becomes True only when a nonzero subtotal is saved; FormClosed reads it to decide whether
    ''' the reserved NoTrx row must be deleted.
    ''' </summary>
    Dim Tersimpan As Boolean

    ''' <summary>
    ''' Runs on load and again after Batal, so each cycle takes a fresh number and inserts a fresh
    ''' placeholder row.
    ''' </summary>
    Sub FIRST_LOAD()
        txtJurnal_ID.Text = "Auto"
        Tersimpan = False
        ' The number has to be in txtNoTrx before INS_NUM runs, because the insert, the later
        ' update and the delete all key on this text.
        txtNoTrx.Text = GET_NEW_NUM("NoTrx", "LR_By_HPP", 12, "L", "yy", "", "")
        INS_NUM()
        btnSimpan.Enabled = False
        ' When the PPN setting is off, the tax-inclusive HPP box is hidden, but its TextChanged
        ' handlers remain wired.
        If My.Settings.PPN = False Then
            lblInclPPN.Visible = False
            txtHPPIncl.Visible = False
        End If
        txtKodeBarang.Focus()
        SELECT_LR_By_HPP()
        DGX_LR_By_HPP()
        FORMAT_DGX()
    End Sub

    ''' <summary>
    ''' Column indexes follow the column order returned by SELECT * FROM LR_By_HPP, so columns 3 to
    ''' 7 get right alignment and two-decimal grouped format; changing the table's column order
    ''' shifts this formatting.
    ''' </summary>
    Sub FORMAT_DGX()
        With DGX
            ' Cells can be changed only from code, so the grid works as a read-only list of past
            ' entries.
            .EditMode = Windows.Forms.DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns(0).Width = 80
            .Columns(1).Width = 70
            With .Columns(3)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(4)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(6)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(7)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
        End With
    End Sub
#End Region

#Region "INSERT"
    ''' <summary>
    ''' Reserves the transaction number with a row that holds only NoTrx; UPDATE_LR_By_HPP fills in
    ''' the other columns later through the same key.
    ''' </summary>
    Sub INS_NUM()
        cmdLR_By_HPP = New SqlCommand
        With cmdLR_By_HPP
            .CommandText = "Insert Into LR_By_HPP(NoTrx)VALUES(@NoTrx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                ExecuteNonQuerySafe(cmdLR_By_HPP, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
#End Region

#Region "SELECT"
    Sub SELECT_Barang()
        Try
            DTCreate(strSQLBarang, dtBarang)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the item by code and binds name, HPP and the three selling prices to the text boxes;
    ''' each price is then reformatted with thousands grouping and two decimals.
    ''' </summary>
    Sub CEK_Barang()
        ' Single quotes in the typed code are doubled so the code can sit inside the SQL string
        ' literal.
        strSQLBarang = "Select * From Barang WHERE Kode='" & Replace(txtKodeBarang.Text, "'", "''") & "'"
        SELECT_Barang()
        If dtBarang.Rows.Count > 0 Then
            With txtNamaBarang
                .DataBindings.Clear()
                .DataBindings.Add("Text", dtBarang, "Nama")
            End With
            With txtHPP_Lama
                .DataBindings.Clear()
                .DataBindings.Add("Text", dtBarang, "HPP")
                ' Assigning Text after binding replaces the bound value with its formatted form,
                ' e.g. 12500 is shown as 12,500.00.
                .Text = Format$(CDec(txtHPP_Lama.Text), "###,##0.#0")
            End With
            ' The old HPP is taken from the formatted text, so HPP_Lama gets the value as
            ' formatted here.
            HPP_Lama = txtHPP_Lama.Text
            txtHPP_Baru.Focus()
            With txtHarga_G
                .DataBindings.Clear()
                .DataBindings.Add("Text", dtBarang, "Harga_G")
                .Text = Format$(CDec(txtHarga_G.Text), "###,##0.#0")
            End With
            With txtHarga
                .DataBindings.Clear()
                .DataBindings.Add("Text", dtBarang, "Harga")
                .Text = Format$(CDec(txtHarga.Text), "###,##0.#0")
            End With
            With txtHarga_GS
                .DataBindings.Clear()
                .DataBindings.Add("Text", dtBarang, "Harga_GS")
                .Text = Format$(CDec(txtHarga_GS.Text), "###,##0.#0")
            End With
        Else
            ' For an unknown code the text is selected so the user can type over it; the price
            ' fields keep whatever they held before.
            Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode barang atau tekan F5 Untuk Mencari", vbExclamation + vbOKOnly)
            txtKodeBarang.SelectAll()
        End If
    End Sub

    Dim cmdStock As SqlCommand
    Dim Status_Jurnal As String
    Dim Persen As Double

    ''' <summary>
    ''' Quantity already counted by the caller; CEK_Stock subtracts it from the stock total.
    ''' </summary>
    Public EditedPurchase As Double
    ''' <summary>
    ''' SUM without GROUP BY returns exactly one row, and ISNULL turns "no stock rows" into 0, so
    ''' the loop runs once. Example: stock rows totalling 20 and EditedPurchase 5 give Qty 15; with
    ''' no stock rows Qty becomes -5.
    ''' </summary>
    Sub CEK_Stock()
        cmdStock = New SqlCommand
        With cmdStock
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .CommandText = "SELECT  ISNULL(Sum(Stock),0) as Stock FROM Stock WHERE Kode=@KodeBrg"
        End With
        Reader = ExecuteReaderSafe(cmdStock)
        Do While Reader.Read
            Qty = (Reader("Stock")) - (EditedPurchase)
            txtQty.Text = Format$(CDec(Qty), "###,##0.#0")
        Loop
    End Sub
#End Region

#Region "HITUNG"
    ''' <summary>
    ''' Shared by the key handlers, HITUNG_LR_By_HPP, HITUNG_H_Jual and UPDATE_LR_By_HPP; they hold
    ''' the values of the current item only until the next entry.
    ''' </summary>
    Dim HPP_Lama, HPP_Baru, Selisih, Qty, Subtotal_Selisih As Double
    ''' <summary>
    ''' Per-unit difference times quantity. Example: old HPP 10,000, new 12,000, Qty 5 gives Selisih
    ''' 2,000 and Subtotal 10,000; a lower new HPP gives negative values.
    ''' </summary>
    Sub HITUNG_LR_By_HPP()
        Selisih = (HPP_Baru) - (HPP_Lama)
        Subtotal_Selisih = (Selisih) * (Qty)
        txtSelisih.Text = Format$(CDec(Selisih), "###,##0.#0")
        txtSubtotal.Text = Format$(CDec(Subtotal_Selisih), "###,##0.#0")
    End Sub

    ''' <summary>
    ''' Adds the same per-unit difference to all three selling prices. With Selisih 2,000, a Harga
    ''' of 15,000.00 becomes 17,000.00; the text is parsed back from its formatted form each time,
    ''' so a second call adds it again.
    ''' </summary>
    Sub HITUNG_H_Jual()
        txtHarga_G.Text = Format$(CDec(CDbl(txtHarga_G.Text) + Selisih), "###,##0.#0")
        txtHarga.Text = Format$(CDec(CDbl(txtHarga.Text) + Selisih), "###,##0.#0")
        txtHarga_GS.Text = Format$(CDec(CDbl(txtHarga_GS.Text) + Selisih), "###,##0.#0")
    End Sub
#End Region

#Region "UPDATE"
    ''' <summary>
    ''' Writes the new HPP and the three prices as they stand in the boxes, so manual edits made
    ''' after HITUNG_H_Jual are what gets stored; Status and Stocked are also set to '1'.
    ''' </summary>
    Sub UPDATE_Barang()
        cmdBarang = New SqlCommand
        With cmdBarang
            .CommandText = "UPDATE Barang SET HPP=@HPP,Harga_G=@Harga_G,Harga=@Harga,Harga_GS=@Harga_GS,Status='1',Stocked='1' WHERE Kode=@Kode"
            .Parameters.Clear()
            .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP_Baru.Text))
            .Parameters.AddWithValue("@Harga_G", Convert.ToDecimal(txtHarga_G.Text))
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            .Parameters.AddWithValue("@Harga_GS", Convert.ToDecimal(txtHarga_GS.Text))
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            Try
                ExecuteNonQuerySafe(cmdBarang, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Fills the row reserved by INS_NUM using the values from the last HITUNG_LR_By_HPP run;
    ''' Jurnal_ID is the "Auto" text set in FIRST_LOAD.
    ''' </summary>
    Sub UPDATE_LR_By_HPP()
        cmdLR_By_HPP = New SqlCommand
        With cmdLR_By_HPP
            .CommandText = "UPDATE LR_By_HPP SET Tanggal=@Tanggal,KodeBrg=@KodeBrg,HPP_Lama=@HPP_Lama,HPP_Baru=@HPP_Baru,Selisih=@Selisih,Qty=@Qty,Subtotal=@Subtotal,Jurnal_ID=@Jurnal_ID WHERE NoTrx=@NoTrx"
            .Parameters.Clear()
            ' The date stored is the day of saving, not a date chosen on the form.
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@HPP_Lama", Convert.ToDecimal(HPP_Lama))
            .Parameters.AddWithValue("@HPP_Baru", Convert.ToDecimal(HPP_Baru))
            .Parameters.AddWithValue("@Selisih", Convert.ToDecimal(Selisih))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(Qty))
            .Parameters.AddWithValue("@Subtotal", Convert.ToDecimal(Subtotal_Selisih))
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
            Try
                ExecuteNonQuerySafe(cmdLR_By_HPP, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With
    End Sub
#End Region

#Region "CLEAR"
    ''' <summary>
    ''' Clears only the input boxes; the numeric fields keep their last values until new input is
    ''' entered and calculated.
    ''' </summary>
    Sub CLEAR_TEXT()
        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtHPP_Lama.Text = ""
        txtHPP_Baru.Text = ""
        txtHPPIncl.Text = ""
        txtSelisih.Text = ""
        txtQty.Text = ""
        txtSubtotal.Text = ""
        txtHarga.Text = ""
        txtHarga_G.Text = ""
        txtHarga_GS.Text = ""
    End Sub
#End Region

#Region "SELECT_LR_By_HPP"
    Sub SELECT_LR_By_HPP()
        Try
            ' Loads every LR_By_HPP row, including the current placeholder, which shows with empty
            ' columns apart from NoTrx.
            DTCreate("SELECT* FROM LR_By_HPP ORDER BY NoTrx", dtLR_By_HPP)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
#End Region

#Region "DGX_LR_By_HPP"
    ''' <summary>
    ''' Binding the table as DataSource lets the grid build its columns, which FORMAT_DGX then
    ''' formats by index.
    ''' </summary>
    Sub DGX_LR_By_HPP()
        With DGX
            .DataSource = dtLR_By_HPP
        End With
    End Sub
#End Region

#Region "DELETE"
    ''' <summary>
    ''' Removes the row for the current number, whether that is the unused placeholder or a row that
    ''' has not yet been saved.
    ''' </summary>
    Sub DELETE_LR_By_HPP()
        Dim cmdDelete As New SqlCommand
        With cmdDelete
            .CommandText = "DELETE FROM LR_By_HPP WHERE NoTrx=@NoTrx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoTrx", txtNoTrx.Text)
        End With
        Try
            ExecuteNonQuerySafe(cmdDelete, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
#End Region

#Region "EVENT"
    ''' <summary>
    ''' Closing the form deletes the LR_By_HPP row for the current NoTrx, unless it has been saved.
    ''' </summary>
    Private Sub LR_By_HPP_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not Tersimpan Then DELETE_LR_By_HPP()
    End Sub

    Private Sub LR_By_HPP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Limits the form height to the MDI parent's area below the ribbon and above the status
        ' strip, minus 30 pixels, so the form fits in the client area.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        StyleManager.ManagerStyle = My.Settings.Style

        ' Each Style value from 0 to 9 sets a fixed back colour; any other value leaves the colour
        ' from the designer, which FORMAT_DGX also uses for alternating rows.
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

        ' A theme name not listed here leaves the background image as it is.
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
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Enter first loads the item and then its stock, because CEK_Stock reads the same code and
    ''' fills Qty, which the later HPP calculation uses.
    ''' </summary>
    Private Sub txtKodeBarang_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Barang()
            CEK_Stock()
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty box does nothing; otherwise the raw text is stored in HPP_Baru before it
    ''' is reformatted, then the difference is computed.
    ''' </summary>
    Private Sub txtHPP_Baru_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHPP_Baru.KeyDown
        If (e.KeyCode = Keys.Enter) And (txtHPP_Baru.Text <> "") Then
            HPP_Baru = txtHPP_Baru.Text
            txtHPP_Baru.Text = Format$(CDec(txtHPP_Baru.Text), "###,##0.#0")
            HITUNG_LR_By_HPP()
            ' Yes adds the difference to all three selling prices; either way focus moves to the
            ' price boxes and Simpan is enabled.
            Msg = MsgBox("Naikkan Harga Jual Senilai " & Format$(CDec(Selisih), "###,##0.#0") & " ?", vbQuestion + vbYesNo)
            If Msg = vbYes Then
                HITUNG_H_Jual()
            End If
            txtHarga.Select()
            btnSimpan.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Works like the plain HPP handler, but it is triggered from the inclusive box; by then
    ''' txtHPP_Baru already holds the converted value from txtHPPIncl_TextChanged.
    ''' </summary>
    Private Sub txtHPPIncl_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHPPIncl.KeyDown
        If (e.KeyCode = Keys.Enter) And (txtHPP_Baru.Text <> "") Then
            HPP_Baru = txtHPP_Baru.Text
            txtHPPIncl.Text = Format$(CDec(txtHPPIncl.Text), "###,##0.#0")
            HITUNG_LR_By_HPP()
            Msg = MsgBox("Naikkan Harga Jual Senilai " & Format$(CDec(Selisih), "###,##0.#0") & " ?", vbQuestion + vbYesNo)
            If Msg = vbYes Then
                HITUNG_H_Jual()
            End If
            txtHarga.Select()
            btnSimpan.Enabled = True
        End If
    End Sub

    Private Sub txtHJ_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHarga.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtHarga.Text = Format$(CDec(txtHarga.Text), "###,##0.#0")
            txtHarga_G.Select()
        End If
    End Sub

    Private Sub txtHG_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHarga_G.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtHarga_G.Text = Format$(CDec(txtHarga_G.Text), "###,##0.#0")
            txtHarga_GS.Select()
        End If
    End Sub

    Private Sub txtHarga_GS_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHarga_GS.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtHarga_GS.Text = Format$(CDec(txtHarga_GS.Text), "###,##0.#0")
            ' Simpan stays disabled unless a subtotal has been computed, so the key chain through
            ' the price boxes cannot enable saving before an HPP is entered.
            btnSimpan.Enabled = (txtSubtotal.Text <> "")
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' This local Selisih holds the total difference parsed from txtSubtotal and hides the
        ' per-unit field of the same name.
        Dim Selisih As Double = txtSubtotal.Text
        If Selisih <> 0 Then
            UPDATE_Barang()
            UPDATE_LR_By_HPP()
            Tersimpan = True
        Else
            UPDATE_Barang()
            DELETE_LR_By_HPP()
        End If
        ' Each branch records the new HPP in History_HPP and refreshes the calling form. For
        ' "Purchase", the supplier text is built from the purchase form's code and name joined by
        ' "-", and the date is taken from that form.
        If Status_LR_HPP = "Purchase" Then
            Dim cmdHistoryHPP As New SqlCommand                                        'history HPP
            With cmdHistoryHPP
                .CommandText = "INSERT INTO History_HPP VALUES(@Tanggal,@Supplier,@KodeBrg,@NamaBrg,@HPP)"
                .Parameters.AddWithValue("@Tanggal", CStr(Purchase.dtTanggal.Value.Date))
                .Parameters.AddWithValue("@Supplier", Purchase.txtKode_S.Text & "-" & Purchase.txtNama_S.Text)
                .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
                .Parameters.AddWithValue("@NamaBrg", txtNamaBarang.Text)
                .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP_Baru.Text))
                ExecuteNonQuerySafe(cmdHistoryHPP, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            Purchase.CEK_Barang()
            Me.Close()
        ElseIf Status_LR_HPP = "Input Barang" Then
            Dim cmdHistoryHPP As New SqlCommand
            With cmdHistoryHPP
                ' A direct change by item entry is stored with a fixed supplier text and today's
                ' date.
                .CommandText = "INSERT INTO History_HPP VALUES(@Tanggal,'000-UBAH LANGSUNG',@KodeBrg,@NamaBrg,@HPP)"
                .Parameters.AddWithValue("@Tanggal", CStr(Date.Today.Date))
                .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
                .Parameters.AddWithValue("@NamaBrg", txtNamaBarang.Text)
                .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP_Baru.Text))
                ExecuteNonQuerySafe(cmdHistoryHPP, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            Barang.CEK_Barang()
            Me.Close()
        ElseIf Status_LR_HPP = "Pecah Stock" Then
            Pecah_Stock.btnSimpan.Enabled = True
            btnSimpan.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Drops the current reservation, clears the inputs, and FIRST_LOAD then reserves a new number.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        DELETE_LR_By_HPP()
        CLEAR_TEXT()
        FIRST_LOAD()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

    'Harga Incl vs Excl PPN (Handling Sequence)
    Dim Source As String

    ''' <summary>
    ''' Keeps the inclusive box in step while the exclusive box is being edited; Source set by the
    ''' GotFocus handlers stops the two TextChanged handlers from updating each other in a loop.
    ''' </summary>
    Private Sub txtHPP_Baru_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHPP_Baru.TextChanged
        If Source = "HPP Incl" Then
            Return
        End If
        If txtHPP_Baru.Text = "" Then
            txtHPPIncl.Text = Format$(CDec(0), "###,##0.#0")
        Else
            ' The exclusive value is multiplied by GlobalVariable.PPN_Val to get the inclusive
            ' amount shown.
            Dim A As Double = txtHPP_Baru.Text * GlobalVariable.PPN_Val
            txtHPPIncl.Text = Format$(CDec(A), "###,##0.#0")
        End If
    End Sub

    Private Sub txtHPPIncl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHPPIncl.TextChanged
        If Source = "HPP" Then
            Return
        End If
        If txtHPPIncl.Text = "" Then
            txtHPP_Baru.Text = Format$(CDec(0), "###,##0.#0")
        Else
            ' The inclusive value is divided by 1.1 and written to txtHPP_Baru; Source is "HPP
            ' Incl" at this point, so the other handler returns without rewriting this box.
            Dim A As Double = txtHPPIncl.Text / 1.1
            txtHPP_Baru.Text = Format$(CDec(A), "###,##0.#0")
        End If
    End Sub

    ''' <summary>
    ''' Whichever box has focus is the source of the edit, and only the other box is updated from
    ''' it.
    ''' </summary>
    Private Sub txtHPP_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPP_Baru.GotFocus
        Source = "HPP"
    End Sub

    Private Sub txtHPPIncl_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPPIncl.GotFocus
        Source = "HPP Incl"
    End Sub

End Class
