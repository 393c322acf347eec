' Handlers on the item form that mostly open other MDI child forms, handing them the current
' item's code, name, prices or unit from this form's text boxes. Several menu-item handlers only
' call PerformClick on a button, so each action's logic lives in one button handler. The add-point
' button first upserts the item into Barang_Point and then opens that form. Sync loads consignment
' items into dtBrgUploaded on the UI thread, after which a BackgroundWorker sends each row to
' Online_MySQL while the progress bar counts the rows. The checkbox handlers toggle panels and
' store the member-price choice in My.Settings.
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Partial Public Class Barang
    Inherits DevComponents.DotNetBar.Office2007Form

    Private Sub btnAddPoint_Click(sender As System.Object, e As System.EventArgs) Handles btnAddPoint.Click
        ' With the save button disabled while its caption still reads "Simpan", the Barang_Point
        ' form is opened without writing any row.
        If btnSimpan.Enabled = False And btnSimpan.Text = "Simpan" Then
            With Barang_Point
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
            Exit Sub
        End If
        Dim cmd As New SqlClient.SqlCommand
        Try
            With cmd
                .Parameters.Clear()
                ' A filled new-code box takes priority, so the row is keyed on the new code;
                ' otherwise the current code is used.
                If txtKodeBaru.Text = "" Then
                    .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
                Else
                    .Parameters.AddWithValue("@Kode", txtKodeBaru.Text)
                End If
                .Parameters.AddWithValue("@Nama", txtNama.Text)
                .Parameters.AddWithValue("@Jenis", cboJenis.SelectedValue)
                .Parameters.AddWithValue("@Satuan", txtSatuan.Text)
                ' Convert.ToDecimal throws on empty or non-numeric text, which jumps to the Catch,
                ' so nothing is written and no form opens.
                .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP.Text))
                .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
                .Parameters.AddWithValue("@Harga_Point", Convert.ToDecimal(txtHarga.Text))
                ' IF EXISTS turns this into an upsert keyed on Kode. The INSERT uses positional
                ' VALUES, so the column order of Barang_Point must match this list.
                .CommandText = "IF EXISTS (SELECT 1 FROM dbo.Barang_Point WHERE Kode = @Kode) BEGIN UPDATE Barang_Point SET Nama=@Nama,Jenis=@Jenis,Satuan=@Satuan,HPP=@HPP,Harga=@Harga,Harga_Point=@Harga WHERE Kode=@Kode End ELSE BEGIN INSERT INTO Barang_Point VALUES(@Kode,@Nama,@Jenis,@Satuan,@HPP,@Harga,@Harga) End"
                ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            With Barang_Point
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
            MsgBox("Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub btmHistoryHPP_Click(sender As System.Object, e As System.EventArgs) Handles btmHistoryHPP.Click
        ' Without an item code there is nothing to look up, so the form is not opened.
        If txtKodeBrg.Text = "" Then
            Exit Sub
        End If
        With History_HPP
            .MdiParent = MDI_Parent
            .KodeBrg = txtKodeBrg.Text
            .Show()
            .Focus()
            ' Refresh is clicked only after KodeBrg is set and the form is shown, so it loads
            ' history for this item.
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub btnSatGrosir_Click(sender As System.Object, e As System.EventArgs) Handles btnMultiSatuan.Click
        If txtKodeBrg.Text = "" Then Exit Sub
        ' Values are copied before Show, so the opened form sees this item's code, name, HPP,
        ' price and standard unit.
        With Barang_Barang_Multi_Harga
            .Source = "Barang"
            .KodeBrg = txtKodeBrg.Text
            .txtNama.Text = txtNama.Text
            .HPP = txtHPP.Text
            .txtHarga_S.Text = txtHarga.Text
            .txtSatuanStandard.Text = txtSatuan.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPPN_Click(sender As System.Object, e As System.EventArgs) Handles btnPPN_Calc.Click
        With Calculator_PPN
            .Source = "Barang"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause here and only forwards to the PPN button.
    ''' </summary>
    Private Sub PPNCalculatorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        btnPPN_Calc.PerformClick()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        btnSimpan.PerformClick()
    End Sub

    Private Sub btnH_Sat_Cal_Click(sender As System.Object, e As System.EventArgs) Handles btnH_Sat_Cal.Click
        With Calculator_Disc
            .Source = "Barang"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub CalculatorHSatuanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        btnH_Sat_Cal.PerformClick()
    End Sub

    Private Sub UbahKodeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        btnChange_Code.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        With Barcode
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        With Barcode_Xprinter
            .MdiParent = MDI_Parent
            .txtKodeBrg.Text = txtKodeBrg.Text
            ' CEK_Barang runs after the code is copied, so it looks up the item just passed in;
            ' the print quantity then starts at 1.
            .CEK_Barang()
            .txtJumlah.Text = 1
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSync_Click(sender As System.Object, e As System.EventArgs) Handles btnSync.Click
        ' The button stays disabled until RunWorkerCompleted, because calling RunWorkerAsync while
        ' the worker is busy throws InvalidOperationException.
        btnSync.Enabled = False
        PB.Value = 0
        Try
            DTCreate("SELECT * FROM Barang WHERE Jenis=1000 AND Consignor='Mopul'", dtBrgUploaded)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
        ' The bar's maximum equals the row count, and each row advances the bar by one, so for 40
        ' rows it ends at 40 of 40.
        PB.Maximum = dtBrgUploaded.Rows.Count
        BackgroundInsert.RunWorkerAsync()
    End Sub

    Private Sub BackgroundInsert_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundInsert.DoWork
        ' This runs on the worker thread and touches no controls. Progress reaches the UI only
        ' through ReportProgress, which raises ProgressChanged on the UI thread.
        For Each DR As DataRow In dtBrgUploaded.Rows
            ' The "0.#0" format always yields two decimals, so an HPP of 12.5 is sent as "12.50"
            ' and 12 as "12.00".
            Online_MySQL.Insert_Barang(DR("Kode"), DR("Nama"), Format(DR("HPP"), "0.#0"), Format(DR("Harga"), "0.#0"))
            ' The percentage argument is ignored; ProgressChanged counts calls instead.
            BackgroundInsert.ReportProgress(0)
        Next
    End Sub

    Private Sub BackgroundInsert_ProgressChanged(sender As System.Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundInsert.ProgressChanged
        PB.Value += 1
    End Sub

    Private Sub BackgroundInsert_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundInsert.RunWorkerCompleted
        btnSync.Enabled = True
        ' An exception in DoWork stops the loop and arrives here as e.Error. Rows sent before the
        ' failure are not undone.
        If e.Error IsNot Nothing Then
            HandleError(e.Error, "N/A (Handled by Global)", "", True)
        End If
    End Sub

    Private Sub btnClearInactive_Click(sender As System.Object, e As System.EventArgs) Handles btnClearInactive.Click
        ' Msg holds a MsgBoxResult, and it is compared with DialogResult.Yes, which has the same
        ' underlying value, 6.
        Msg = MsgBox("Proses Ini Akan Membutuhkan Sedikit Waktu. Anda Yakin Akan Menjalankan Perintah Ini?", MsgBoxStyle.YesNo)
        If Msg = DialogResult.Yes Then
            Dim cmd As New SqlClient.SqlCommand
            Try
                With cmd
                    ' This removes every item whose Status is 0 in a single statement, not only
                    ' the item shown.
                    .CommandText = "DELETE FROM Barang WHERE Status=0"
                    ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                End With
                MsgBox("Sukses", MsgBoxStyle.Information)
                ' The parent's refresh button is clicked so lists opened from the parent reload
                ' without the deleted rows.
                MDI_Parent.RefreshBarangToolStrip.PerformClick()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If
    End Sub

    Private Sub btnKomisi_Click(sender As System.Object, e As System.EventArgs) Handles btnKomisi.Click
        With Barang_Komisi
            .txtKodeBrg.Text = txtKodeBrg.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtNama_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNama.KeyPress
        ' Typed single quotes are swallowed; the check only sees keystrokes, so pasted text passes
        ' through unchanged.
        e.Handled = "'".Contains(e.KeyChar.ToString)
    End Sub

    Private Sub chkShowMemberPrice_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowMemberPrice.CheckedChanged
        ' This only changes visibility and caption; the preference is stored in the Click handler
        ' below.
        If chkShowMemberPrice.Checked Then
            grpHargaMember.Visible = True
            chkShowMemberPrice.Text = "Sembunyikan Harga Member"
        Else
            grpHargaMember.Visible = False
            chkShowMemberPrice.Text = "Tampilkan Harga Member"
        End If
    End Sub

    Private Sub chkShowMemberPrice_Click(sender As System.Object, e As System.EventArgs) Handles chkShowMemberPrice.Click
        ' Saving on Click rather than CheckedChanged means the setting is written only on a user
        ' click, not when code sets Checked. A CheckBox has already toggled Checked when Click
        ' fires.
        My.Settings.ShowMemberPrice = chkShowMemberPrice.Checked
        My.Settings.Save()
    End Sub

    Private Sub chkShowAdvance_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowAdvance.CheckedChanged
        If chkShowAdvance.Checked = True Then
            PanelAdvance.Visible = True
            chkShowAdvance.Text = "Tampilkan Lebih Sedikit"
        Else
            PanelAdvance.Visible = False
            chkShowAdvance.Text = "Tampilkan Lebih Banyak"
        End If
    End Sub

    ''' <summary>
    ''' This forwards to the same calculator as btnH_Sat_Cal, so both entry points open one form.
    ''' </summary>
    Private Sub calcHPP_Click(sender As System.Object, e As System.EventArgs) Handles calcHPP.Click
        btnH_Sat_Cal.PerformClick()
    End Sub

    Private Sub calcPPN_Click(sender As System.Object, e As System.EventArgs) Handles calcPPN.Click
        btnPPN_Calc.PerformClick()
    End Sub

    Private Sub btnOngkosKerja_Click(sender As System.Object, e As System.EventArgs) Handles btnOngkosKerja.Click
        With Barang_Onkos_Kerja
            ' The form receives the item code and the selling price.
            .txtKodeBrg.Text = txtKodeBrg.Text
            .txtHarga.Text = txtHarga.Text
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

End Class
