' Maintains records in the BG table through a form: a grid lists up to 50 rows chosen by the
' filter controls, and an entry panel creates, edits or deletes one row. BARU puts the panel into
' new-record mode with a generated ID. EDIT copies the current grid row into the panel and
' switches to edit mode. btnSave_Click then inserts or updates according to the shared Status
' field. btnRefresh_Click writes the query into strSQLBG, which POPULATE_DG runs into dtBG and
' binds to the grid, while the type selector decides which bank combo is bound to a filtered copy
' of the global bank-account table.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Public Class BG
    ''' <summary>
    ''' Every BARU call copies these into Tipe and TipeTrx, so the caller must set them before the
    ''' form loads, and each reset after a save returns to these same values.
    ''' </summary>
    Public Tipe_BG, Tipe_Trx As String ' di kirim dari menu BG Masuk (TBG "Masuk") BG keluar (TBG "Keluar")

    ''' <summary>
    ''' Either "New" (set by BARU) or "Edit" (set by EDIT); btnSave_Click inserts only on "New" and
    ''' treats any other value as an update of the row whose ID is shown.
    ''' </summary>
    Private Status As String
    ''' <summary>
    ''' Written by btnRefresh_Click and read by POPULATE_DG, so the query must be built before the
    ''' grid is filled.
    ''' </summary>
    Private strSQLBG As String
    Private dtBG As New DataTable

    Public Sub BARU()
        SELECT_Akun_Bank_Startup()

        ' The ID is generated once per reset, and a new record's INSERT and upload call both use
        ' it.
        ID.Text = GET_NEW_NUM("[ID]", "BG", 12, "", "yy", "", "")

        Tipe.Text = Tipe_BG
        TipeTrx.Text = Tipe_Trx
        NoBG.Select()

        Nominal.Text = ""
        Administrasi.Text = ""
        Cair.Checked = False
        AutoCair.Checked = True

        No_Trx.Text = ""
        NoBG.Text = ""
        BankTertarik.Text = ""
        BankPenerima.Text = ""

        Status = "New"
    End Sub

    ''' <summary>
    ''' Runs strSQLBG through DTCreate into dtBG, binds it, then styles columns by name; a column
    ''' missing from the result throws and is passed to HandleError. Amounts show with thousands
    ''' grouping and no decimals, e.g. 1500000 as 1,500,000 under a comma-grouping culture.
    ''' </summary>
    Private Sub POPULATE_DG()
        Try
            DTCreate(strSQLBG, dtBG)
            With DGX
                .DataSource = dtBG

                .Columns("ID").Visible = False
                .Columns("Tanggal").Width = 80
                .Columns("Tipe").Width = 80
                .Columns("TipeTrx").Width = 80
                .Columns("No_Trx").Width = 80
                .Columns("NoBG").Width = 80
                With .Columns("Nominal")
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Administrasi")
                    .HeaderText = "Adm"
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                With .Columns("Cair")
                    .Width = 50
                End With

            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the selected grid row into the entry controls and keeps its ID, so the next save
    ''' issues an UPDATE against that same row instead of inserting.
    ''' </summary>
    Private Sub EDIT()
        If DGX.CurrentRow Is Nothing Then Exit Sub
        Status = "Edit"
        ID.Text = DGX.Item("ID", DGX.CurrentRow.Index).Value
        Tanggal.Text = DGX.Item("Tanggal", DGX.CurrentRow.Index).Value
        Tipe.Text = DGX.Item("Tipe", DGX.CurrentRow.Index).Value
        TipeTrx.Text = DGX.Item("TipeTrx", DGX.CurrentRow.Index).Value
        No_Trx.Text = DGX.Item("No_Trx", DGX.CurrentRow.Index).Value
        NoBG.Text = DGX.Item("NoBG", DGX.CurrentRow.Index).Value

        BankTertarik.Text = DGX.Item("BankTertarik", DGX.CurrentRow.Index).Value
        BankPenerima.Text = DGX.Item("BankPenerima", DGX.CurrentRow.Index).Value
        TglEfektif.Text = DGX.Item("TglEfektif", DGX.CurrentRow.Index).Value
        TglPencairan.Text = DGX.Item("TglPencairan", DGX.CurrentRow.Index).Value
        Nominal.Text = DGX.Item("Nominal", DGX.CurrentRow.Index).Value
        Administrasi.Text = DGX.Item("Administrasi", DGX.CurrentRow.Index).Value
        Cair.Checked = DGX.Item("Cair", DGX.CurrentRow.Index).Value
        AutoCair.Checked = DGX.Item("AutoCair", DGX.CurrentRow.Index).Value

    End Sub
    ''' <summary>
    ''' Asks for confirmation, deletes by parameterized ID, and refreshes the grid whether or not
    ''' the deletion was confirmed.
    ''' </summary>
    Private Sub DELETE()
        If DGX.CurrentRow Is Nothing Then Exit Sub
        Dim vID As String = DGX.Item("ID", DGX.CurrentRow.Index).Value
        Msg = MsgBox("Hapus BG ID " & vID & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = MsgBoxResult.Yes Then
            Dim c As New SqlCommand
            With c
                .CommandText = "DELETE FROM BG WHERE ID=@ID"
                .Parameters.AddWithValue("@ID", vID)
                ExecuteNonQuerySafe(c, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            MsgBox("Sukses", MsgBoxStyle.Information)
        End If
        btnRefresh.PerformClick()
    End Sub
    Private Sub BG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the form height to the space left in the MDI parent below the ribbon and above the
        ' status strip, less 30 pixels; e.g. parent 800, ribbon 150, strip 25 gives at most 595.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New System.Drawing.Size(Me.Width, (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30))
        End If

        StyleManager.ManagerStyle = My.Settings.Style

        ' Each style index from 0 to 9 picks a matching back colour; other values keep the
        ' designer colour.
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

        ' An unrecognised theme name leaves whatever background image the form already has.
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

        ' Within this form the grid is filled only by btnRefresh_Click, so it stays empty until
        ' Refresh is used; BARU then prepares a blank new record.
        cboFilterTipe.Text = "Semua"
        BARU()

    End Sub

    Private Sub Tipe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tipe.SelectedIndexChanged

        'Filter Akun LR untuk Administrasi BG
        Dim dtAkunBank As New DataTable
        ' Works on a copy so that deleting the PM=1 rows does not alter the shared global table;
        ' deleted rows drop out of the bound view, leaving only the other accounts as choices.
        dtAkunBank = GlobalVariable.dtAkunBank.Copy()
        Dim Rows() As DataRow = dtAkunBank.Select("PM=1")
        For Each row In Rows
            row.Delete()
        Next

        ' For incoming items the receiving bank comes from the account list and the drawn bank is
        ' cleared free text; for any other type the roles swap. btnSave_Click reads SelectedValue
        ' (KodeAkun) only from the side bound here.
        If Tipe.Text = "Masuk" Then
            BankTertarik.DropDownStyle = ComboBoxStyle.Simple
            BankTertarik.Text = "" ' dikosongkan agar di saat simpan nilai, cb bank tertarik = "" / kosong biar di tarik dari Kas (default = Kas = kode akun 1111)

            With BankPenerima
                .DropDownStyle = ComboBoxStyle.DropDownList

                .DataSource = dtAkunBank
                .DisplayMember = "NamaAkun"
                .ValueMember = "KodeAkun"
                .SelectedIndex = 0
            End With
        Else
            BankPenerima.DropDownStyle = ComboBoxStyle.Simple
            BankPenerima.Text = "" ' dikosongkan agar di saat simpan nilai, cb Bank Penerima = "" / kosong biar di dring ke Kas (default = Kas = kode akun 1111)
            With BankTertarik
                .DropDownStyle = ComboBoxStyle.DropDownList
                .DataSource = dtAkunBank
                .DisplayMember = "NamaAkun"
                .ValueMember = "KodeAkun"
                .SelectedIndex = 0

            End With
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Only an empty amount is caught here; text that is not a number fails in
        ' Convert.ToDecimal below and goes to HandleError without saving.
        If Nominal.Text = "" Then
            MsgBox("Input Nominal", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try

            Dim cmd As New SqlCommand
            With cmd
                .Parameters.Clear()
                .Parameters.AddWithValue("@ID", ID.Text)
                .Parameters.AddWithValue("@Tanggal", Tanggal.Text)
                .Parameters.AddWithValue("@Tipe", Tipe.Text)
                .Parameters.AddWithValue("@TipeTrx", TipeTrx.Text)
                .Parameters.AddWithValue("@No_Trx", No_Trx.Text)
                .Parameters.AddWithValue("@NoBG", NoBG.Text)
                .Parameters.AddWithValue("@BankTertarik", BankTertarik.Text)
                .Parameters.AddWithValue("@BankPenerima", BankPenerima.Text)
                .Parameters.AddWithValue("@TglEfektif", TglEfektif.Text)
                .Parameters.AddWithValue("@TglPencairan", TglPencairan.Text)

                ' Convert.ToDecimal uses the current culture, so text already grouped by
                ' Nominal_LostFocus, such as 1,500,000, parses back to 1500000.
                .Parameters.AddWithValue("@Nominal", Convert.ToDecimal(Nominal.Text))
                If Administrasi.Text <> "" Then
                    .Parameters.AddWithValue("@Administrasi", Convert.ToDecimal(Administrasi.Text))
                Else
                    .Parameters.AddWithValue("@Administrasi", 0)
                End If

                ' CheckState is stored as its enum value: Unchecked 0, Checked 1.
                .Parameters.AddWithValue("@Cair", Cair.CheckState)
                .Parameters.AddWithValue("@AutoCair", AutoCair.CheckState)

                ' Rek values follow the combo binding in Tipe_SelectedIndexChanged: the list-bound
                ' side sends its KodeAkun and the other side an empty string.
                If Tipe.Text = "Masuk" Then
                    .Parameters.AddWithValue("@RekTertarik", "")
                    .Parameters.AddWithValue("@RekPenerima", BankPenerima.SelectedValue)
                Else
                    .Parameters.AddWithValue("@RekTertarik", BankTertarik.SelectedValue)
                    .Parameters.AddWithValue("@RekPenerima", "")
                End If
                If Status = "New" Then
                    ' The INSERT gives no column list, so the BG table's columns must be in
                    ' exactly this order of 16 values.
                    .CommandText = "INSERT INTO BG VALUES (@ID,@Tanggal,@Tipe,@TipeTrx,@No_Trx,@NoBG,@BankTertarik,@RekTertarik,@BankPenerima,@RekPenerima,@TglEfektif,@TglPencairan,@Nominal,@Administrasi,@Cair,@AutoCair)"
                Else
                    .CommandText = "UPDATE BG SET Tanggal=@Tanggal,Tipe=@Tipe,TipeTrx=@TipeTrx,No_Trx=@No_Trx,NoBG=@NoBG, " _
                     & "BankTertarik=@BankTertarik,RekTertarik=@RekTertarik,BankPenerima=@BankPenerima,RekPenerima=@RekPenerima, " _
                     & "TglEfektif=@TglEfektif,TglPencairan=@TglPencairan,Nominal=@Nominal,Administrasi=@Administrasi,Cair=@Cair,AutoCair=@AutoCair WHERE ID=@ID"
                End If
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' Runs after either insert or update, then the grid is reloaded and the panel
                ' reset to a new record with a fresh ID.
                Uploader_INS("BG", "ID", ID.Text, "Insert", "", "")
                MsgBox("Sukses", MsgBoxStyle.Information)
                btnRefresh.PerformClick()
                BARU()
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Private Sub Nominal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nominal.LostFocus
        Try
            ' Reformats the typed number with grouping, e.g. 1500000 to 1,500,000; text that does
            ' not convert is left as typed because the exception is ignored.
            Nominal.Text = Format((CDec(Nominal.Text)), "###,##0")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Administrasi_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Administrasi.LostFocus
        Try
            Administrasi.Text = Format((CDec(Administrasi.Text)), "###,##0")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            ' "Semua" means no filter on Tipe; any other value is matched exactly against the Tipe
            ' column.
            If cboFilterTipe.Text = "Semua" Then

                ' Checked includes rows already cashed; unchecked adds Cair=0. Each query returns
                ' the 50 earliest rows by Tanggal whose NoBG contains the filter text.
                If chkFilterCair.Checked = True Then
                    ' include yang sudah cair
                    strSQLBG = "SELECT TOP 50 * FROM BG WHERE NoBG Like '%" & txtFilterBG.Text.Replace("'", "''") & "%' ORDER By Tanggal ASC"
                Else
                    ' Single quotes in the filter text are doubled so the value stays inside the
                    ' SQL literal, e.g. AB'1 becomes LIKE '%AB''1%'.
                    strSQLBG = "SELECT TOP 50 * FROM BG WHERE NoBG Like '%" & txtFilterBG.Text.Replace("'", "''") & "%' AND Cair=0 ORDER By Tanggal ASC"
                End If

            Else

                If chkFilterCair.Checked = True Then
                    ' include yang sudah cair
                    strSQLBG = "SELECT TOP 50 * FROM BG WHERE NoBG Like '%" & txtFilterBG.Text.Replace("'", "''") & "%' AND Tipe='" & cboFilterTipe.Text.Replace("'", "''") & "' ORDER By Tanggal ASC"
                Else
                    strSQLBG = "SELECT TOP 50 * FROM BG WHERE NoBG Like '%" & txtFilterBG.Text.Replace("'", "''") & "%' AND Cair=0 AND Tipe='" & cboFilterTipe.Text.Replace("'", "''") & "' ORDER By Tanggal ASC"
                End If

            End If

            ' POPULATE_DG reports its own errors through HandleError; the empty catch below
            ' silences anything else raised here.
            POPULATE_DG()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-click and the Edit menu item both load the current row for editing; the Delete key
    ''' and the Hapus menu item both go through DELETE's confirmation.
    ''' </summary>
    Private Sub DGX_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGX.CellDoubleClick
        EDIT()
    End Sub
    Private Sub EditDataToolStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDataToolStrip.Click
        EDIT()
    End Sub
    Private Sub HapusToolStrip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HapusToolStrip.Click
        DELETE()
    End Sub
    Private Sub DGX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGX.KeyDown
        If e.KeyCode = Keys.Delete Then
            DELETE()
        End If
    End Sub
    Private Sub DGX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGX.MouseDown
        ' The context menu opens only on a right click and only when the grid has rows.
        If DGX.RowCount > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ContextMenu.Show(DGX, e.Location)
            End If
        End If
    End Sub
End Class
