Imports DevComponents.DotNetBar
''' <summary>
''' Form that lists the items at one location whose stock movement in the period matches the chosen
''' filters. It can show them in a grid or a Crystal report, print them, and delete them together
''' with their related records. The Show button builds the query and fills dtStock_Dead. The delete
''' and POS print buttons then read that same table.
''' </summary>
Public Class R_Dead_Stock
    Dim strSQLSumStock As String
    Dim cmdJenis As SqlClient.SqlCommand
    Dim daJenis As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Item types, filled once on load and bound to cboJenis, with KodeJenis as the value column.
    ''' </summary>
    Dim dtJenis As New DataTable
    ''' <summary>
    ''' Holds the query only between its build in btnShow_Click and the SELECT_Stock_Dead call that
    ''' follows it.
    ''' </summary>
    Dim strSQLStock_Dead As String
    ''' <summary>
    ''' Loads the item types for cboJenis, leaving out the row with KodeJenis 1000. Stock_Load calls
    ''' this before the combo is bound. Errors go to HandleError.
    ''' </summary>
    Public Sub SELECT_Jenis()
        Try
            DTCreate("Select * From Jenis Where KodeJenis<>1000", dtJenis)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Runs whatever query btnShow_Click has just put in strSQLStock_Dead. btnShow clears the
    ''' string right afterwards, so a call outside that sequence passes Nothing to DTCreate.
    ''' </summary>
    Public Sub SELECT_Stock_Dead()
        Try
            DTCreate(strSQLStock_Dead, dtStock_Dead)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the grid to dtStock_Dead. This must run before FORMAT_DGX, which indexes the columns
    ''' the binding creates.
    ''' </summary>
    Public Sub DGX_Stock_Dead()
        With DGX
            .DataSource = dtStock_Dead
        End With
    End Sub

    ''' <summary>
    ''' Column indexes follow the SELECT order built in btnShow_Click: 0 Lokasi, 1 Jenis, 2 Kode, 3
    ''' Nama, 4 Satuan, 5 Awal, 6 Keluar, 7 Masuk, 8 Stock. Reordering that SELECT means changing
    ''' the indexes here too, and the grid needs at least nine columns.
    ''' </summary>
    Public Sub FORMAT_DGX()
        With DGX
            ' Cells change only from code, so the user cannot edit the bound rows that the delete
            ' button later walks through.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns(0).Width = 30
            .Columns(1).Width = 50
            .Columns(2).Width = 100
            .Columns(3).Width = 500
            .Columns(4).Width = 40
            With .Columns(5)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Custom format with group separators and exactly two decimals: 1234.5 shows as
                ' 1,234.50 and 0 as 0.00, with separator characters taken from the current
                ' culture.
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(6)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(7)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
            With .Columns(8)
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With
        End With
    End Sub

    ''' <summary>
    ''' Fills five Crystal parameters by name on the loaded report. Naper, Alamat and Telpon come
    ''' from shared values, and Dari and Sampai come from dtDari2 and dtSampai2 with the time
    ''' dropped. It reads cryRpt.DataDefinition, so it must be called after cryRpt.Load, and each
    ''' name must exist as a parameter in the report.
    ''' </summary>
    Public Sub GET_PARAMETER()

        ' Each block repeats the same steps: look up the field, take its current values, add one
        ' discrete value, then apply the list back. The value only takes effect after
        ' ApplyCurrentValues.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Naper")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Naper
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' These come from dtDari2 and dtSampai2, not from the dtDari and dtSampai pickers whose
        ' values are stored in Stock_Periode.
        crParameterDiscreteValue.Value = dtDari2.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = dtSampai2.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub
    ''' <summary>
    ''' Set while getPeriode writes the pickers, so their ValueChanged handlers skip updatePeriode
    ''' and do not write the values just read back to the table.
    ''' </summary>
    Private _isUpdatingPeriode As Boolean = False
    ''' <summary>
    ''' Reads the stored period into dtDari and dtSampai. If Stock_Periode has several rows, the
    ''' last one read wins; with no rows, the pickers keep their current values.
    ''' </summary>
    Private Sub getPeriode()
        Dim dt As New DataTable
        DTCreate("SELECT * FROM Stock_Periode", dt)
        For Each row As DataRow In dt.Rows
            _isUpdatingPeriode = True
            Try
                dtDari.Value = row.Item("Dari")
                dtSampai.Value = row.Item("Sampai")
            Finally
                _isUpdatingPeriode = False
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Writes both pickers to Stock_Periode. The UPDATE has no WHERE, so every row gets the same
    ''' period, and an empty table stays empty.
    ''' </summary>
    Private Sub updatePeriode()
        Try
            Dim cmd As New SqlClient.SqlCommand
            With cmd
                .CommandText = "Update Stock_Periode SET Dari=@Dari,Sampai=@Sampai"
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                ' Sampai is stored as the last second of the chosen day: the date at midnight plus
                ' one day minus one second. A day picked at 10:00 becomes 23:59:59 that same day,
                ' so inclusive comparisons cover the whole day.
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1).AddSeconds(-1))
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Sizes the form, applies the style and theme, binds both combos and sets the default filters,
    ''' then loads the stored period last.
    ''' </summary>
    Private Sub Stock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fills the MDI parent minus its ribbon, its status strip and a 40-pixel margin. For
        ' example, a parent 1000 high with a 150 ribbon and a 22 strip gives 1000-150-22-40 = 788.
        Me.Size = New System.Drawing.Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)
        StyleManager.ManagerStyle = My.Settings.Style
        ' Style values outside 0 to 9 leave BackColor unchanged. FORMAT_DGX later reuses this
        ' colour for alternating grid rows.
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

        ' A theme name not listed here leaves the background image as it already is.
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
        SELECT_Jenis()
        With cboJenis
            .DataSource = dtJenis
            .DisplayMember = "NamaJenis"
            .ValueMember = "KodeJenis"
            ' Cleared so no type is preselected. btnShow, btnPrint and btnDelete all test for this
            ' empty text when "all types" is off.
            .Text = ""
        End With
        With cboLocation
            .DataSource = dtLokasi
            .DisplayMember = "Kode"
            .ValueMember = "Kode"
            ' Kode is both shown and used as the value. SelectedValue goes into the SQL and the
            ' report formula as the location filter.
            .Text = My.Settings.Location
        End With
        chkAllJenis.Checked = True
        ' With a single location, the combo stays locked on the location from My.Settings.
        If My.Settings.MultiLocation = False Then
            cboLocation.Enabled = False
        End If
        ' These defaults (both movement checks on, stock = 0) are exactly the criteria btnDelete
        ' accepts.
        chkIn.Checked = True
        chkOut.Checked = True
        txtStock.Text = 0
        cboStokOperator.Text = "="
        ' The flag set inside getPeriode keeps this load from being written straight back to
        ' Stock_Periode.
        getPeriode()
    End Sub
    ''' <summary>
    ''' A user change to either picker is saved at once. The guard skips the changes made by
    ''' getPeriode.
    ''' </summary>
    Private Sub dtDari_ValueChanged(sender As Object, e As EventArgs) Handles dtDari.ValueChanged
        If Not _isUpdatingPeriode Then
            updatePeriode()
        End If
    End Sub
    Private Sub dtSampai_ValueChanged(sender As Object, e As EventArgs) Handles dtSampai.ValueChanged
        If Not _isUpdatingPeriode Then
            updatePeriode()
        End If
    End Sub
    ''' <summary>
    ''' Builds the dead-stock query from the filters, fills dtStock_Dead and shows it in the grid in
    ''' front of the report viewer.
    ''' </summary>
    Private Sub btnShow_Click(sender As Object, e As System.EventArgs) Handles btnShow.Click
        ' Outflow and inflow are sums of these movement columns of Lokasi_Stock_Periodic. The same
        ' expressions serve both as output columns and in the WHERE tests.
        Dim Keluar As String = "(Jual+Penggunaan+Retur_Beli+Transfer_Out)"
        Dim Masuk As String = "(Beli+Retur_Jual+Penyesuaian+Pecah_Stock+Transfer_In)"
        ' Val reads the leading number of the text: "12.5 pcs" gives 12.5, and text with no number
        ' gives 0. The invariant culture keeps a dot as the decimal point in the SQL whatever the
        ' machine's locale.
        Dim Stok As String = Val(txtStock.Text).ToString(Globalization.CultureInfo.InvariantCulture)

        ' Grid goes to the front and the report viewer and layout button go behind; btnPrint does
        ' the reverse.
        DGX.BringToFront()
        CR.SendToBack()
        btnLayout.SendToBack()
        strSQLStock_Dead = "SELECT Lokasi,Jenis,Kode,Nama,Satuan,Awal," & Keluar & " AS Keluar, " & Masuk & " AS Masuk,Stock FROM Lokasi_Stock_Periodic "
        ' Four cases for each type choice. In checked requires inflow = 0, Out checked requires
        ' outflow = 0, both checked require both, and neither filters on stock alone. The stock
        ' test joins the operator text from cboStokOperator with Stok, giving for example
        ' "Stock=0" or "Stock>5".
        If chkAllJenis.Checked = True Then
            If chkIn.Checked = True And chkOut.Checked = True Then
                strSQLStock_Dead = strSQLStock_Dead & "WHERE Lokasi='" & cboLocation.SelectedValue & "' AND " & Masuk & "=0 AND " & Keluar & "=0 AND Stock" & cboStokOperator.Text & Stok & " Order By Jenis ASC,Kode ASC"
            ElseIf chkIn.Checked = True And chkOut.Checked = False Then
                strSQLStock_Dead = strSQLStock_Dead & "WHERE Lokasi='" & cboLocation.SelectedValue & "' AND " & Masuk & "=0 AND Stock" & cboStokOperator.Text & Stok & " Order By Jenis ASC,Kode ASC"
            ElseIf chkIn.Checked = False And chkOut.Checked = True Then
                strSQLStock_Dead = strSQLStock_Dead & "WHERE Lokasi='" & cboLocation.SelectedValue & "' AND " & Keluar & "=0 AND Stock" & cboStokOperator.Text & Stok & " Order By Jenis ASC,Kode ASC"
            ElseIf chkIn.Checked = False And chkOut.Checked = False Then
                strSQLStock_Dead = strSQLStock_Dead & "WHERE Lokasi='" & cboLocation.SelectedValue & "' AND Stock" & cboStokOperator.Text & Stok & " Order By Jenis ASC,Kode ASC"
            End If

        ElseIf chkAllJenis.Checked = False Then
            ' When filtering one type, nothing is queried until a type is chosen, and the grid
            ' keeps its previous rows.
            If cboJenis.Text = "" Then
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information)
                Exit Sub
            End If
            If chkIn.Checked = True And chkOut.Checked = True Then
                ' Jenis is compared unquoted against the combo's KodeJenis value.
                strSQLStock_Dead = strSQLStock_Dead & "WHERE Lokasi='" & cboLocation.SelectedValue & "' AND Jenis=" & cboJenis.SelectedValue & " AND " & Masuk & "=0 AND " & Keluar & "=0 AND Stock" & cboStokOperator.Text & Stok & " Order By Jenis ASC,Kode ASC"
            ElseIf chkIn.Checked = True And chkOut.Checked = False Then
                strSQLStock_Dead = strSQLStock_Dead & "WHERE Lokasi='" & cboLocation.SelectedValue & "' AND Jenis=" & cboJenis.SelectedValue & " AND " & Masuk & "=0 AND Stock" & cboStokOperator.Text & Stok & " Order By Jenis ASC,Kode ASC"
            ElseIf chkIn.Checked = False And chkOut.Checked = True Then
                strSQLStock_Dead = strSQLStock_Dead & "WHERE Lokasi='" & cboLocation.SelectedValue & "' AND Jenis=" & cboJenis.SelectedValue & " AND " & Keluar & "=0 AND Stock" & cboStokOperator.Text & Stok & " Order By Jenis ASC,Kode ASC"
            ElseIf chkIn.Checked = False And chkOut.Checked = False Then
                strSQLStock_Dead = strSQLStock_Dead & "WHERE Lokasi='" & cboLocation.SelectedValue & "' AND Jenis=" & cboJenis.SelectedValue & " AND Stock" & cboStokOperator.Text & Stok & " Order By Jenis ASC,Kode ASC"
            End If

        End If
        SELECT_Stock_Dead()
        DGX_Stock_Dead()
        FORMAT_DGX()
        ' Cleared after use, so SELECT_Stock_Dead only works right after this method fills the
        ' string.
        strSQLStock_Dead = Nothing
    End Sub

    ''' <summary>
    ''' Resets the progress bar and re-enables Show. btnDelete calls this after its loop.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProcess.Click

        Application.DoEvents()
        PB.Maximum = 1240
        PB.Value = 0
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Default
        btnShow.Enabled = True
    End Sub

    Private Sub btnLayout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim newProcess As New Process()
        Dim newProcessInfo As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        newProcessInfo.UseShellExecute = True
        newProcessInfo.WindowStyle = ProcessWindowStyle.Normal
        newProcess.StartInfo = newProcessInfo
        newProcess.Start()
    End Sub

    Private Sub Background_Stock_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Background_Stock.DoWork
    End Sub

    Private Sub Background_Stock_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Background_Stock.RunWorkerCompleted
        PB.Value = 680
    End Sub

    ''' <summary>
    ''' Shows the same filters as a Crystal report instead of the grid. The report is closed and
    ''' reloaded each time so the parameters and selection formula start fresh before GET_PARAMETER
    ''' fills them.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim Stok As String = Val(txtStock.Text).ToString(Globalization.CultureInfo.InvariantCulture)
        DGX.SendToBack()
        CR.BringToFront()
        btnLayout.BringToFront()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rpt_Stock_Dead.rpt")
        GET_PARAMETER()
        ' Same case split as btnShow_Click, written as a record selection formula on Lokasi_Stock
        ' fields. {@Masuk} and {@Keluar} are formula fields of the report, so the inflow and
        ' outflow sums are defined inside the .rpt, not here. A change to the SQL filter in
        ' btnShow needs the matching change here.
        If chkAllJenis.Checked = True Then
            If chkIn.Checked = True And chkOut.Checked = True Then
                cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {@Masuk}=0 AND {@Keluar}=0 AND {Lokasi_Stock.Stock}" & cboStokOperator.Text & Stok & ""
            ElseIf chkIn.Checked = True And chkOut.Checked = False Then
                cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {@Masuk}=0 AND {Lokasi_Stock.Stock}" & cboStokOperator.Text & Stok & ""
            ElseIf chkIn.Checked = False And chkOut.Checked = True Then
                cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {@Keluar}=0 AND {Lokasi_Stock.Stock}" & cboStokOperator.Text & Stok & ""
            ElseIf chkIn.Checked = False And chkOut.Checked = False Then
                cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Stock}" & cboStokOperator.Text & Stok & ""
            End If

        ElseIf chkAllJenis.Checked = False Then
            If cboJenis.Text = "" Then
                MsgBox("Silahkan Pilih Jenis", MsgBoxStyle.Information)
                Exit Sub
            End If
            If chkIn.Checked = True And chkOut.Checked = True Then
                cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {@Masuk}=0 AND {@Keluar}=0 AND {Lokasi_Stock.Stock}" & cboStokOperator.Text & Stok & ""
            ElseIf chkIn.Checked = True And chkOut.Checked = False Then
                cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {@Masuk}=0 AND {Lokasi_Stock.Stock}" & cboStokOperator.Text & Stok & ""
            ElseIf chkIn.Checked = False And chkOut.Checked = True Then
                cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {@Keluar}=0 AND {Lokasi_Stock.Stock}" & cboStokOperator.Text & Stok & ""
            ElseIf chkIn.Checked = False And chkOut.Checked = False Then
                cryRpt.RecordSelectionFormula = "{Lokasi_Stock.Lokasi}='" & cboLocation.SelectedValue & "' AND {Lokasi_Stock.Jenis}=" & cboJenis.SelectedValue & " AND {Lokasi_Stock.Stock}" & cboStokOperator.Text & Stok & ""
            End If

        End If

        Call CrDBLogin()
        CR.ReportSource = cryRpt
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes every item currently listed, together with its related records. It first reruns Show
    ''' so dtStock_Dead matches the current filters. It then allows only the stock = 0 criterion and
    ''' asks for confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        btnShow.PerformClick()
        ' If Show stopped for a missing type, dtStock_Dead still holds the earlier result, so this
        ' exits before deleting anything.
        If chkAllJenis.Checked = False And cboJenis.Text = "" Then
            Exit Sub
        End If
        ' Both the operator and the number must give "= 0". Because of Val, "0.0" or empty text
        ' also counts as 0.
        If cboStokOperator.Text <> "=" OrElse Val(txtStock.Text) <> 0 Then
            MsgBox("Penghapusan Barang Dengan Kriteria Stok<>0 Tidak Diizinkan.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Msg = MsgBox("Proses Ini Akan Menghapus Seluruh Barang dengan kriteria yang dipilih." & vbNewLine & "Proses ini tidak bisa dibatalkan." & vbNewLine & "Lanjutkan?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            Application.DoEvents()
            ' One progress step per listed row.
            PB.Maximum = dtStock_Dead.Rows.Count
            PB.Value = 0

            Dim cmd As New SqlClient.SqlCommand
            ' One command is reused for all rows, hence the Parameters.Clear before each new
            ' @Kode.
            cmd.Connection = CONN.Open
            For Each row As DataRow In dtStock_Dead.Rows
                Try
                    With cmd
                        .CommandText = "DELETE FROM Barang WHERE Kode=@Kode"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Kode", row.Item("Kode"))
                        SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                        ' After the item row is deleted, the change goes to Uploader_INS, then the
                        ' seven helpers remove the item's rows from the related tables. Each
                        ' helper catches its own errors, so a failed related delete is reported
                        ' and the loop goes on.
                        Call Uploader_INS("Barang", "KodeBrg", row.Item("Kode"), "Delete", "", "")
                        DELETE_Stock_Awal(row.Item("Kode"))
                        DELETE_CSP(row.Item("Kode"))
                        DELETE_Stock_Max(row.Item("Kode"))
                        DELETE_Berat_Satuan(row.Item("Kode"))
                        DELETE_Barang_Point(row.Item("Kode"))
                        DELETE_Barang_Multi_Harga(row.Item("Kode"))
                        DELETE_Barang_Keterangan(row.Item("Kode"))
                    End With
                Catch ex As Exception
                    ' Msg is always vbYes at this point, so an error that reaches this handler
                    ' ends the whole run. Later rows stay, and the progress bar, item list and
                    ' grid are not refreshed.
                    HandleError(ex, "N/A (Handled by Global)", "", True)
                    If Msg = vbYes Then
                        Exit Sub
                    End If
                End Try
                PB.Value += 1
            Next
            ' Afterwards the progress bar is reset, the main window's item list is refreshed, and
            ' Show reruns so the grid requeries.
            btnProcess.PerformClick()
            MDI_Parent.RefreshBarangToolStrip.PerformClick()
            btnShow.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Prints whatever dtStock_Dead holds from the last Show, handing it to DP_Dead_Stock's print
    ''' routine.
    ''' </summary>
    Private Sub btnProntPOS_Click(sender As Object, e As EventArgs) Handles btnProntPOS.Click
        With DP_Dead_Stock
            .dtPrintDead = dtStock_Dead
            .Print_To_Printer()
        End With
    End Sub

    ''' <summary>
    ''' Each DELETE_ helper removes one item's rows from one table by its code. It reports the
    ''' delete through Uploader_INS with the same table and key column, but only when the DELETE did
    ''' not throw, and it handles its own errors so the caller continues. Stock_Awal, CSP,
    ''' Barang_Stock_Max and Barang_Berat_Satuan key on KodeBrg.
    ''' </summary>
    Public Sub DELETE_Stock_Awal(ByVal KodeBrg As String)
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM Stock_Awal WHERE KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", KodeBrg)
        End With

        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Call Uploader_INS("Stock_Awal", "KodeBrg", KodeBrg, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub DELETE_CSP(ByVal KodeBrg As String)
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM CSP WHERE KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", KodeBrg)
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Call Uploader_INS("CSP", "KodeBrg", KodeBrg, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub DELETE_Stock_Max(ByVal KodeBrg As String)
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Stock_Max WHERE KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", KodeBrg)
        End With

        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Call Uploader_INS("Barang_Stock_Max", "KodeBrg", KodeBrg, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub DELETE_Berat_Satuan(ByVal KodeBrg As String)
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Berat_Satuan WHERE KodeBrg=@KodeBrg"
            .Parameters.AddWithValue("@KodeBrg", KodeBrg)
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Call Uploader_INS("Barang_Berat_Satuan", "KodeBrg", KodeBrg, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Keyed on Kode rather than KodeBrg, and Uploader_INS is given that same column name;
    ''' Barang_Multi_Harga and Barang_Keterangan below do the same.
    ''' </summary>
    Public Sub DELETE_Barang_Point(ByVal KodeBrg As String)
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Point WHERE Kode=@Kode"
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", KodeBrg)
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Call Uploader_INS("Barang_Point", "Kode", KodeBrg, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub DELETE_Barang_Multi_Harga(ByVal KodeBrg As String)
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Multi_Harga WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", KodeBrg)
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Call Uploader_INS("Barang_Multi_Harga", "Kode", KodeBrg, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Public Sub DELETE_Barang_Keterangan(ByVal KodeBrg As String)
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "DELETE FROM Barang_Keterangan WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", KodeBrg)
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Call Uploader_INS("Barang_Keterangan", "Kode", KodeBrg, "Delete", "", "")
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
End Class
