' A customer maintenance form. The user types or generates a code and presses Enter to load the
' matching Customer row, edits the fields, and saves; the save inserts or updates depending on
' whether the load found a row. The Save button's caption works as the mode flag: CEK_Customer
' sets it to "Update" or "Simpan", btnSimpan_Click picks the matching statement into SQLCustomer,
' and UPDATE_Customer binds the fields and runs it. Before deleting, CEK_Jual and CEK_Piutang
' probe the sales and receivable tables and set the shared Relation flags that btnHapus_Click
' reads. Form_Status, set by the caller, decides where control goes after a save or close, and
' background workers copy new and deleted codes when an online address is configured.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class Customer
    ''' <summary>
    ''' Holds the INSERT or UPDATE text chosen in btnSimpan_Click, and UPDATE_Customer uses it as
    ''' its command text, so it must be set before that call.
    ''' </summary>
    Dim SQLCustomer As String
    ''' <summary>
    ''' Set by CEK_Jual and CEK_Piutang respectively, each True when at least one JualHead or
    ''' Piutang row names the current code.
    ''' </summary>
    Dim Relation, Relation2 As Boolean
    ''' <summary>
    ''' Set by the opening form before this one is shown. The values "From Sales", "From Sales
    ''' Faktur" and "Register Member" change what happens after a save or close, and any other value
    ''' leaves the form open after saving.
    ''' </summary>
    Public Form_Status As String
    ''' <summary>
    ''' Resets the form to its entry state: the code box is editable and focused, and Save and
    ''' Delete stay disabled until a lookup in CEK_Customer enables them. The price type list is
    ''' cleared before it is filled, so repeated calls do not duplicate items.
    ''' </summary>
    Sub FIRST_LOAD()
        txtKode.Enabled = True
        txtKode.Select()
        ' CEK_Customer replaces this caption with "Update" or "Simpan" before it enables the
        ' button.
        btnSimpan.Text = "simpan"
        btnSimpan.Enabled = False
        btnHapus.Enabled = False
        With cboHarga
            .Items.Clear()
            .Items.Add("Standard")
            .Items.Add("Grosir")
            .Items.Add("Grosir Special")
            .Items.Add("Grosir DO")

            .Items.Add("Internal")

            .Text = "Standard"
        End With
    End Sub

    ''' <summary>
    ''' Loads the customer whose Kode equals the code box. When a row is found, the caption becomes
    ''' "Update" and the code box is locked, so the WHERE key of the later UPDATE stays the loaded
    ''' one. When none is found, the caption becomes "Simpan" and the save inserts.
    ''' </summary>
    Sub CEK_Customer()
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .CommandText = "Select * From Customer WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If Reader.Read Then
                txtNama.Text = Reader.Item("Nama")
                txtAlamat.Text = Reader.Item("Alamat")
                txtRegion.Text = Reader.Item("Region")
                txtTelp.Text = Reader.Item("Telepon")
                ' Money is shown with thousands separators and two decimals, so 1500000 becomes
                ' "1,500,000.00"; the Enter handlers of the amount boxes apply the same pattern.
                txtSaldo_A.Text = Format(CDec(Reader.Item("SaldoAwal")), "###,##0.#0")
                cboHarga.Text = Reader.Item("TipeHarga")
                chkPoint.Checked = Reader.Item("Grosir")
                txtNPWP.Text = Reader.Item("NPWP")
                txtLimit.Text = Format(CDec(Reader.Item("Limit")), "###,##0.#0")
                btnSimpan.Text = "Update"
                txtKode.Enabled = False
            Else
                btnSimpan.Text = "Simpan"
                txtNama.Select()
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        ' These run after the Try whether the row was found, missing or failed to read, so Save
        ' and Delete become usable after any lookup.
        btnSimpan.Enabled = True
        btnHapus.Enabled = True
        txtNama.Select()
    End Sub

    ''' <summary>
    ''' Binds every field to the statement in SQLCustomer. The INSERT and UPDATE texts use the same
    ''' parameter names, so one binding serves both.
    ''' </summary>
    Sub UPDATE_Customer()

        cmdCustomer = New SqlCommand
        With cmdCustomer
            .CommandText = SQLCustomer
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@Nama", txtNama.Text)
            .Parameters.AddWithValue("@Alamat", txtAlamat.Text)
            .Parameters.AddWithValue("@Region", txtRegion.Text)
            .Parameters.AddWithValue("@Telepon", txtTelp.Text)
            ' The box usually holds formatted text such as "1,500,000.00", which Convert.ToDecimal
            ' reads using the current culture's separators.
            .Parameters.AddWithValue("@Saldo_A", Convert.ToDecimal(txtSaldo_A.Text))

            ' CheckState is passed rather than the Boolean, so the column receives the enum's
            ' number: 0 for unchecked, 1 for checked.
            .Parameters.AddWithValue("@Grosir", chkPoint.CheckState)
            .Parameters.AddWithValue("@TipeHarga", cboHarga.Text)
            ' An empty NPWP is stored as the fixed placeholder number, so that column is never
            ' sent an empty string.
            If txtNPWP.Text = "" Then
                .Parameters.AddWithValue("@NPWP", "00.000.000.0-000.000")
            Else
                .Parameters.AddWithValue("@NPWP", txtNPWP.Text)
            End If
            ' An empty limit is sent as the string "0".
            If txtLimit.Text = "" Then
                .Parameters.AddWithValue("@Limit", "0")
            Else
                .Parameters.AddWithValue("@Limit", Convert.ToDecimal(txtLimit.Text))
            End If

            Try
                ' GetCurrentMethod().Name gives "UPDATE_Customer" here and is passed along with
                ' the command.
                SQL_Safe.ExecuteNonQuerySafe(cmdCustomer, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                MsgBox("Data Tersimpan", MsgBoxStyle.Information)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
            ' This runs after the Try whether the save succeeded or failed, and it passes "Insert"
            ' on both the insert and the update path.
            Uploader_INS("Customer", "Kode", txtKode.Text, "Insert", "", "")

        End With


    End Sub

    Sub DELETE_Customer()
        Dim cmd As SqlCommand = New SqlCommand
        Try
            With cmd
                .Parameters.AddWithValue("@Kode", txtKode.Text)
                .CommandText = "DELETE FROM Customer WHERE Kode=@Kode"
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "DELETE FROM Point WHERE Kode=@Kode"
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the CSP rows whose Customer column holds the current code; btnHapus_Click calls it
    ''' right after DELETE_Customer.
    ''' </summary>
    Sub DELETE_CSP()
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .CommandText = "DELETE FROM CSP WHERE Customer=@Customer"
            .Parameters.Clear()
            .Parameters.AddWithValue("@Customer", txtKode.Text)
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the text boxes but leaves the price type, the point checkbox and the Save caption
    ''' alone; callers follow it with FIRST_LOAD to reset those.
    ''' </summary>
    Sub CLEAR_TEXT()
        txtKode.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtRegion.Text = ""
        txtTelp.Text = ""
        txtSaldo_A.Text = ""
        txtNPWP.Text = ""
        ' The integer 0 is converted implicitly to the text "0", so the limit box shows "0"
        ' instead of being empty.
        txtLimit.Text = 0
    End Sub

    ''' <summary>
    ''' Sets Relation to True when any JualHead row names this customer; reading one row is enough
    ''' to decide.
    ''' </summary>
    Sub CEK_Jual()
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .CommandText = "Select * From JualHead Where Customer=@Customer"
            .Parameters.AddWithValue("@Customer", txtKode.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If Reader.Read Then
                Relation = True
            Else
                Relation = False
            End If
        Catch ex As Exception
            ' A lookup that fails (its error already shown) counts as related, so the delete asks
            ' first instead of going ahead on an earlier customer's flag.
            Relation = True
        End Try
    End Sub

    ''' <summary>
    ''' The same probe as CEK_Jual, run against Piutang, setting Relation2.
    ''' </summary>
    Sub CEK_Piutang()
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .CommandText = "Select * From Piutang Where Customer=@Customer"
            .Parameters.AddWithValue("@Customer", txtKode.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If Reader.Read Then
                Relation2 = True
            Else
                Relation2 = False
            End If
        Catch ex As Exception
            ' A lookup that fails (its error already shown) counts as related, so the delete asks
            ' first instead of going ahead on an earlier customer's flag.
            Relation2 = True
        End Try
    End Sub

    ''' <summary>
    ''' F5 opens the customer search window. Enter loads the typed code, and an empty code only
    ''' shows a warning, so CEK_Customer never looks up an empty Kode.
    ''' </summary>
    Private Sub txtKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.F5 Then
            With Find_Customer
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        ElseIf e.KeyCode = Keys.Enter Then
            If txtKode.Text = "" Then
                MsgBox("Input Kode Customer", MsgBoxStyle.Critical)
            Else
                CEK_Customer()
            End If
        End If
    End Sub

    Private Sub Customer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Limits the form's height to the space the MDI parent has left under its ribbon and
        ' status strip, minus 30 pixels; the width is kept.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Style numbers 0 to 9 each pick a back colour, and any other number leaves the designer's
        ' colour.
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
        ' A theme name not listed here leaves the current background image in place; only "None"
        ' clears it.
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

        ' FIRST_LOAD runs last, after the size, colour and theme are set.
        FIRST_LOAD()
    End Sub

    Private Sub txtNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNama.KeyDown
        ' Enter moves on from the name only when a name was typed, so the keyboard path cannot
        ' skip it.
        If e.KeyCode = Keys.Enter And txtNama.Text <> "" Then
            txtAlamat.Select()
        End If
    End Sub

    Private Sub txtAlamat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAlamat.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Address, region and phone get "-" when left empty on Enter, which also lets them
            ' pass the emptiness check in btnSimpan_Click.
            If txtAlamat.Text = "" Then
                txtAlamat.Text = "-"
            End If
            txtRegion.Select()
        End If
    End Sub

    Private Sub txtRegion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRegion.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtRegion.Text = "" Then
                txtRegion.Text = "-"
            End If
            txtTelp.Select()
        End If
    End Sub

    Private Sub txtTelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTelp.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtTelp.Text = "" Then
                txtTelp.Text = "-"
            End If
            txtSaldo_A.Select()
        End If
    End Sub

    Private Sub txtSaldo_A_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSaldo_A.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty opening balance becomes 0 and is then formatted. For example, 2500 becomes
            ' "2,500.00" and empty becomes "0.00".
            If txtSaldo_A.Text = "" Then
                txtSaldo_A.Text = 0
            End If
            txtSaldo_A.Text = Format(CDec(txtSaldo_A.Text), "###,##0.#0")
            txtLimit.Select()
        End If
    End Sub

    Private Sub txtSaldo_A_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSaldo_A.KeyPress
        ' Only digits, the dot and Backspace (character code 8) get through; any other key is
        ' replaced by Chr(0), which the TextBox ignores. Commas appear only through the formatting
        ' on Enter.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' The same key filter as txtSaldo_A_KeyPress.
    ''' </summary>
    Private Sub txtLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
    End Sub

    Private Sub txtLimit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLimit.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A limit that does not parse is left as typed because the exception is caught and
            ' ignored; focus still moves to Save.
            Try
                txtLimit.Text = Format(CDec(txtLimit.Text), "###,##0.#0")
            Catch ex As Exception

            End Try

            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' Only these five boxes are required. Code, NPWP and limit may be empty, and
        ' UPDATE_Customer fills defaults for NPWP and limit.
        If txtNama.Text = "" Or txtAlamat.Text = "" Or txtRegion.Text = "" Or txtTelp.Text = "" Or txtSaldo_A.Text = "" Then
            MsgBox("Data Belum Lengkap", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' When the point box is checked, the Point rows for this code are removed before the
        ' customer is saved.
        If chkPoint.Checked Then
            Dim cmd As SqlCommand = New SqlCommand
            With cmd
                .CommandText = "DELETE FROM Point WHERE Kode=@Kode"
                .Parameters.AddWithValue("@Kode", txtKode.Text)
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

            End With
        End If

        ' The caption set by CEK_Customer chooses the statement; if it matches neither value,
        ' SQLCustomer keeps its text from the previous save.
        If btnSimpan.Text = "Update" Then
            ' The UPDATE also sets Kode to the same @Kode it filters on, so the key value stays as
            ' it was.
            SQLCustomer = "UPDATE Customer SET Kode=@Kode,Nama=@Nama,Alamat=@Alamat,Region=@Region,Telepon=@Telepon,SaldoAwal=@Saldo_A,Grosir=@Grosir,TipeHarga=@TipeHarga,NPWP=@NPWP,Limit=@Limit WHERE Kode=@Kode"
        ElseIf btnSimpan.Text = "Simpan" Then
            SQLCustomer = "INSERT INTO Customer (Kode,Nama,Alamat,Region,Telepon,SaldoAwal,Grosir,TipeHarga,NPWP,Limit) VALUES (@Kode,@Nama,@Alamat,@Region,@Telepon,@Saldo_A,@Grosir,@TipeHarga,@NPWP,@Limit)"

            If My.Settings.Online_Database.Contains("http://") Then
                Expired = DateAdd(DateInterval.Year, 1, DateTime.Today.Date)
                ' The array order is code, name, address, phone, balance, matching the positions
                ' BackgroundInsert_DoWork reads; the region is not sent.
                BackgroundInsert.RunWorkerAsync(New String() {txtKode.Text, txtNama.Text, txtAlamat.Text, txtTelp.Text, txtSaldo_A.Text})
            End If
        End If

        UPDATE_Customer()
        ' After a save started from a sales form, the code is pushed into that form and reloaded
        ' there, the search window is closed through its button, and this form closes.
        If Form_Status = "From Sales" Then
            With Sales
                .txtKode_C.Text = txtKode.Text
                .CEK_Customer()
            End With
            Find_Customer.btnClose.PerformClick()
            Me.Close()
        ElseIf Form_Status = "From Sales Faktur" Then
            With Sales_Faktur
                .txtKode_C.Text = txtKode.Text
                .CEK_Customer()
            End With
            Find_Customer.btnClose.PerformClick()
            Me.Close()
        ElseIf Form_Status = "Register Member" Then
            If chkPoint.Checked Then
                btnTutup.PerformClick()
            Else
                btnAddPoint.PerformClick()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Clears and resets the form, then refreshes the customer list by clicking its refresh button.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        CLEAR_TEXT()
        FIRST_LOAD()
        Customer_List.btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' During member registration, the code is handed back to Customer_Member and reloaded there,
    ''' and this form is disposed instead of closed.
    ''' </summary>
    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        If Form_Status = "Register Member" Then
            With Customer_Member
                .txtKode.Text = txtKode.Text
                .CEK_Customer()
            End With
            Me.Dispose()
        Else
            Me.Close()
        End If

    End Sub

    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        Msg = MsgBox("Apakah Anda Yakin Akan Menghapus " & txtKode.Text & "  " & txtNama.Text & "?", MsgBoxStyle.YesNo, "Confirm")
        If Msg = Windows.Forms.DialogResult.Yes Then
            CEK_Jual()
            CEK_Piutang()
            ' Both flags come from CEK_Jual and CEK_Piutang. If either lookup throws, its flag
            ' is set, so the customer counts as related.
            If Relation = False And Relation2 = False Then
                DELETE_Customer()
                DELETE_CSP()
                ' Only this branch queues the online delete; the override branch below deletes
                ' locally only.
                If My.Settings.Online_Database.Contains("http://") Then
                    BackgroundDelete.RunWorkerAsync(txtKode.Text)
                End If
                CLEAR_TEXT()
                FIRST_LOAD()
                Customer_List.btnRefresh.PerformClick()
            Else
                ' When related sales or receivable rows exist, the user may still choose Yes to
                ' delete the customer anyway.
                Msg = MsgBox("Data Tidak dapat dihapus. Terdapat Transaksi Penjualan atau Penerimaan Piutang yang berhubungan dengan Customer " & txtNama.Text & " Hiraukan Data Tersebut?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
                If Msg = Windows.Forms.DialogResult.Yes Then
                    DELETE_Customer()
                    DELETE_CSP()
                    CLEAR_TEXT()
                    FIRST_LOAD()
                    Customer_List.btnRefresh.PerformClick()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets the search window's Status to "Input Customer" before showing it; the F5 path in
    ''' txtKode_KeyDown does not set it.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With Find_Customer
            .MdiParent = MDI_Parent
            .Status = "Input Customer"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' The generated code is looked up at once, so an unused code leaves the form empty and in
        ' insert mode.
        txtKode.Text = GET_NEW_NUM("Kode", "Customer", 8, "", "yy", "", "yy")
        CEK_Customer()
    End Sub

    ''' <summary>
    ''' During member registration the point form opens modally, so this handler waits for it;
    ''' otherwise it opens as a non-modal MDI child.
    ''' </summary>
    Private Sub btnAddPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPoint.Click
        If Form_Status = "Register Member" Then
            With Customer_Point
                .Form_Status = "Register Member"
                .txtKode.Text = txtKode.Text
                .ShowDialog()
            End With
        Else
            With Customer_Point
                .MdiParent = MDI_Parent
                .txtKode.Text = txtKode.Text
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub btnBaru_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBaru.Click
        CLEAR_TEXT()
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Does nothing without a code; otherwise it loads the extended details for the current code
    ''' before showing that form.
    ''' </summary>
    Private Sub btnExtended_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtended.Click
        If txtKode.Text = "" Then
            Exit Sub
        End If
        With Customer_Extended
            .MdiParent = MDI_Parent
            .txtKode.Text = txtKode.Text
            .CEK_Customer()
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The values arrive as the worker argument, read on the form's thread when the save starts, so
    ''' closing or clearing the form afterwards does not change what is sent.
    ''' </summary>
    Private Sub BackgroundInsert_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundInsert.DoWork
        Dim v = CType(e.Argument, String())
        ' Expired is read here on the worker thread, after btnSimpan_Click set it, and is sent as
        ' "yyyy-MM-dd" text.
        Insert_Customer(v(0), v(1), v(2), v(3), v(4), "0.00", Format(Expired, "yyyy-MM-dd"))
    End Sub

    Private Sub BackgroundDelete_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundDelete.DoWork
        ' The code comes in as the worker argument, taken when the delete was confirmed.
        Online_MySQL.Delete_Customer(CStr(e.Argument))
    End Sub
End Class
