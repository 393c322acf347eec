' Maintains a two-level promotion setup in a WinForms form: head rows in Promo_X_Head tie a promo
' code (KP) to one product and quantity, and free rows in Promo_X_Free list extra products with
' quantity and price under that code and head product. Each grid is backed by a class-level
' DataTable that is reloaded, bound and formatted in that fixed order, because formatting looks up
' columns that exist only after binding. The hidden text boxes txtKP2 and txtKode_Head hold the
' currently chosen head, filled from a grid click or a fresh head insert, and they scope both the
' free-item query and every free-item insert. Data entry moves by Enter key from field to field,
' with product lookups against Barang and a search form for blank codes.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView

Public Class Promo_X
    Dim strSQLPromo_X_Head As String
    Dim cmdPromo_X_Head As SqlCommand
    Dim daPromo_X_Head As SqlDataAdapter
    Dim drPromo_X_Head As SqlDataReader
    ''' <summary>
    ''' Created once and kept for the form's life, so every reload goes into the same object the
    ''' head grid is bound to.
    ''' </summary>
    Dim dtPromo_X_Head As New DataTable
    Dim dvPromo_X_Head As DataView

    Dim strSQLPromo_X_Free As String
    Dim cmdPromo_X_Free As SqlCommand
    Dim daPromo_X_Free As SqlDataAdapter
    Dim drPromo_X_Free As SqlDataReader
    ''' <summary>
    ''' Same role as the head table, but holds only the free rows of the promo code currently in
    ''' txtKP2.
    ''' </summary>
    Dim dtPromo_X_Free As New DataTable
    Dim dvPromo_X_Free As DataView

    ''' <summary>
    ''' Shrinks the form so it fits below the parent's ribbon and above its status strip with a 30
    ''' pixel margin; for example a parent 800 high with a 150 ribbon and a 22 status strip caps the
    ''' form at 598.
    ''' </summary>
    Private Sub Promo_X_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '================================= CEK RESOLUSI UNTUK FORM KECIL ---> START ======================================
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        '================================= CEK RESOLUSI UNTUK FORM KECIL ---> END ========================================

        '================================= GLOBALISASI STYLE ---> START =============================================
        StyleManager.ManagerStyle = My.Settings.Style
        ' Each style index from 0 to 9 picks a back color; because these are separate checks, any
        ' other value leaves the designer color in place.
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
        '================================= GLOBALISASI STYLE ---> END =============================================

        '================================= GLOBALISASI THEME ---> START =============================================
        If My.Settings.Theme = "Silver" Then
            ' Matching theme names set a background image; a name that matches none of these
            ' branches leaves the current image untouched, while "None" clears it.
            Me.BackgroundImage = My.Resources.Silver
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            ' This is the only theme that tiles its image instead of stretching it.
            Me.BackgroundImage = My.Resources.Green_Doted
            BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If
        '================================= GLOBALISASI THEME ---> END =============================================

        '================================= LOAD SAAT PERTAMA JALAN PROGRAM ---> START =========================
        FIRST_LOAD()
        '================================= LOAD SAAT PERTAMA JALAN PROGRAM ---> END ===========================
    End Sub

    ''' <summary>
    ''' Runs last in Load because the grid formatting copies Me.BackColor into alternating rows,
    ''' which has to be set first.
    ''' </summary>
    Sub FIRST_LOAD()
        '================================= LOAD PROMO_X_HEAD ---> START =========================
        txtKP.Select()
        ' Head grid reload sequence: query into the table, bind it, then size columns by name,
        ' which would fail if done before binding.
        SELECT_Promo_X_Head()
        DGX_Promo_X_Head()
        FORMAT_DGX_Head()
        '================================= LOAD PROMO_X_HEAD ---> END ===========================

        '================================= LOAD PROMO_X_FREE ---> START =========================
        SELECT_Promo_X_Free()
        DGX_Promo_X_Free()
        FORMAT_DGX_Free()
        '================================= LOAD PROMO_X_FREE ---> END ===========================
    End Sub

    Sub CLEAR_Head()
        txtKP.Text = ""
        txtKodeBrg.Text = ""
        txtNama.Text = ""
        txtQty.Text = ""
    End Sub

    Sub CLEAR_Free()
        txtKodeBrg2.Text = ""
        txtNama2.Text = ""
        txtQty2.Text = ""
        txtHarga.Text = ""
    End Sub

    Sub SELECT_Promo_X_Head()
        Try
            ' Hands the query and the shared head table to DTCreate; any exception is routed to
            ' HandleError instead of breaking the load.
            DTCreate("SELECT * FROM Promo_X_Head Order By KP", dtPromo_X_Head)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub DGX_Promo_X_Head()
        With DGX_Head
            .DataSource = dtPromo_X_Head
        End With
    End Sub

    Sub FORMAT_DGX_Head()
        With DGX_Head
            ' Cells are read-only to the user; rows change only through the entry fields and the
            ' Delete key handlers.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns("KP").Width = 60
            .Columns("Kode").Width = 170
            .Columns("Nama").Width = 540
            With .Columns("Qty")
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' With an all-# pattern a numeric 1234.5 shows as "1,234.5" and a zero shows as an
                ' empty cell.
                .DefaultCellStyle.Format = "###,###.##"
            End With
        End With
    End Sub

    Sub SELECT_Promo_X_Free()
        Try
            ' The code is embedded in the SQL text with each single quote doubled, so a code typed
            ' as A'B is sent as 'A''B'.
            DTCreate("SELECT * FROM Promo_X_Free WHERE KP='" & Replace(txtKP2.Text, "'", "''") & "' Order By KP", dtPromo_X_Free)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Sub DGX_Promo_X_Free()
        With DGX_Free
            .DataSource = dtPromo_X_Free
        End With
    End Sub

    Sub FORMAT_DGX_Free()
        With DGX_Free
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            ' KP and Kode_Head stay in the table but are hidden, since they repeat the selected
            ' head; the delete handler still reads them from the hidden cells.
            .Columns("KP").Visible = False
            .Columns("Kode_Head").Visible = False
            .Columns("Kode").Width = 170
            .Columns("Nama").Width = 415
            With .Columns("Qty")
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
            End With
            With .Columns("Harga")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' The trailing 0 keeps a zero price visible, so the default price of 0 shows as
                ' "0" and 1500 shows as "1,500".
                .DefaultCellStyle.Format = "###,##0"
            End With
        End With
    End Sub

    Private Sub DGX_Head_CellClick(sender As Object, e As Windows.Forms.DataGridViewCellEventArgs) Handles DGX_Head.CellClick
        ' Clicking a header or empty area can leave no current row, so the handler stops before
        ' reading cells.
        If DGX_Head.CurrentRow Is Nothing Then Exit Sub
        ' Stores the clicked head's code and product in the hidden fields that the free-item query
        ' and the free-item insert depend on.
        txtKP2.Text = DGX_Head.Item("KP", DGX_Head.CurrentRow.Index).Value
        txtKode_Head.Text = DGX_Head.Item("Kode", DGX_Head.CurrentRow.Index).Value
        SELECT_Promo_X_Free()
        DGX_Promo_X_Free()
        FORMAT_DGX_Free()
    End Sub

    Private Sub DGX_Head_KeyDown(sender As Object, e As KeyEventArgs) Handles DGX_Head.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Guard against an empty grid; the cells read below come from the row with focus, not
            ' from any checked selection.
            If DGX_Head.RowCount > 0 Then
                Msg = MsgBox("Hapus Promo Kode '" & DGX_Head.Item("KP", DGX_Head.CurrentRow.Index).Value & "' ??", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If Msg = vbYes Then
                    Dim cmd As New SqlCommand
                    With cmd
                        ' One parameter serves both deletes below, so the head row and all of its
                        ' free rows are removed by the same code.
                        .Parameters.AddWithValue("@KP", DGX_Head.Item("KP", DGX_Head.CurrentRow.Index).Value)
                        .CommandText = "DELETE FROM Promo_X_Head WHERE KP=@KP" : ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "DELETE FROM Promo_X_Free WHERE KP=@KP" : ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        ' The grid still holds the old rows until FIRST_LOAD runs, so reading the
                        ' current row's KP here still returns the deleted code.
                        Uploader_INS("Promo_X_Head", "KP", DGX_Head.Item("KP", DGX_Head.CurrentRow.Index).Value, "Delete", "", "")
                        Uploader_INS("Promo_X_Free", "KP", DGX_Head.Item("KP", DGX_Head.CurrentRow.Index).Value, "Delete", "", "")
                    End With
                    ' Full reload of both grids so the removed head and its free rows disappear.
                    FIRST_LOAD()
                End If
            End If
        End If
    End Sub


    '===================================================================================================================================================================================================================
    '=============================================================================== PROSES PROMO_X_HEAD ---> START ====================================================================================================
    '===================================================================================================================================================================================================================

    Private Sub txtKP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKP.KeyDown
        ' Enter only moves on when a promo code has been typed, keeping the fields filled in
        ' order.
        If e.KeyCode = Keys.Enter And txtKP.Text <> "" Then txtKodeBrg.Select()
    End Sub

    Private Sub txtKodeBrg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeBrg.Text <> "" Then
                CEK_Barang_Head()
            Else
                ' A blank product code opens the product search form instead of doing a lookup.
                btnCariHead.PerformClick()
            End If
        End If
    End Sub

    Sub CEK_Barang_Head()
        Try
            Dim cmd As New SqlCommand
            With cmd
                ' Parameterized lookup of the typed code in the Barang table.
                .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
                .CommandText = "SELECT * FROM Barang WHERE Kode=@Kode"
            End With
            Reader = ExecuteReaderSafe(cmd)
            ' Only a found product fills the name, sets a default quantity of 1 and moves focus
            ' on; an unknown code leaves the fields and focus as they were.
            If Reader.Read Then
                txtNama.Text = Reader("Nama")
                txtQty.Text = 1
                txtQty.Select()
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub txtQty_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter And txtQty.Text <> "" Then btnSubmitHead.PerformClick()
    End Sub

    Private Sub btnSubmitHead_Click(sender As Object, e As EventArgs) Handles btnSubmitHead.Click
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Parameters.Clear()
                .Parameters.AddWithValue("@KP", txtKP.Text)
                .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
                .Parameters.AddWithValue("@Nama", txtNama.Text)
                ' The quantity is converted before the insert runs, so non-numeric text throws
                ' here, reaches HandleError, and nothing is written.
                .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty.Text))
                .CommandText = "INSERT INTO Promo_X_Head Values(@KP,@Kode,@Nama,@Qty)" : ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Uploader_INS("Promo_X_Head", "KP", txtKP.Text, "Insert", "", "")
            End With
            ' Makes the new head the current one before reloading, so the free grid refreshes for
            ' it and free items can be entered straight away.
            txtKP2.Text = txtKP.Text
            txtKode_Head.Text = txtKodeBrg.Text
            FIRST_LOAD()
            ' Cleared after FIRST_LOAD, then focus goes to the free-item code field for the next
            ' step of entry.
            CLEAR_Head()
            txtKodeBrg2.Select()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    '===================================================================================================================================================================================================================
    '=============================================================================== PROSES PROMO_X_HEAD ---> END ======================================================================================================
    '===================================================================================================================================================================================================================

    '===================================================================================================================================================================================================================
    '=============================================================================== PROSES PROMO_X_FREE ---> START ====================================================================================================
    '===================================================================================================================================================================================================================

    Private Sub DGX_Free_KeyDown(sender As Object, e As KeyEventArgs) Handles DGX_Free.KeyDown
        If e.KeyCode = Keys.Delete Then
            If DGX_Free.RowCount > 0 Then
                ' The three values that make up a free row's key are read before the confirmation
                ' box, from the row that has focus.
                Dim KP As String = DGX_Free.Item("KP", DGX_Free.CurrentRow.Index).Value
                Dim Kode_Head As String = DGX_Free.Item("Kode_Head", DGX_Free.CurrentRow.Index).Value
                Dim Kode_Free As String = DGX_Free.Item("Kode", DGX_Free.CurrentRow.Index).Value
                Msg = MsgBox("Hapus Barang Promo Kode " & Kode_Free & " ??", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If Msg = vbYes Then
                    Dim cmd As New SqlCommand
                    With cmd
                        .Parameters.AddWithValue("@KP", KP)
                        .Parameters.AddWithValue("@Kode_Head", Kode_Head)
                        .Parameters.AddWithValue("@Kode", Kode_Free)
                        ' Deletes only the one free row that matches promo code, head product and
                        ' free product together.
                        .CommandText = "DELETE FROM Promo_X_Free WHERE KP=@KP AND Kode_Head=@Kode_Head AND Kode=@Kode" : ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                        Uploader_INS("Promo_X_Free", "KP", KP, "Insert", "Kode_Head", Kode_Head)
                    End With
                    ' Only the free grid is reloaded; the head grid is unaffected by removing a
                    ' free item.
                    SELECT_Promo_X_Free()
                    DGX_Promo_X_Free()
                    FORMAT_DGX_Free()
                End If
            End If
        End If
    End Sub

    Private Sub txtKodeBrg2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBrg2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKodeBrg2.Text <> "" Then
                CEK_Barang_Free()
            Else
                ' As with the head entry, a blank code opens the search form rather than looking
                ' up a product.
                btnCariFree.PerformClick()
            End If
        End If
    End Sub

    Sub CEK_Barang_Free()
        Try
            Dim cmd As New SqlCommand
            With cmd
                .Parameters.AddWithValue("@Kode", txtKodeBrg2.Text)
                .CommandText = "SELECT * FROM Barang WHERE Kode=@Kode"
            End With
            Reader = ExecuteReaderSafe(cmd)
            If Reader.Read Then
                ' A found product gets a default price of 0 and quantity of 1, and focus goes to
                ' quantity; an unknown code changes nothing.
                txtNama2.Text = Reader("Nama")
                txtHarga.Text = 0
                txtQty2.Text = 1
                txtQty2.Select()
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub txtQty2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQty2.KeyDown
        If e.KeyCode = Keys.Enter And txtQty2.Text <> "" Then txtHarga.Select()
    End Sub

    Private Sub txtHarga_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHarga.KeyDown
        If e.KeyCode = Keys.Enter And txtQty2.Text <> "" Then btnSubmitFree.PerformClick()
    End Sub

    Private Sub btnSubmitFree_Click(sender As Object, e As EventArgs) Handles btnSubmitFree.Click
        ' A free item needs a head to hang on, taken from a grid click or the last head insert.
        If txtKP2.Text = "" Or txtKode_Head.Text = "" Then
            MsgBox("Kode Barang Promo bel dipilih. Silahkan pilih dari Data Grid diatas, atau buat Kode Promo Baru", MsgBoxStyle.Exclamation)
        Else
            Try
                Dim cmd As New SqlCommand
                With cmd
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@KP", txtKP2.Text)
                    .Parameters.AddWithValue("@Kode_Head", txtKode_Head.Text)
                    .Parameters.AddWithValue("@Kode", txtKodeBrg2.Text)
                    .Parameters.AddWithValue("@Nama", txtNama2.Text)
                    ' Both conversions come before the insert, so bad text in quantity or price is
                    ' caught by HandleError and no row is added.
                    .Parameters.AddWithValue("@Qty", Convert.ToDecimal(txtQty2.Text))
                    .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
                    .CommandText = "INSERT INTO Promo_X_Free Values(@KP,@Kode_Head,@Kode,@Nama,@Qty,@Harga)" : ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    Uploader_INS("Promo_X_Free", "KP", txtKP2.Text, "Insert", "", "")
                End With
                ' txtKP2 and txtKode_Head are left as they are, so several free items can be added
                ' in a row under the same head.
                SELECT_Promo_X_Free()
                DGX_Promo_X_Free()
                FORMAT_DGX_Free()
                CLEAR_Free()
                txtKodeBrg2.Select()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If
    End Sub

    Private Sub btnCariHead_Click(sender As Object, e As EventArgs) Handles btnCariHead.Click
        With Find_Barang
            .Lokasi = My.Settings.Location
            ' "Promo Head" here and "Promo Free" in the other button are the only difference
            ' between the two search requests.
            .Status = "Promo Head"
            ' Shown modeless, so this handler returns at once and does not wait for a choice in
            ' the search form.
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCariFree_Click(sender As Object, e As EventArgs) Handles btnCariFree.Click
        With Find_Barang
            .Lokasi = My.Settings.Location
            .Status = "Promo Free"
            .Show()
            .Focus()
        End With
    End Sub

    '===================================================================================================================================================================================================================
    '=============================================================================== PROSES PROMO_X_FREE ---> END ======================================================================================================
    '===================================================================================================================================================================================================================

End Class
