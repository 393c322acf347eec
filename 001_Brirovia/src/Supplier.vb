' A supplier entry form. The user types a code, picks one from the finder or generates one, and
' Enter looks it up to fill the fields. The caption of btnSimpan carries the mode from
' CEK_Supplier to btnSimpan_Click. That handler puts an UPDATE or INSERT into SQLSupplier before
' UPDATE_Supplier runs it. Deletion goes ahead only when CEK_Beli and CEK_Hutang find no
' purchase-header or payable rows for the code. When Form_Status names a calling form, a save
' hands the code back to that form and closes this one.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Public Class Supplier

    ''' <summary>
    ''' Set by btnSimpan_Click to either the UPDATE or the INSERT statement. UPDATE_Supplier runs
    ''' whatever it holds, so it must be assigned first.
    ''' </summary>
    Dim SQLSupplier As String
    ''' <summary>
    ''' Set by CEK_Beli and CEK_Hutang. Their catches are empty, so if a query throws, the flag
    ''' keeps its previous value.
    ''' </summary>
    Dim Relation As Boolean
    Dim Relation2 As Boolean
    ''' <summary>
    ''' "Purchase" or "Input Barang" makes a successful save push the code into that form and close
    ''' this one. Any other value keeps the form open for the next entry.
    ''' </summary>
    Public Form_Status As String
    ''' <summary>
    ''' Puts the form in its waiting-for-a-code state. Save and delete stay disabled until
    ''' CEK_Supplier has looked up the code and set the caption that btnSimpan_Click reads.
    ''' </summary>
    Public Sub FIRST_LOAD()
        txtKode.Enabled = True
        txtKode.Select()
        btnSimpan.Text = "simpan"
        btnSimpan.Enabled = False
        btnHapus.Enabled = False
    End Sub
    ''' <summary>
    ''' Reads columns 1 to 4 by position, so it relies on the column order of Supplier. A hit
    ''' switches to update mode and locks the code. A miss switches to insert mode but does not
    ''' clear the other fields.
    ''' </summary>
    Public Sub CEK_Supplier()
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .CommandText = "Select * From Supplier WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If (Reader.Read) Then
                txtNama.Text = Reader.GetValue(1)
                txtAlamat.Text = Reader.GetValue(2)
                txtTelp.Text = Reader.GetValue(3)
                ' For example, 1234.5 is shown as "1,234.50".
                txtSaldo_A.Text = Format(CDec(Reader.GetValue(4)), "###,##0.#0")
                ' Margin is assigned raw here and formatted after the Try block.
                txtMargin.Text = (Reader("Margin"))
                ' CP and Notes may be NULL. When they are, the boxes keep whatever text they
                ' already had.
                If Not IsDBNull(Reader("CP")) Then
                    txtCP.Text = (Reader("CP"))
                End If
                If Not IsDBNull(Reader("Notes")) Then
                    txtNotes.Text = (Reader("Notes"))
                End If

                btnSimpan.Text = "Update"
                txtKode.Enabled = False
            Else
                btnSimpan.Text = "Simpan"
                txtNama.Select()
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

        ' Runs whether or not the lookup succeeded. An empty margin stays empty, and
        ' UPDATE_Supplier later stores it as 0.
        If txtMargin.Text <> "" Then
            txtMargin.Text = Format(CDec(txtMargin.Text), "###,##0.#0")
        End If
        ' Both buttons are enabled after every lookup, including one for a code that does not
        ' exist yet.
        btnSimpan.Enabled = True
        btnHapus.Enabled = True
        txtNama.Select()
    End Sub
    Public Sub UPDATE_Supplier()
        cmdSupplier = New SqlCommand
        With cmdSupplier
            .CommandText = SQLSupplier
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", txtKode.Text)
            .Parameters.AddWithValue("@Nama", txtNama.Text)
            .Parameters.AddWithValue("@Alamat", txtAlamat.Text)
            .Parameters.AddWithValue("@Telepon", txtTelp.Text)
            ' The balance text may already contain group separators from formatting, for example
            ' "1,234.50". It is parsed with the current culture.
            .Parameters.AddWithValue("@Saldo_A", Convert.ToDecimal(txtSaldo_A.Text))
            ' An empty margin is sent as 0, because the column receives a number in both
            ' statements.
            If txtMargin.Text = "" Then
                .Parameters.AddWithValue("@Margin", 0)
            Else
                .Parameters.AddWithValue("@Margin", Convert.ToDecimal(txtMargin.Text))
            End If
            .Parameters.AddWithValue("@CP", txtCP.Text)
            .Parameters.AddWithValue("@Notes", txtNotes.Text)
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdSupplier, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                ' Runs only if the execute call returned without throwing. Table name, key column,
                ' key value and action are passed to Uploader_INS.
                Uploader_INS("Supplier", "Kode", txtKode.Text, "Insert", "", "")
                MsgBox("Data Tersimpan", vbInformation)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End With

    End Sub
    ''' <summary>
    ''' Deletes by code alone. btnHapus_Click calls it only after the user confirms and both
    ''' relation checks come back false.
    ''' </summary>
    Public Sub DELETE_Supplier()
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .CommandText = "DELETE FROM Supplier WHERE Kode=@Kode"
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Uploader_INS("Supplier", "Kode", txtKode.Text, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub
    ''' <summary>
    ''' Clears text only and leaves enabled states alone, so callers follow it with FIRST_LOAD.
    ''' </summary>
    Public Sub CLEAR_TEXT()
        txtKode.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtTelp.Text = ""
        txtSaldo_A.Text = ""
        txtMargin.Text = ""
        txtCP.Text = ""
        txtNotes.Text = ""
    End Sub
    ''' <summary>
    ''' Only whether any BeliHead row exists for this supplier matters. The first Read decides
    ''' Relation.
    ''' </summary>
    Public Sub CEK_Beli()
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .CommandText = "Select * From BeliHead Where Supplier=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If (Reader.Read) Then
                Relation = True
            Else
                Relation = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same existence check against Hutang, with the result stored in Relation2.
    ''' </summary>
    Public Sub CEK_Hutang()
        Dim cmd As SqlCommand = New SqlCommand
        With cmd
            .CommandText = "Select * From Hutang Where Supplier=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If (Reader.Read) Then
                Relation2 = True
            Else
                Relation2 = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' F5 opens the supplier finder with status "Input Supplier". Enter runs the lookup for the
    ''' typed code.
    ''' </summary>
    Private Sub txtKode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.F5 Then
            With Find_Supplier
                .MdiParent = MDI_Parent
                .Status = "Input Supplier"
                .Show()
                .Focus()
            End With
        ElseIf e.KeyCode = Keys.Enter Then
            CEK_Supplier()
        End If
    End Sub

    ''' <summary>
    ''' Caps the height to the MDI area left under the ribbon and status strip, less 30 pixels. For
    ''' example, with a parent of 800, a ribbon of 150 and a status strip of 22, the form is capped
    ''' at 598.
    ''' </summary>
    Private Sub Supplier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30))
        End If
        ' Style values 0 to 9 each pick a back color. Any other value keeps the color set in the
        ' designer.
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

        ' A theme name outside this list leaves the background image unchanged.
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
    ''' Enter moves to the next field only when the current one is not empty. Focus runs Nama,
    ''' Alamat, Telp, Saldo, CP, Notes, then the save button.
    ''' </summary>
    Private Sub txtNama_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNama.KeyDown
        If e.KeyCode = Keys.Enter And txtNama.Text <> "" Then
            txtAlamat.Select()
        End If
    End Sub

    Private Sub txtAlamat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAlamat.KeyDown
        If e.KeyCode = Keys.Enter And txtAlamat.Text <> "" Then
            txtTelp.Select()
        End If
    End Sub

    Private Sub txtTelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTelp.KeyDown
        If e.KeyCode = Keys.Enter And txtTelp.Text <> "" Then
            txtSaldo_A.Select()
        End If
    End Sub

    Private Sub txtSaldo_A_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSaldo_A.KeyDown
        If e.KeyCode = Keys.Enter And txtSaldo_A.Text <> "" Then
            ' Formats the balance in place on Enter, for example 5000 becomes "5,000.00", before
            ' moving on.
            txtSaldo_A.Text = Format(CDec(txtSaldo_A.Text), "###,##0.#0")
            txtCP.Select()
        End If
    End Sub

    ''' <summary>
    ''' CP and Notes are optional for saving, but Enter will not move focus out of them while they
    ''' are empty.
    ''' </summary>
    Private Sub txtCP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCP.KeyDown
        If e.KeyCode = Keys.Enter And txtCP.Text <> "" Then
            txtNotes.Select()
        End If
    End Sub
    Private Sub txtNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNotes.KeyDown
        If e.KeyCode = Keys.Enter And txtNotes.Text <> "" Then
            btnSimpan.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Lets through digits, the decimal point and backspace (character code 8). Every other typed
    ''' character is dropped, including commas.
    ''' </summary>
    Private Sub txtSaldo_A_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSaldo_A.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Name, address, phone and opening balance are required. Margin, CP and Notes may be left
    ''' empty.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If txtNama.Text = "" Or txtAlamat.Text = "" Or txtTelp.Text = "" Or txtSaldo_A.Text = "" Then
            MsgBox("Data Belum Lengkap", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The caption set by CEK_Supplier decides between updating an existing code and inserting
        ' a new one.
        If btnSimpan.Text = "Update" Then
            SQLSupplier = "UPDATE Supplier SET Kode=@Kode,Nama=@Nama,Alamat=@Alamat,Telepon=@Telepon,SaldoAwal=@Saldo_A,Margin=@Margin,CP=@CP,Notes=@Notes WHERE Kode=@Kode"
        ElseIf btnSimpan.Text = "Simpan" Then
            SQLSupplier = "INSERT INTO Supplier (Kode,Nama,Alamat,Telepon,SaldoAwal,Margin,CP,Notes) VALUES (@Kode,@Nama,@Alamat,@Telepon,@Saldo_A,@Margin,@CP,@Notes)"
        End If
        UPDATE_Supplier()
        ' When opened from Purchase or Barang, the saved code is written into that form and its
        ' own lookup is triggered. The finder and this form are then closed.
        If Form_Status = "Purchase" Then
            With Purchase
                .txtKode_S.Text = txtKode.Text
                .CEK_Supplier()
            End With
            Find_Supplier.btnClose.PerformClick()
            Me.Close()
        ElseIf Form_Status = "Input Barang" Then
            With Barang
                .txtConsignor.Text = txtKode.Text
                .CEK_Consignor()
            End With
            Find_Supplier.btnClose.PerformClick()
            Me.Close()
        End If
        ' Reset and list refresh follow every save, including the ones that just closed the form.
        CLEAR_TEXT()
        FIRST_LOAD()
        ' Clicking the list's preview button reloads it so the saved row appears.
        Supplier_List.btnPreview.PerformClick()
    End Sub

    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        CLEAR_TEXT()
        FIRST_LOAD()
        Supplier_List.btnPreview.PerformClick()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The confirmation is asked first, and both relation checks run even when the answer is No.
    ''' </summary>
    Private Sub btnHapus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHapus.Click
        Msg = MsgBox("Apakah Anda Yakin Akan Menghapus " & Me.txtKode.Text & "  " & Me.txtNama.Text & "?", MsgBoxStyle.YesNo, "Confirm")
        CEK_Beli()
        CEK_Hutang()
        If Msg = vbYes Then
            ' Relation and Relation2 are Boolean, and False compares equal to 0. Deletion
            ' therefore needs both checks to have found nothing.
            If Relation = 0 And Relation2 = 0 Then
                DELETE_Supplier()
                CLEAR_TEXT()
                FIRST_LOAD()
                Supplier_List.btnPreview.PerformClick()
            Else
                MsgBox("Data Tidak dapat dihapus. Terdapat Transaksi Pembelian atau Pembayaran Hutang yang berhubungan dengan Supplier " & Me.txtNama.Text & "", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        With Find_Supplier
            .MdiParent = MDI_Parent
            .Status = "Input Supplier"
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Generates a new code and looks it up at once. For an unused code the lookup switches to
    ''' insert mode and enables saving.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        txtKode.Text = GET_NEW_NUM("Kode", "Supplier", 8, "", "yy", "", "yyMM")
        CEK_Supplier()
    End Sub
End Class
