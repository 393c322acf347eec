' Builds a table of customer deductions in Customer_MultiPayment for a chosen period, lets the
' user adjust the deductions, and posts or reverses them as Piutang payment records. Import copies
' the rows of Customer_Periodic, tags them with the period and works out Kupon, Potongan and Saldo
' through a chain of SQL updates. Refresh reloads the grid for the period and offers to import
' when the period is empty. Cell edits write the new Potongan and Saldo straight back to the
' database. Process turns each unpaid positive Potongan into a Piutang row and marks it Paid, and
' Cancel deletes those Piutang rows and clears the mark. Every query finds the period by Dari
' equal to the start date and Sampai equal to the end date followed by 23:59:59, so all handlers
' must build that pair the same way.
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports System.Reflection
Public Class Customer_MultiPayment

    Private Sub Customer_MultiPayment_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Caps the form's height so it fits in the MDI parent below the ribbon and above the
        ' status strip, with a 30-pixel margin; for example, a 900-pixel parent with a 150-pixel
        ' ribbon and a 22-pixel status strip allows at most 698.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' Each Style value from 0 to 9 gets a matching back colour, and any other value keeps the
        ' designer colour; FormatDG later copies this colour to the grid's alternating rows.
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
        'Theme
        If My.Settings.Theme = "Silver" Then
            ' A theme name that matches none of these branches leaves the background image
            ' unchanged; only Green Doted tiles its image, and the others stretch theirs.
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
        'Load Periode Awal
        dtDari.Value = Fungsi.GetFirstDayOfMonth(Date.Today.Date)
        ' The period defaults to the whole current month, and the queries append 23:59:59 to this
        ' end date so the last day is fully covered.
        dtSampai.Value = Fungsi.GetLastDayOfMonth(Date.Today.Date)
        ' Setting Text here also fires txtKuponBelanja_TextChanged, which saves the formatted
        ' value back to the settings.
        txtKuponBelanja.Text = Format(My.Settings.KuponBelanja, "###,##0")
    End Sub

    ''' <summary>
    ''' Reloads the grid for the chosen period; matching is exact on both Dari and Sampai, so a
    ''' range that differs from the one used at import finds no rows. When nothing is found, the
    ''' user can start an import, which ends by calling this handler again; after that, this outer
    ''' call also formats and totals the grid.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            Dim dt As New DataTable
            ' Each Date is turned into text by Visual Basic's string conversion, and a midnight
            ' date gives only its date part, so the Load defaults read as the first day and the
            ' last day plus 23:59:59.
            Dim SQL As String = "SELECT * FROM Customer_MultiPayment WHERE Dari='" & dtDari.Value.Date & "' " &
                        "AND Sampai='" & dtSampai.Value.Date & " 23:59:59'"
            Fungsi.DTCreate(SQL, dt)
            DGX.DataSource = dt
            If dt.Rows.Count <= 0 Then
                GlobalVariable.Msg = MsgBox("Tidak Ada Data, Import Sekarang?", vbYesNo + vbQuestion)
                If GlobalVariable.Msg = MsgBoxResult.Yes Then
                    btnImport.PerformClick()
                End If
            End If
            ' Runs even on an empty table, because SELECT * still returns the column schema that
            ' the formatting looks up by name.
            FormatDG()
            SUM_DG()
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Sets width, alignment, format and read-only state for grid columns looked up by name, so
    ''' every named column must exist in the bound table. Potongan is the only visible column left
    ''' editable, and DGX_CellEndEdit relies on that.
    ''' </summary>
    Private Sub FormatDG()
        With DGX
            .EditMode = DataGridViewEditMode.EditOnEnter
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            ' Turning off the new-row placeholder keeps RowCount equal to the number of data rows
            ' that SUM_DG loops over.
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .Columns("Dari").Visible = False
            .Columns("Sampai").Visible = False
            With .Columns("Kode")
                .Width = 80
                .ReadOnly = True
            End With
            With .Columns("Nama")
                .Width = 190
                .ReadOnly = True
            End With
            .Columns("Alamat").Visible = False
            With .Columns("Saldo_Awal")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' With only # digits, 1234.5 shows as 1,234.5 and a zero shows as an empty cell.
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With
            With .Columns("Belanja")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With
            With .Columns("Bayar")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With
            With .Columns("Sisa")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With
            With .Columns("Piutang")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
            End With
            With .Columns("Tagihan")
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
                .DefaultCellStyle.Font = New Font(DGX.DefaultCellStyle.Font, FontStyle.Bold)
            End With
            With .Columns("Kupon")
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .ReadOnly = True
                .DefaultCellStyle.Font = New Font(DGX.DefaultCellStyle.Font, FontStyle.Bold)
            End With
            ' No ReadOnly is set here because this is the column the user types deductions into,
            ' shown in red.
            With .Columns("Potongan")
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .DefaultCellStyle.Font = New Font(DGX.DefaultCellStyle.Font, FontStyle.Bold)
                .DefaultCellStyle.ForeColor = Color.Red
            End With
            With .Columns("Saldo")
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,###.##"
                .DefaultCellStyle.Font = New Font(DGX.DefaultCellStyle.Font, FontStyle.Bold)
                .ReadOnly = True
            End With
            With .Columns("Paid")
                .Width = 50
                .ReadOnly = True
            End With
            With .Columns("No_Trx")
                .Visible = False
            End With
        End With

    End Sub
    ''' <summary>
    ''' Totals Potongan over the rows bound at the moment of the call and shows the result in
    ''' txtTotal; with ###,##0, a total of zero shows as 0 rather than blank.
    ''' </summary>
    Private Sub SUM_DG()
        Dim total As Double = 0
        For i As Integer = 0 To DGX.RowCount - 1 Step 1
            total = total + Convert.ToDouble(DGX.Rows(i).Cells("Potongan").Value)
        Next
        txtTotal.Text = Format(total, "###,##0")
    End Sub

    ''' <summary>
    ''' Builds the period's rows and asks first when the period already has some. On a confirmed
    ''' redo, it deletes each row's Piutang entry by No_Trx and then every row of the period before
    ''' importing again; declining at either prompt just reloads the grid.
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Dim KuponCek As Double
        ' Checked before the delete branch below, so an invalid coupon cannot leave the period
        ' emptied without a re-import.
        If Not Double.TryParse(txtKuponBelanja.Text, KuponCek) Then
            MsgBox("Kupon Belanja Harus Angka", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim SQL As String = "SELECT * FROM Customer_MultiPayment WHERE Dari='" & dtDari.Value.Date & "' " &
                            "AND Sampai='" & dtSampai.Value.Date & " 23:59:59'"
        Dim dt As New DataTable
        Fungsi.DTCreate(SQL, dt)
        If dt.Rows.Count > 0 Then
            ' vbOKCancel (1) plus vbAbortRetryIgnore (2) sums to 3, the value of vbYesNoCancel, so
            ' the box offers Yes, No and Cancel, with No as the default through vbDefaultButton2;
            ' only Yes leads on, and both No and Cancel reload.
            GlobalVariable.Msg = MsgBox("Pemotongan Periode " & dtDari.Value.Date & " SD " & dtSampai.Value.Date _
                                        & " 23:59:59 Sudah Ada." & vbNewLine & "Ulangi Pemotongan?" & vbNewLine & "Klik No Untuk Menapilkan Data", _
                                        vbOKCancel + vbQuestion + vbDefaultButton2 + vbAbortRetryIgnore)
            If GlobalVariable.Msg = MsgBoxResult.Yes Then
                GlobalVariable.Msg = MsgBox("Yakin Akan Mengulangi Proses?", _
                  vbOKCancel + vbQuestion + vbDefaultButton2 + vbAbortRetryIgnore)
                If GlobalVariable.Msg = MsgBoxResult.Yes Then
                    PB.Value = 0
                    ' The bar advances one step per existing row of the period.
                    PB.Maximum = dt.Rows.Count
                    Dim cmd As New SqlCommand
                    cmd.Connection = GlobalVariable.CONN.Open
                    For Each dr As DataRow In dt.Rows
                        If Not dr("No_Trx") Is Nothing Then
                            With cmd
                                ' Removes the Piutang payment that btnProses_Click posted for this
                                ' row, found by the number stored in No_Trx.
                                .CommandText = "DELETE FROM Piutang WHERE NoFaktur='" & dr("No_Trx") & "'"
                                SQL_Safe.ExecuteNonQuerySafe(cmd, MethodBase.GetCurrentMethod().Name, True, True)
                            End With
                        End If
                        PB.Value += 1
                    Next
                    With cmd
                        ' Without this delete, the import would add a second set of rows for the
                        ' same customers and period.
                        .CommandText = "DELETE FROM Customer_MultiPayment WHERE Dari='" & dtDari.Value.Date & "' " &
                        "AND Sampai='" & dtSampai.Value.Date & " 23:59:59'"
                        SQL_Safe.ExecuteNonQuerySafe(cmd, MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                    Call Proses_Import()
                Else
                    btnRefresh.PerformClick()
                End If
            Else
                btnRefresh.PerformClick()
            End If

        Else
            Proses_Import()
        End If

    End Sub
    ''' <summary>
    ''' Imports and then reloads the grid through the Refresh button, so the new rows are shown,
    ''' formatted and totalled.
    ''' </summary>
    Private Sub Proses_Import()
        Call Import_MultiPayment()
        btnRefresh.PerformClick()
    End Sub
    ''' <summary>
    ''' Fills the period in six SQL steps whose order matters: insert, tag with the period, set
    ''' Kupon, apply the two Potongan rules, then derive Saldo from Potongan. The insert maps
    ''' Bayar_Piutang into Piutang, and the source Piutang into both Tagihan and Potongan.
    ''' </summary>
    Private Sub Import_MultiPayment()
        Dim Cmd As New SqlCommand
        With Cmd
            .CommandText = "INSERT INTO Customer_MultiPayment(Kode,Nama,Alamat,Saldo_Awal,Belanja,Bayar,Sisa,Piutang,Tagihan,Potongan) " &
            "SELECT Kode,Nama,Alamat,Saldo_Awal,Belanja,Bayar,Sisa,Bayar_Piutang,Piutang,Piutang FROM Customer_Periodic"
            ' The insert does not set Dari, so the next update finds the new rows through Dari IS
            ' NULL; any older row still lacking Dari would be tagged with this period too.
            SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
            'Set Periode awal Potongan dan Saldo = 0, paid Belum Lunas
            .CommandText = "UPDATE Customer_MultiPayment SET Dari='" & dtDari.Value.Date & "',Sampai='" & dtSampai.Value.Date & " 23:59:59',Saldo=0,Paid=0" & _
                " WHERE Dari IS NULL"
            SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
            ' Set Plngn seharga Kupon
            .CommandText = "UPDATE Customer_MultiPayment SET Kupon=" & Convert.ToDouble(txtKuponBelanja.Text) & " WHERE Dari='" & dtDari.Value.Date & "' " &
                           "AND Sampai='" & dtSampai.Value.Date & " 23:59:59' AND Paid=0"
            ' Kupon must be set before the Potongan steps below read it. The coupon text is checked
            ' as a number before the import starts.
            SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
            ' Set Plngn Piutang = 0 & Potongan=Kupon
            .CommandText = "UPDATE Customer_MultiPayment SET Potongan=Kupon WHERE Tagihan<=0 AND Dari='" & dtDari.Value.Date & "' " &
                           "AND Sampai='" & dtSampai.Value.Date & " 23:59:59' AND Paid=0"
            ' For Kupon 25,000 and Tagihan 0, this step gives Potongan 25,000.
            SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
            ' Set Potongan Plngn Yang Mempunyai Piutang
            .CommandText = "UPDATE Customer_MultiPayment SET Potongan=Tagihan+Kupon WHERE Tagihan>0 " &
                 "AND Dari='" & dtDari.Value.Date & "' AND Sampai='" & dtSampai.Value.Date & " 23:59:59' AND Paid=0"
            ' With Tagihan 150,000 and Kupon 25,000, Potongan becomes 175,000; together, the
            ' conditions <=0 and >0 cover every row whose Tagihan is not null.
            SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
            ' Hitung Saldo
            .CommandText = "UPDATE Customer_MultiPayment SET Saldo=Tagihan-Potongan WHERE Dari='" & dtDari.Value.Date & "' " &
                          "AND Sampai='" & dtSampai.Value.Date & " 23:59:59' AND Paid=0"
            ' In both examples above, Saldo ends at -25,000 (150,000 - 175,000 and 0 - 25,000);
            ' DGX_CellEndEdit uses the same formula when Potongan is edited.
            SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub

    ''' <summary>
    ''' Recomputes Saldo for the current row after an edit and stores both Potongan and Saldo, keyed
    ''' by the row's Dari, Sampai and Kode; for example, Tagihan 150,000 with Potongan typed as
    ''' 100,000 gives Saldo 50,000.
    ''' </summary>
    Private Sub DGX_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellEndEdit
        ' An emptied cell becomes 0, so the Double conversions below never meet DBNull.
        If IsDBNull(DGX.Item("Potongan", DGX.CurrentRow.Index).Value) Then DGX.Item("Potongan", DGX.CurrentRow.Index).Value = 0
        Dim Tagihan As Double = DGX.Item("Tagihan", DGX.CurrentRow.Index).Value
        Dim Potongan As Double = DGX.Item("Potongan", DGX.CurrentRow.Index).Value
        Dim Saldo As Double = Tagihan - Potongan
        DGX.Item("Saldo", DGX.CurrentRow.Index).Value = Saldo
        ' The grid and the total change before the database write, so they show the new values
        ' even if the update fails.
        SUM_DG()
        Try
            Dim Cmd As New SqlCommand
            With Cmd
                ' The key comes from the hidden Dari and Sampai cells, so it matches the stored
                ' row even if the date pickers have changed since. Paid and No_Trx are not
                ' touched, so a processed row's Piutang entry keeps its posted amount.
                .CommandText = "UPDATE Customer_MultiPayment SET Potongan=" & Potongan &
                                ", Saldo=" & Saldo & " WHERE Dari='" & DGX.Item("Dari", DGX.CurrentRow.Index).Value & "' " &
                                "AND Sampai='" & DGX.Item("Sampai", DGX.CurrentRow.Index).Value & "' " &
                                "AND Kode='" & DGX.Item("Kode", DGX.CurrentRow.Index).Value & "'"
                SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
            End With
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the period's rows, without Paid and No_Trx, to Tagihan.xls in the chosen folder;
    ''' cancelling the dialog does nothing.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim res As DialogResult = ExportFolder.ShowDialog
        Dim SQL As String, path As String
        If res = DialogResult.OK Then
            SQL = "SELECT Kode,Nama,Alamat,Saldo_Awal,Belanja,Bayar,Sisa,Piutang,Tagihan,Potongan,Saldo FROM Customer_MultiPayment WHERE Dari='" & dtDari.Value.Date & "' " &
                  "AND Sampai='" & dtSampai.Value.Date & " 23:59:59'"
            Fungsi.DTCreate(SQL, GlobalVariable.dtExported)
            Try
                ' Drops the previous first table so the newly added one follows; the empty Catch
                ' covers a Ds that has no table yet, where RemoveAt throws.
                GlobalVariable.Ds.Tables.RemoveAt(0)
            Catch ex As Exception
            End Try
            GlobalVariable.Ds.Tables.Add(GlobalVariable.dtExported)
            path = ExportFolder.SelectedPath & "\" & "Tagihan" & ".xls"
            Fungsi.WriteXLSFile(path, GlobalVariable.Ds, "Tagihan")
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared report form as an MDI child for this period; ReportType selects the report,
    ''' and Sampai gets the same end-of-day text as the queries.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        GlobalVariable.ReportType = "Tagihan"
        With Report_Global_CR
            .Dari = dtDari.Value.Date
            .Sampai = dtSampai.Value.Date & " 23:59:59"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Posts each unpaid deduction above zero as a Piutang payment and marks its row Paid with the
    ''' new number. Rows with Potongan of 0 or less stay unpaid, and Paid rows are skipped, so a
    ''' second run posts nothing new.
    ''' </summary>
    Private Sub btnProses_Click(sender As Object, e As EventArgs) Handles btnProses.Click
        Me.Cursor = Cursors.WaitCursor
        ' Reloading first lets an empty period be imported here; the rows to post are then read
        ' from the database, which already holds every edit saved by DGX_CellEndEdit.
        btnRefresh.PerformClick()
        Dim dt As New DataTable
        Dim SQL As String = "SELECT * FROM Customer_MultiPayment WHERE Dari='" & dtDari.Value.Date & "' " &
                            "AND Sampai='" & dtSampai.Value.Date & " 23:59:59' " &
                            "AND Potongan>0 AND Paid=0"
        Fungsi.DTCreate(SQL, dt)
        If dt.Rows.Count > 0 Then
            PB.Maximum = dt.Rows.Count
            PB.Value = 0
            Dim Cmd As New SqlCommand
            With Cmd
            End With
            For Each dr As DataRow In dt.Rows
                Application.DoEvents() 'Allows the Progressbar to update
                ' A new number is drawn for each row; it becomes both the Piutang key and the
                ' No_Trx value that btnCancel_Click and a re-import use to delete the entry.
                Dim NoTrx As String = Fungsi.GET_NEW_NUM("NoFaktur", "Piutang", 12, "P", "yy", "", "")
                With Cmd
                    ' Parameters are cleared for each row because the same command is reused;
                    ' @Customer also serves the UPDATE that follows.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@TglFaktur", Date.Today.Date)
                    .Parameters.AddWithValue("@Customer", dr("Kode"))
                    .Parameters.AddWithValue("@Bayar", Convert.ToDecimal(dr("Potongan")))
                    .Parameters.AddWithValue("@Ket", "Potongan " & dtDari.Value.Date & " SD " & dtSampai.Value.Date & " 23:59:59" & "")
                    .Parameters.AddWithValue("@Jurnal_ID", "Auto")
                    .Parameters.AddWithValue("@ID_Penjualan", "")
                    .Parameters.AddWithValue("@Salesman", "-")
                    .Parameters.AddWithValue("@Kas_ID", My.Settings.Kas)
                    .Parameters.AddWithValue("@User_ID", GlobalVariable.User_ID)
                    ' VALUES has no column list, so the ten values must stay in the Piutang
                    ' table's column order.
                    .CommandText = "INSERT INTO Piutang VALUES('" & NoTrx & "',@TglFaktur,@Customer,@Bayar,@Ket,@Jurnal_ID,@ID_Penjualan,@Salesman,@Kas_ID,@User_ID)"
                    SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
                    .CommandText = "UPDATE Customer_MultiPayment SET Paid=1,No_Trx='" & NoTrx & "' WHERE Kode=@Customer AND Dari='" & dtDari.Value.Date & "' " &
                                   "AND Sampai='" & dtSampai.Value.Date & " 23:59:59'"
                    SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
                End With
                PB.Value += 1
            Next
        Else
            MsgBox("Tidak Ada Potongan", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End If
        ' The grid is not reloaded here, so its Paid column shows the old state until Refresh is
        ' pressed.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reverses btnProses_Click for the period: each Paid row has its Piutang entry deleted and
    ''' returns to Paid=0 with an empty No_Trx, keeping its Potongan so it can be posted again.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        btnRefresh.PerformClick()
        Dim dt As New DataTable
        Dim SQL As String = "SELECT * FROM Customer_MultiPayment WHERE Dari='" & dtDari.Value.Date & "' " &
                            "AND Sampai='" & dtSampai.Value.Date & " 23:59:59' " &
                            "AND Paid=1"
        Fungsi.DTCreate(SQL, dt)
        If dt.Rows.Count > 0 Then
            PB.Maximum = dt.Rows.Count
            PB.Value = 0
            Dim Cmd As New SqlCommand
            With Cmd
            End With
            For Each dr As DataRow In dt.Rows
                'Hapus Pembayaran Piutang
                If Not dr("No_Trx") Is Nothing Then
                    With Cmd
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Customer", dr("Kode"))
                        ' Deleting by No_Trx removes the entry that was posted for this row.
                        .CommandText = "DELETE FROM Piutang WHERE NoFaktur='" & dr("No_Trx") & "'"
                        SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
                        .CommandText = "UPDATE Customer_MultiPayment SET Paid=0,No_Trx='' WHERE Kode=@Customer AND Dari='" & dtDari.Value.Date & "' " &
                                       "AND Sampai='" & dtSampai.Value.Date & " 23:59:59'"
                        SQL_Safe.ExecuteNonQuerySafe(Cmd, MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                End If
                PB.Value += 1
            Next
        Else
            MsgBox("Tidak Ada Potongan", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refilters the grid by name on each keystroke. Doubling single quotes keeps a name that
    ''' contains an apostrophe from ending the SQL string, while % and _ typed by the user still act
    ''' as LIKE wildcards. SUM_DG is not called, so txtTotal keeps the total from the last refresh.
    ''' </summary>
    Private Sub txtCariNama_TextChanged(sender As Object, e As EventArgs) Handles txtCariNama.TextChanged
        Try
            Dim dt As New DataTable
            Dim SQL As String = "SELECT * FROM Customer_MultiPayment WHERE Dari='" & dtDari.Value.Date & "' " &
                                "AND Sampai='" & dtSampai.Value.Date & " 23:59:59' AND Nama Like '%" & txtCariNama.Text.Replace("'", "''") & "%'"
            Fungsi.DTCreate(SQL, dt)
            DGX.DataSource = dt
            FormatDG()
        Catch ex As Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the coupon only while the text is numeric, so partial or invalid entries are ignored
    ''' and the last valid value is what Load shows next time.
    ''' </summary>
    Private Sub txtKuponBelanja_TextChanged(sender As Object, e As EventArgs) Handles txtKuponBelanja.TextChanged
        If IsNumeric(txtKuponBelanja.Text) Then
            My.Settings.KuponBelanja = txtKuponBelanja.Text
            My.Settings.Save()
        End If
    End Sub
End Class
