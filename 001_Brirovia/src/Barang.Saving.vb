' Loads, validates, saves and renames an item record on this form, keyed by the item code in
' txtKodeBrg, with txtKodeBaru holding an optional replacement code. The lookup routines read the
' item's stock, stock maximum, note, type and supplier into the form's controls. The save routines
' write the item and its point-price and note rows and pass each saved key to Uploader_INS. The
' code shares the Reader, Status_Textbox, Kode_Awal and cmdInsertBarang fields with the rest of
' the class. UPDATE_Transaksi rewrites every listed detail table from Kode_Awal to the new code,
' then makes that code current, so later saves key on it.
Imports System.Data.SqlClient
Imports tik4net
Imports tik4net.Objects
Imports tik4net.Objects.Interface
Imports tik4net.Api
Imports tik4net.Objects.User
Imports tik4net.Objects.Ip.DhcpServer
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data


Partial Public Class Barang
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Reads the Maksimum value from Barang_Stock_Max for the current code into txtMax, or "0" when
    ''' there is no row. Reader is the class-level reader that Disable_HPP also reads from, so this
    ''' call repositions what it sees. CEK_Relation's last step fills txtMax from the same table.
    ''' </summary>
    Public Sub CEK_Berat_Satuan()
        Try
            Dim cmd As New SqlCommand

            With cmd
                .CommandText = "SELECT * FROM Barang_Stock_Max WHERE KodeBrg=@KodeBrg"
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            End With
            Reader = ExecuteReaderSafe(cmd)

            If Reader.Read Then
                txtMax.Text = Reader.Item("Maksimum")
            Else
                txtMax.Text = "0"
            End If

        Catch ex As Exception
            HandleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the item's free-text note from Barang_Keterangan into txtIndikasi.
    ''' UPSERT_BarangKeterangan writes the same row back under the same key.
    ''' </summary>
    Public Sub CEK_Keterangan()
        Try
            Dim cmd As New SqlCommand

            With cmd
                .CommandText = "SELECT * FROM Barang_Keterangan WHERE Kode=@Kode"
                .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            End With
            Reader = ExecuteReaderSafe(cmd)

            If Reader.Read Then
                ' When no row exists, txtIndikasi is cleared.
                txtIndikasi.Text = Reader.Item("Keterangan")
            Else
                txtIndikasi.Text = ""
            End If

        Catch ex As Exception
            HandleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Runs several lookups with one SqlCommand, clearing its parameters before each so an earlier
    ''' value cannot leak into the next query. The type lookup has its own Try, so a failure there
    ''' is reported and the stock, supplier and maximum steps still run. Those later steps share the
    ''' outer Try, so an exception in one skips all the steps after it.
    ''' </summary>
    Public Sub CEK_Relation()
        Dim cmd As New SqlCommand
        Try
            Try
                ' Cek Jenis
                cmd.Parameters.Clear()
                ' A null SelectedValue is sent as DBNull, and "KodeJenis = NULL" matches no row
                ' under SQL's default null rules. The scalar then comes back empty and the
                ' not-found message is shown.
                cmd.Parameters.AddWithValue("@KodeJenis", If(cboJenis.SelectedValue, DBNull.Value))
                cmd.CommandText = "SELECT NamaJenis FROM Jenis WHERE KodeJenis=@KodeJenis"
                Dim object_jenis As Object = ExecuteScalarSafe(cmd)

                If object_jenis IsNot Nothing AndAlso object_jenis IsNot DBNull.Value Then
                    cboJenis.Text = object_jenis.ToString()

                    ' The item type equal to My.Settings.Jasa marks the item as not stocked, and
                    ' every other found type marks it as stocked.
                    If cboJenis.SelectedValue = My.Settings.Jasa Then
                        chkStocked.Checked = False
                    Else
                        chkStocked.Checked = True
                    End If

                    txtSatuan.Select()

                Else
                    MsgBox("Jenis barang tidak ditemukan. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
                End If

            Catch ex As Exception
                HandleError(ex)
            End Try

            ' Cek Stock
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            ' Totals stock over all locations, unlike the Stock_Awal step below, which is filtered
            ' by location. SUM over no rows returns NULL, which arrives as DBNull and leaves
            ' decValue at 0. For example, rows of 5 and 2.5 give 7.5.
            cmd.CommandText = "SELECT SUM(Stock) FROM Stock WHERE Kode=@KodeBrg"
            Dim object_stock As Object = ExecuteScalarSafe(cmd)

            Dim decValue As Decimal = 0D
            If object_stock IsNot Nothing AndAlso object_stock IsNot DBNull.Value Then
                ' ToString and TryParse both use the current culture, so the value round-trips. A
                ' failed parse sets decValue to 0.
                Decimal.TryParse(object_stock.ToString(), decValue)
            End If

            Me.txtStock.Text = decValue

            ' btnHPP is enabled for any nonzero total, negative included: 7.5 enables it, and an
            ' item with no stock rows disables it.
            Me.btnHPP.Enabled = If(decValue = 0D, False, True)

            ' Cek Stock Awal
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            cmd.Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            ' Matches on cboLocation.Text, the combo's displayed text, so the location names
            ' stored in Stock_Awal must equal what the combo shows.
            cmd.CommandText = "SELECT Stock_A FROM Stock_Awal WHERE KodeBrg=@KodeBrg AND Lokasi=@Lokasi"
            Dim object_stock_awal As Object = ExecuteScalarSafe(cmd)

            If object_stock_awal IsNot Nothing AndAlso object_stock_awal IsNot DBNull.Value Then
                txtStock_A.Text = object_stock_awal.ToString()
            Else
                txtStock_A.Text = "" ' Clears the text if no record is found
            End If

            ' Cek Consignor
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Kode", txtConsignor.Text)
            cmd.CommandText = "SELECT Nama FROM Supplier WHERE Kode=@Kode"
            Dim object_Consignor As Object = ExecuteScalarSafe(cmd)

            ' Only a found supplier enables Save. On a miss the message is shown and btnSimpan
            ' keeps whatever state it already had. Focus moves to the opening-stock box when it is
            ' editable, otherwise to Save.
            If object_Consignor IsNot Nothing AndAlso object_Consignor IsNot DBNull.Value Then
                txtConsignorName.Text = object_Consignor.ToString()
                btnSimpan.Enabled = True

                If txtStock_A.Enabled = True Then
                    txtStock_A.Select()
                Else
                    btnSimpan.Select()
                End If
            Else
                MsgBox("Consignor/Supplier barang tidak ditemukan. Masukkan kembali Kode Supplier atau tekan F5 Untuk Mencari", MsgBoxStyle.Information)
            End If

            ' Cek Stock Max
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            cmd.CommandText = "SELECT Maksimum FROM Barang_Stock_Max WHERE KodeBrg=@KodeBrg"
            Dim object_stock_max As Object = ExecuteScalarSafe(cmd)

            If object_stock_max IsNot Nothing AndAlso object_stock_max IsNot DBNull.Value Then
                txtMax.Text = object_stock_max.ToString
            Else
                txtMax.Text = "0"
            End If
        Catch ex As Exception
            HandleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reads column 0 of the row Reader is currently on, so the caller must have read a row first.
    ''' A nonzero value locks both HPP boxes and enables btnHPP. Zero makes them editable and
    ''' disables the button, the same rule CEK_Relation applies to btnHPP.
    ''' </summary>
    Private Sub Disable_HPP()
        If Reader.GetValue(0) <> 0 Then
            txtHPP.Enabled = False
            txtHPPIncl.Enabled = False
            btnHPP.Enabled = True
        Else
            txtHPP.Enabled = True
            txtHPPIncl.Enabled = True
            btnHPP.Enabled = False
        End If
    End Sub

    Public Sub Enable_btn()
        btnSimpan.Enabled = True
        btnHapus.Enabled = True
    End Sub

    ''' <summary>
    ''' Only the delete button is disabled; Save keeps its current state.
    ''' </summary>
    Public Sub Disable_btn()
        btnHapus.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets Status_Textbox to "OK" only when every listed field is filled. A failed check leaves
    ''' the field unchanged, so a caller needing a fresh result sets it first. txtHPPIncl,
    ''' txtHarga_GS and txtHarga_DO are not checked, although INSERT_Barang converts the last two to
    ''' Decimal.
    ''' </summary>
    Public Sub CEK_Textbox()
        If txtKodeBrg.Text <> "" And txtNama.Text <> "" And cboJenis.SelectedIndex <> -1 And txtSatuan.Text <> "" And txtSatuan_G.Text <> "" And txtHPP.Text <> "" _
            And txtHarga_G.Text <> "" And txtHarga.Text <> "" And txtDisc.Text <> "" _
            And txtMinimum.Text <> "" And txtConsignor.Text <> "" Then

            Status_Textbox = "OK"

        End If
    End Sub

    ''' <summary>
    ''' Clears every text box listed, clears the type selection and puts focus on the type combo.
    ''' Check boxes, txtIndikasi, LblLokasiGambar and Kode_Awal keep their values.
    ''' </summary>
    Private Sub RESET()
        txtKodeBrg.Text = ""
        txtKodeBaru.Text = ""
        txtNama.Text = ""
        txtSatuan.Text = ""
        txtSatuan_G.Text = ""
        txtHPP.Text = ""
        txtHPPIncl.Text = ""
        txtHarga_G.Text = ""
        txtHarga_GS.Text = ""
        txtHarga_DO.Text = ""
        txtHarga.Text = ""
        txtDisc.Text = ""
        txtStock.Text = ""
        txtMinimum.Text = ""
        txtConsignor.Text = ""
        txtConsignorName.Text = ""
        txtMarginH.Text = ""
        txtMarginHG.Text = ""
        txtMarginHGS.Text = ""
        txtStock_A.Text = ""
        txtMax.Text = ""

        With cboJenis
            .SelectedIndex = -1
            .Select()
        End With
    End Sub

    ''' <summary>
    ''' Inserts the item with strSQLInsertBarang, under txtKodeBaru when it is filled and txtKodeBrg
    ''' otherwise. Stock_A is always written as 0. The Convert.ToDecimal calls run before the Try,
    ''' so an empty or non-numeric field raises a FormatException to the caller instead of reaching
    ''' HandleError.
    ''' </summary>
    Public Sub INSERT_Barang()
        cmdInsertBarang = New SqlCommand
        With cmdInsertBarang
            .CommandText = strSQLInsertBarang
            .Parameters.Clear()
            If txtKodeBaru.Text = "" Then
                .Parameters.AddWithValue("@Kode", txtKodeBrg.Text)
            Else
                .Parameters.AddWithValue("@Kode", txtKodeBaru.Text)
            End If
            .Parameters.AddWithValue("@Nama", txtNama.Text)
            .Parameters.AddWithValue("@Jenis", cboJenis.SelectedValue)
            .Parameters.AddWithValue("@Satuan", txtSatuan.Text)
            .Parameters.AddWithValue("@Satuan_G", Convert.ToDecimal(txtSatuan_G.Text))
            .Parameters.AddWithValue("@HPP", Convert.ToDecimal(txtHPP.Text))
            .Parameters.AddWithValue("@Harga_G", Convert.ToDecimal(txtHarga_G.Text))
            .Parameters.AddWithValue("@Harga_GS", Convert.ToDecimal(txtHarga_GS.Text))
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            .Parameters.AddWithValue("@Harga_DO", Convert.ToDecimal(txtHarga_DO.Text))
            .Parameters.AddWithValue("@Stock_A", 0)
            .Parameters.AddWithValue("@Disc", Convert.ToDecimal(txtDisc.Text))
            ' The check-box values are CheckState enum members: Unchecked 0, Checked 1,
            ' Indeterminate 2.
            .Parameters.AddWithValue("@Status", chkStatus.CheckState)
            .Parameters.AddWithValue("@Stock_Minimum", Convert.ToDecimal(txtMinimum.Text))
            .Parameters.AddWithValue("@Consignor", txtConsignor.Text)
            .Parameters.AddWithValue("@Stocked", chkStocked.CheckState)
            .Parameters.AddWithValue("@BKP", chkBKP.CheckState)
            .Parameters.AddWithValue("@Gambar", LblLokasiGambar.Text)
            .Parameters.AddWithValue("@Point_Enabled", chkPointEnabled.CheckState)

            Try
                ' The upload sits in the same Try as the insert, so it is skipped when the insert
                ' throws.
                ExecuteNonQuerySafe(cmdInsertBarang, Reflection.MethodBase.GetCurrentMethod.Name.ToString, True, True)
                ' The upload is keyed on the same code the row was inserted under.
                Uploader_INS("Barang", "Kode", If(txtKodeBaru.Text = "", txtKodeBrg.Text, txtKodeBaru.Text))
            Catch ex As Exception
                HandleError(ex)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Writes the point-price copy of the item: it updates the Barang_Point row when one exists for
    ''' the code and inserts one otherwise. The key is txtKodeBrg, not txtKodeBaru.
    ''' </summary>
    Public Sub UPSERT_BarangPoint()
        Dim cmd As New SqlCommand
        Try
            With cmd
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", Me.txtKodeBrg.Text)
                .Parameters.AddWithValue("@Nama", Me.txtNama.Text)
                .Parameters.AddWithValue("@Jenis", Me.cboJenis.SelectedValue)
                .Parameters.AddWithValue("@Satuan", Me.txtSatuan.Text)
                .Parameters.AddWithValue("@HPP", Convert.ToDecimal(Me.txtHPP.Text))
                .Parameters.AddWithValue("@Harga", Convert.ToDecimal(Me.txtHarga.Text))
                ' Harga_Point is the sale price divided by the KonversiHarga setting; for example,
                ' Harga 10000 with KonversiHarga 100 gives 100.
                .Parameters.AddWithValue("@Harga_Point", Convert.ToDecimal(Me.txtHarga.Text) / My.Settings.KonversiHarga)
                ' The INSERT branch lists no columns, so the seven values must match
                ' Barang_Point's column order.
                .CommandText = "IF EXISTS (SELECT * FROM Barang_Point WHERE Kode=@Kode) BEGIN UPDATE Barang_Point SET Nama=@Nama,Jenis=@Jenis,Satuan=@Satuan,HPP=@HPP,Harga=@Harga,Harga_Point=@Harga_Point WHERE Kode=@Kode End Else INSERT INTO Barang_Point VALUES(@Kode,@Nama,@Jenis,@Satuan,@HPP,@Harga,@Harga_Point)"
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                Call Uploader_INS("Barang_Point", "Kode", Me.txtKodeBrg.Text)
            End With
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores txtIndikasi as the item's note with the same update-or-insert pattern. An empty box
    ''' is saved as an empty string, not as NULL.
    ''' </summary>
    Public Sub UPSERT_BarangKeterangan()
        Dim cmd As New SqlCommand
        Try
            With cmd
                .Parameters.Clear()
                .Parameters.AddWithValue("@Kode", Me.txtKodeBrg.Text)
                .Parameters.AddWithValue("@Keterangan", Me.txtIndikasi.Text)
                .CommandText = "IF EXISTS (SELECT * FROM Barang_Keterangan WHERE Kode=@Kode) BEGIN UPDATE Barang_Keterangan SET Keterangan=@Keterangan WHERE Kode=@Kode End Else INSERT INTO Barang_Keterangan VALUES(@Kode,@Keterangan)"
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
                Call Uploader_INS("Barang_Keterangan", "Kode", Me.txtKodeBrg.Text)
            End With
        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves every row in the listed detail and history tables from the old code in Kode_Awal to
    ''' txtKodeBaru. Each statement has its own Try, so a failure on one table is reported and the
    ''' remaining tables are still updated. No statement here targets the Barang table itself.
    ''' </summary>
    Public Sub UPDATE_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open

            .CommandText = "UPDATE JualDetail SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            ' When Kode_Awal is Nothing, the old-code parameter becomes an empty string, so only
            ' rows whose code is empty would match.
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE BeliDetail SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE ReturJual SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE ReturBeli SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE AturStock SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE LR_By_HPP SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE PecahStock SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            ' The code column is KodeBarang in PStockDetail and Kode in Barang_Point,
            ' Barang_Multi_Harga and Barang_Multi_Range. Every other table uses KodeBrg.
            .CommandText = "UPDATE PStockDetail SET KodeBarang=@KodeBrg WHERE KodeBarang=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE Stock_Transfer SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE Stock_Awal SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE CSP SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE Barang_Berat_Satuan SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE Barang_Stock_Max SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE Barang_Point SET Kode=@KodeBrg WHERE Kode=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE History_HPP SET KodeBrg=@KodeBrg WHERE KodeBrg=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE Barang_Multi_Harga SET Kode=@KodeBrg WHERE Kode=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            .CommandText = "UPDATE Barang_Multi_Range SET Kode=@KodeBrg WHERE Kode=@Kode_Awal"
            .Parameters.Clear()
            .Parameters.AddWithValue("@KodeBrg", txtKodeBaru.Text)
            .Parameters.AddWithValue("@Kode_Awal", If(Kode_Awal, ""))
            Try
                ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod.Name, True, True)
            Catch ex As Exception
                HandleError(ex)
            End Try

            ' Runs even when some table updates failed, since each failure was already handled.
            ' The new code becomes both the current code and Kode_Awal, and txtKodeBaru is emptied
            ' and hidden. A later INSERT_Barang or upsert therefore keys on the new code.
            txtKodeBrg.Text = txtKodeBaru.Text
            Kode_Awal = txtKodeBrg.Text
            txtKodeBaru.Text = ""
            txtKodeBaru.Visible = False
            lblKodeBaru.Visible = False
        End With
    End Sub

End Class
