' Backs a cashier journal entry form. The user picks a date and enters an account code, a
' description and an amount, and each save writes one Jurnal_Kasir row keyed by No_Trx, then
' reloads the grid and the day's total. FIRST_LOAD prepares a fresh transaction number and puts
' the button in Save mode. Double-clicking a grid row copies it back into the text boxes and
' switches the button to Update, so INSERT_Detail picks INSERT or UPDATE by the button's caption.
' Grid loading, totals and deletes share command and table objects held in GlobalVariable. The
' chkShowAll box decides whether queries cover only the current user or every user for the date.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class Transaksi_Jurnal_Kasir
    ''' <summary>
    ''' When this holds "Sales", btnCari opens the account finder without making it an MDI child;
    ''' any other value keeps MDI_Parent as its parent.
    ''' </summary>
    Public Source As String = ""
    ''' <summary>
    ''' Looks up the typed account code. If a row comes back, it copies column 1 (NamaAkun) into
    ''' txtNakun, enables the description and amount boxes and moves focus to the description;
    ''' otherwise it shows a message and returns focus to the code box. Within this form, only this
    ''' method calls ENABLE_Control.
    ''' </summary>
    Sub CEK_Akun()
        GlobalVariable.cmdAkun = New SqlCommand
        With GlobalVariable.cmdAkun
            .CommandText = "Select (KodeAkun),(NamaAkun) From Akun_Daftar Where KodeAkun=@KodeAkun"
            .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
        End With
        Try
            GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(GlobalVariable.cmdAkun)
            If GlobalVariable.Reader.Read = True Then
                txtNakun.Text = GlobalVariable.Reader.GetValue(1)
                ENABLE_Control()
                txtKet.Select()
            Else
                MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan,Atau Akun Tersebut Merupan Akun Kas. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
                txtNokun.Select()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlocks the description and amount boxes once an account is confirmed; the code box is left
    ''' as it is.
    ''' </summary>
    Sub ENABLE_Control()
        txtKet.Enabled = True
        txtNominal.Enabled = True
    End Sub
    Sub DISABLE_Control()
        txtNokun.Enabled = False
        txtKet.Enabled = False
        txtNominal.Enabled = False
    End Sub
    ''' <summary>
    ''' Puts the formatted sum of Nominal for the selected date into txtTotal, limited to the
    ''' current user unless chkShowAll is ticked. A SUM over no matching rows yields a database
    ''' null, so CDec fails and the Catch writes 0; a sum of 1234.5 is shown as "1,234.50".
    ''' </summary>
    Sub SUM_DG()
        GlobalVariable.cmdSumJurnal = New SqlCommand
        With GlobalVariable.cmdSumJurnal
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
            ' Uses the same user filter as SELECT_Jurnal_Kasir, so the total matches the rows the
            ' grid shows.
            If chkShowAll.Checked = False Then
                .Parameters.AddWithValue("@UserID", GlobalVariable.User_ID)
                .CommandText = "SELECT SUM(Nominal) FROM Jurnal_Kasir WHERE Tgl_Trx=@Tgl_Trx AND UserID=@UserID"
            Else
                .CommandText = "SELECT SUM(Nominal) FROM Jurnal_Kasir WHERE Tgl_Trx=@Tgl_Trx"
            End If

        End With
        GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(GlobalVariable.cmdSumJurnal)

        txtTotal.Clear()
        Try
            ' The aggregate query returns a single row, so this loop body runs at most once.
            Do While GlobalVariable.Reader.Read = True
                txtTotal.Text = Format(CDec(GlobalVariable.Reader.GetValue(0)), "###,##0.#0")
            Loop
        Catch ex As Exception
            txtTotal.Text = 0
        End Try

    End Sub
    ''' <summary>
    ''' Fills the shared GlobalVariable.dtTemp with the date's rows ordered by No_Trx, writing the
    ''' date as an eight-digit yyyyMMdd literal. DG_Jurnal binds that same table, so this must run
    ''' before binding.
    ''' </summary>
    Sub SELECT_Jurnal_Kasir()
        If chkShowAll.Checked = False Then
            DTCreate("Select * From Jurnal_Kasir WHERE Tgl_Trx='" & dtTanggal.Value.Date.ToString("yyyyMMdd") & "' AND UserID='" & GlobalVariable.User_ID & "' Order By No_Trx ASC", GlobalVariable.dtTemp)
        Else
            DTCreate("Select * From Jurnal_Kasir WHERE Tgl_Trx='" & dtTanggal.Value.Date.ToString("yyyyMMdd") & "'  Order By No_Trx ASC", GlobalVariable.dtTemp)
        End If
    End Sub
    ''' <summary>
    ''' Reloads the rows, rebinds the grid to the shared table, then reapplies the column widths and
    ''' the amount format.
    ''' </summary>
    Sub DG_Jurnal()
        SELECT_Jurnal_Kasir()
        With DG
            .DataSource = GlobalVariable.dtTemp
        End With
        FORMAT_DG()
    End Sub
    ''' <summary>
    ''' The indexes assume the column order that SELECT * returns and that the INSERT's eight VALUES
    ''' also follow: No_Trx, Tgl_Trx, KodeAkun, NamaAkun, Keterangan, Nominal, UserID, Kas_ID.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 80
            .Columns(1).Width = 70
            .Columns(2).Width = 80
            .Columns(3).Width = 150
            .Columns(4).Width = 200
            ' Column 5 is Nominal, right-aligned with the same two-decimal, comma-grouped format
            ' used for txtTotal and txtNominal.
            With .Columns(5)
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
                .Width = 120
            End With

            .Columns(6).Width = 60
            .Columns(7).Width = 70
        End With
    End Sub
    ''' <summary>
    ''' Empties every entry box, including the transaction number, which FIRST_LOAD must refill
    ''' afterwards; the total box is reset to "0".
    ''' </summary>
    Sub CLEAR_Text()
        txtNo_Trx.Text = ""
        txtNokun.Text = ""
        txtNakun.Text = ""
        txtKet.Text = ""
        txtNominal.Text = ""
        txtTotal.Text = 0
    End Sub
    ''' <summary>
    ''' Saves the entry in the text boxes. It inserts a new row when the button reads "Save", or
    ''' updates the row with the same No_Trx after DG_To_Text has set the caption to "Update". Any
    ''' exception, including an amount that cannot be parsed, goes to HandleError and nothing
    ''' further in the method runs.
    ''' </summary>
    Sub INSERT_Detail()
        Try
            Dim cmdJurnal As New SqlCommand
            With cmdJurnal
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
                .Parameters.AddWithValue("@Tgl_Trx", dtTanggal.Value.Date)
                .Parameters.AddWithValue("@KodeAkun", txtNokun.Text)
                .Parameters.AddWithValue("@NamaAkun", txtNakun.Text)
                .Parameters.AddWithValue("@Keterangan", txtKet.Text)
                ' The box may hold the comma-grouped text produced by txtNominal_KeyDown, which
                ' Convert.ToDecimal parses with the current culture; an empty box throws and lands
                ' in the Catch.
                .Parameters.AddWithValue("@Nominal", Convert.ToDecimal(txtNominal.Text))
                .Parameters.AddWithValue("@UserID", GlobalVariable.User_ID)
                .Parameters.AddWithValue("@Kas_ID", My.Settings.Kas)
                If btnSave.Text = "Save" Then
                    .CommandText = "Insert Into Jurnal_Kasir VALUES(@No_Trx,@Tgl_Trx,@KodeAkun,@NamaAkun,@Keterangan,@Nominal,@UserID,@Kas_ID)"
                    SQL_Safe.ExecuteNonQuerySafe(cmdJurnal, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                Else
                    ' The update leaves UserID and Kas_ID as stored; both parameters are supplied,
                    ' but only the INSERT uses them.
                    .CommandText = "UPDATE Jurnal_Kasir SET Tgl_Trx=@Tgl_Trx,KodeAkun=@KodeAkun,NamaAkun=@NamaAkun,Keterangan=@Keterangan,Nominal=@Nominal WHERE No_Trx=@No_Trx"
                    SQL_Safe.ExecuteNonQuerySafe(cmdJurnal, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End If
                ' Runs after either statement, passing the table, the key column and this
                ' transaction number to Uploader_INS.
                Uploader_INS("Jurnal_Kasir", "No_Trx", txtNo_Trx.Text, "Insert", "", "")


            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) ' Use centralized error handler
        End Try
    End Sub
    ''' <summary>
    ''' Copies the first six cells of the selected row into the entry boxes and flips the button to
    ''' "Update", so the next save takes the UPDATE branch of INSERT_Detail. DG.CurrentRow must be
    ''' set when this runs.
    ''' </summary>
    Sub DG_To_Text()
        txtNo_Trx.Text = DG.Item(0, DG.CurrentRow.Index).Value
        dtTanggal.Text = DG.Item(1, DG.CurrentRow.Index).Value
        txtNokun.Text = DG.Item(2, DG.CurrentRow.Index).Value
        txtNakun.Text = DG.Item(3, DG.CurrentRow.Index).Value
        txtKet.Text = DG.Item(4, DG.CurrentRow.Index).Value
        txtNominal.Text = DG.Item(5, DG.CurrentRow.Index).Value
        btnSave.Text = "Update"
    End Sub
    ''' <summary>
    ''' Deletes the row under the grid cursor by its No_Trx, and does nothing when no row is
    ''' current.
    ''' </summary>
    Sub DEL_Jurnal()
        If DG.CurrentRow Is Nothing Then Exit Sub
        GlobalVariable.cmdTemp = New SqlCommand
        With GlobalVariable.cmdTemp
            .CommandText = "DELETE FROM Jurnal_Kasir WHERE No_Trx=@No_Trx"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", DG.Item(0, DG.CurrentRow.Index).Value)
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(GlobalVariable.cmdTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            ' The grid has not been reloaded yet, so the current row still holds the deleted key
            ' when it is passed to Uploader_INS.
            Uploader_INS("Jurnal_Kasir", "No_Trx", DG.Item(0, DG.CurrentRow.Index).Value, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True) ' Use centralized error handler
        End Try

    End Sub
    ''' <summary>
    ''' Resets the form for a new entry: today's date, a new transaction number, focus on the
    ''' account code and the button back to "Save".
    ''' </summary>
    Sub FIRST_LOAD()
        dtTanggal.Value = Date.Today.Date
        ' The length argument is Len of a twelve-character string, so 12, passed together with the
        ' "yy" argument to GET_NEW_NUM.
        txtNo_Trx.Text = GET_NEW_NUM("No_Trx", "Jurnal_Kasir", Len("000000000000"), "", "yy", "", "")
        txtNokun.Select()
        btnSave.Text = "Save"
    End Sub
    ''' <summary>
    ''' Fills five named parameters of the report held in GlobalVariable.cryRpt: three from
    ''' GlobalVariable values, then the transaction number and the selected date from this form.
    ''' Each block repeats the same steps: read the field's current values, add one discrete value,
    ''' then apply the collection back. The report must define a parameter with each of these names.
    ''' </summary>
    Sub GET_PARAMETER()
        GlobalVariable.crParameterFieldDefinitions = GlobalVariable.cryRpt.DataDefinition.ParameterFields
        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions.Item("Naper")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Naper
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Alamat")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Alamat
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Telpon")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue
        GlobalVariable.crParameterDiscreteValue.Value = GlobalVariable.Telpon
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Jurnal_ID")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue
        GlobalVariable.crParameterDiscreteValue.Value = txtNo_Trx.Text
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)

        GlobalVariable.crParameterFieldLocation = GlobalVariable.crParameterFieldDefinitions("Tgl_Trx")
        GlobalVariable.crParameterValues = GlobalVariable.crParameterFieldLocation.CurrentValues
        GlobalVariable.crParameterDiscreteValue = New ParameterDiscreteValue
        GlobalVariable.crParameterDiscreteValue.Value = dtTanggal.Value.Date
        GlobalVariable.crParameterValues.Add(GlobalVariable.crParameterDiscreteValue)
        GlobalVariable.crParameterFieldLocation.ApplyCurrentValues(GlobalVariable.crParameterValues)
    End Sub

    ''' <summary>
    ''' On load, limits the form's height to fit inside the MDI parent, applies the saved style and
    ''' theme, and then calls FIRST_LOAD.
    ''' </summary>
    Private Sub Kas_Keluar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The allowed height is the parent's height minus the ribbon, the status strip and 30
        ' pixels. For a parent 900 high with a 150 ribbon and a 22 status strip, a taller form is
        ' cut to 698.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' Each style listed below sets a fixed back colour; a style not listed keeps the colour
        ' the form already has.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2007Blue Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2007Silver Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2007Black Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2007VistaGlass Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2010Silver Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Windows7Blue Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.VisualStudio2010Blue Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2010Blue Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Office2010Black Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = DevComponents.DotNetBar.eStyle.Metro Then
            Me.BackColor = Color.White
        End If
        ' The theme name selects a background image: "Green Doted" is tiled, the other images are
        ' stretched, "None" removes the image, and an unlisted name leaves it unchanged.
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
        ' chkShowAll is switched on here only when GlobalVariable.Editing is True; otherwise it
        ' keeps the state it already has.
        If GlobalVariable.Editing = True Then
            chkShowAll.Enabled = True
        End If
        FIRST_LOAD()
    End Sub

    ''' <summary>
    ''' Enter checks the typed code through CEK_Akun. F5 sets GlobalVariable.StatusAkun to
    ''' "Jurnal_Kasir", then opens Find_Account as an MDI child.
    ''' </summary>
    Private Sub txtNokun_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNokun.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_Akun()
        ElseIf e.KeyCode = Keys.F5 Then
            GlobalVariable.StatusAkun = "Jurnal_Kasir"
            With Find_Account
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    ''' <summary>
    ''' On Enter, an empty description is replaced by "-", so a description confirmed with Enter is
    ''' never empty; focus moves to the amount either way.
    ''' </summary>
    Private Sub txtKet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKet.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKet.Text <> "" Then
                txtNominal.Select()
            Else
                txtKet.Text = "-"
                txtNominal.Select()
            End If
        End If
    End Sub

    Private Sub txtNominal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNominal.KeyDown
        ' Enter on an amount that reads as a number reformats it with thousand separators and two
        ' decimals, then enables Save.
        Dim nominal As Decimal
        If e.KeyCode = Keys.Enter And Decimal.TryParse(txtNominal.Text, nominal) Then
            txtNominal.Text = Format(nominal, "###,##0.#0")
            btnSave.Enabled = True
            btnSave.Focus()
        End If
    End Sub

    Private Sub txtNominal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNominal.KeyPress
        ' InStr returns 0 for any character other than a digit, point or minus, and 8 is
        ' BackSpace, so every other key is swallowed. The comma is blocked too, so group
        ' separators appear only through the Enter reformatting.
        If InStr("0123456789.-", CStr(e.KeyChar)) = 0 And Not Asc(e.KeyChar) = 8 Then
            ' And not pressing BackSpace.
            e.KeyChar = Chr(0)
            ' Set the KeyChar to a null.
        End If
    End Sub

    ''' <summary>
    ''' Unless CekLock returns True for the chosen date, this saves the entry, clears the boxes,
    ''' reloads the grid and total, and prepares the next transaction number.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If CekLock(dtTanggal.Value.Date) = True Then
            Exit Sub
        End If

        GlobalVariable.Msg = vbNo
        If GlobalVariable.Msg = vbYes Then
            GlobalVariable.cryRpt.Close()
            GlobalVariable.cryRpt.Load(Application.StartupPath & "\Report\ACC_Kas_Keluar.rpt")
            GET_PARAMETER()
            CrDBLogin()
            CR.ReportSource = GlobalVariable.cryRpt
            GlobalVariable.cryRpt.PrintToPrinter(1, False, 1, 0)
        End If
        ' INSERT_Detail has to run while the boxes still hold the entry, and FIRST_LOAD comes
        ' after CLEAR_Text so the new number is not erased.
        INSERT_Detail()
        CLEAR_Text()
        DG_Jurnal()
        SUM_DG()
        FIRST_LOAD()
    End Sub

    Private Sub DGJurnal_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        DG_To_Text()
    End Sub

    ''' <summary>
    ''' The Delete key asks for confirmation, removes the current row, then resets the entry boxes
    ''' and reloads the grid, its formatting and the total.
    ''' </summary>
    Private Sub DGJurnal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Delete Then
            GlobalVariable.Msg = MsgBox("Yakin Akan Dihapus.?", MsgBoxStyle.YesNo)
            If GlobalVariable.Msg = vbYes Then
                DEL_Jurnal()
                FIRST_LOAD()
                SELECT_Jurnal_Kasir()
                DG_Jurnal()
                FORMAT_DG()
                SUM_DG()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the account finder only once a transaction number exists; an empty number shows a
    ''' prompt instead.
    ''' </summary>
    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        If txtNo_Trx.Text = "" Then
            MsgBox("Mohon Fokuskan Kursor Pada Tanggal Transaksi, Kemudian Tekan Enter.", MsgBoxStyle.Information)
        Else
            GlobalVariable.StatusAkun = "Jurnal_Kasir"
            With Find_Account
                If Source <> "Sales" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        btnSave.PerformClick()
    End Sub

    ''' <summary>
    ''' Reloads the grid, its format and the total for the current date and chkShowAll state,
    ''' without touching the entry boxes.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        SELECT_Jurnal_Kasir()
        DG_Jurnal()
        FORMAT_DG()
        SUM_DG()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
