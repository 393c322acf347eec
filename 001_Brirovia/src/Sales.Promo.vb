' Handles promo items and related invoice lines for the Sales form: it looks up a promo item,
' matches it against lines already on the current invoice (txtNoFak), and writes the free-item
' quantities that follow from Promo_X_Free. The entry path runs CEK_BARANG_PROMO, which calls
' CEK_TEMP_PROMO; that call either updates the free items and refreshes the grid and totals, or
' hands over to Qty_Entered. Other routines delete the free items linked to the selected grid row,
' delete card records, and copy staged prices into JualDetailTemp. The rest writes a changed unit
' price back to the item or customer price table, and logs the selected grid row to History with
' an optional Telegram notice. All of them share form state: the Reader field, the item code and
' invoice text boxes, and DGX.CurrentRow.
Imports System.Data.SqlClient

Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Loads the item in txtKodeBarang from Barangs and fills the entry fields. If no row matches,
    ''' nothing is changed and no message is shown.
    ''' </summary>
    Sub CEK_BARANG_PROMO()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "Select * From Barangs WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                If Reader.Read Then
                    txtNamaBarang.Text = Reader("Nama")
                    Jenis = Reader("Jenis")
                    BKP = Reader("BKP")

                    'Kurs HPP
                    If My.Settings.PPN And BKP Then
                        ' HPP is multiplied by PPN_Val only when both the PPN setting and the
                        ' item's BKP flag are true. For example, with HPP 10000 and PPN_Val 1.1,
                        ' the box shows "11,000".
                        txtHPP.Text = Format(CDec(Reader("HPP") * PPN_Val), "###,##0")
                    Else
                        txtHPP.Text = Format(CDec(Reader("HPP")), "###,##0")
                    End If

                    txtSatuanStandard.Text = Reader("Satuan")
                    ' The price shown is Harga_Promo, not a price column from the item row.
                    txtHarga.Text = Format(CDec(Harga_Promo), "###,##0")
                    Try
                        ' A failed Stock read is ignored, so Stock keeps whatever value it had
                        ' before.
                        Stock = Reader("Stock")
                    Catch ex As Exception
                    End Try
                    Dim X As Double
                    X = Reader("Disc")
                    ' With rdoRP checked, the discount gets thousands grouping. With rdoPercent
                    ' checked, it is shown raw. With neither checked, txtDisc is left unchanged.
                    If rdoRP.Checked Then
                        txtDisc.Text = Format(CDec(X), "###,##0")
                    ElseIf rdoPercent.Checked Then
                        txtDisc.Text = X
                    End If
                    txtSatuanGrosir.Text = Reader("Satuan_G")
                    Stocked = Reader("Stocked")
                    BKP = Reader("BKP")
                    Point_Enabled = Reader("Point_Enabled")

                    ' Resets the unit to the standard one, with a conversion factor of 1, before
                    ' the invoice line check runs.
                    Satuan2 = txtSatuanStandard.Text
                    Konversi = 1
                    ' This call must stay after the last Reader access, because CEK_TEMP_PROMO
                    ' assigns a new reader to the shared Reader field.
                    CEK_TEMP_PROMO()

                End If
            Catch ex As Exception
                ' Also catches failures from CEK_TEMP_PROMO's parameter setup, which runs outside
                ' that method's own Try.
                MsgBox("Error CEK_BARANG_PROMO" & ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Looks for an existing invoice line with the same item, location, price and combined
    ''' discount. If one exists, it recomputes the linked free-item quantities and refreshes the
    ''' grid and totals. Otherwise it calls Qty_Entered.
    ''' </summary>
    Sub CEK_TEMP_PROMO()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            ' These parameters are built before the Try, so a conversion error here goes to the
            ' caller's handler instead of Qty_Entered.
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            ' The line only matches if its stored Discount equals Disc plus Disc2.
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(Disc + Disc2))
            .CommandText = "SELECT * FROM JualDetailTemp WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Lokasi=@Lokasi AND Harga=@Harga AND Discount=@Discount"
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If Reader.Read Then
                Dim dt As New DataTable
                Using cmdGetData As New SqlClient.SqlCommand("SELECT * FROM Promo_X_Free WHERE KP=@KP AND Kode=@Kode", CONN.Open)
                    ' A KP of Nothing is sent as an empty string.
                    cmdGetData.Parameters.AddWithValue("@KP", If(KP, ""))
                    cmdGetData.Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                    Using DataReader As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmdGetData)
                        dt.Clear()
                        dt.Load(DataReader)
                    End Using
                End Using
                If dt.Rows.Count > 0 Then
                    Dim Command As New SqlCommand With {
                        .Connection = CONN.Open
                    }
                    For Each Baris As DataRow In dt.Rows
                        Try
                            With Command
                                ' The free quantity is whole multiples of QP in Qty, times the
                                ' row's Qty. For example, Qty 7, QP 3 and row Qty 2 give
                                ' Floor(2.33) * 2 = 4.
                                Dim GetQtyXFree As Double = Math.Floor(Qty / QP / 1 * 1) * Baris("Qty")

                                .Parameters.Clear()
                                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                                .Parameters.AddWithValue("@KodeBrg", Baris("Kode"))
                                .Parameters.AddWithValue("@Harga", Baris("Harga"))
                                .Parameters.AddWithValue("@QtyFree", GetQtyXFree)

                                ' The update matches on invoice, free-item code and price, but not
                                ' on location. SubHPP, SubTotal and SubDiscount are recomputed
                                ' from the new quantity.
                                .CommandText = "Update JualDetailTemp SET Qty=@QtyFree, SubHPP=HPP*@QtyFree, SubTotal=@Harga*@QtyFree,SubDiscount=Discount*@QtyFree WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Harga=@Harga"
                                SQL_Safe.ExecuteNonQuerySafe(Command, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                            End With
                        Catch ex As Exception
                            ' A failure on one free item is reported, and the loop goes on with
                            ' the next one.
                            HandleError(ex, "N/A (Handled by Global)", "", True)
                        End Try
                    Next
                End If
                ' The grid is reloaded first, and then the totals. The goods/service and non-point
                ' sums run only when their settings are on. Formatting and clearing the inputs
                ' come last.
                INS_DGX()
                SUM_DB()
                If My.Settings.Usaha_Jasa Then
                    SUM_BRG()
                    SUM_JASA()
                End If
                SUM_NonBKP()
                If My.Settings.Point_Enabled Then
                    SUM_Non_Pointed()
                End If

                FORMAT_DGX()
                CLEAR_TEXT()
            Else
                ' Qty_Entered handles both a missing line and any exception in the block above.
                Qty_Entered()
            End If
        Catch ex As Exception
            Qty_Entered()
        End Try

    End Sub
    ''' <summary>
    ''' Removes from the current invoice every free-item line listed in Promo_X_Free for the
    ''' selected grid row's item. Unlike CEK_TEMP_PROMO, it filters on Kode_Head alone, without KP.
    ''' </summary>
    Sub CEK_Deleted_Promo()
        Dim dt As New DataTable
        Dim CMD_DEL As String
        Try
            CMD_DEL = "SELECT * FROM Promo_X_Free WHERE Kode_Head=@Kode_Head"
            'Loading Data
            Using cmdGetData As New SqlClient.SqlCommand(CMD_DEL, CONN.Open)
                ' Needs a current grid row. If there is none, the exception is passed to
                ' HandleError and nothing is deleted.
                cmdGetData.Parameters.AddWithValue("@Kode_Head", DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value)
                Using DataReader As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmdGetData)
                    dt.Clear()
                    dt.Load(DataReader)
                End Using
            End Using
            If dt.Rows.Count > 0 Then
                cmdJualDetailTemp = New SqlClient.SqlCommand With {
                    .Connection = CONN.Open
                }
                For Each Baris As DataRow In dt.Rows
                    With cmdJualDetailTemp
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                        .Parameters.AddWithValue("@KodeBrg", Baris("Kode"))
                        .Parameters.AddWithValue("@Harga", Baris("Harga"))
                        ' Every line for that free item at that price on this invoice is deleted,
                        ' whatever its quantity.
                        .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Harga=@Harga"
                        SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With
                Next
                ' The grid is reloaded only when at least one Promo_X_Free row was found.
                INS_DGX()
            End If
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes all CardDetail rows whose NoFaktur equals the NoFak cell of the selected grid row.
    ''' </summary>
    Sub DELETE_CARD()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Parameters.AddWithValue("@NoFaktur", DGX.Item("NoFak", DGX.CurrentRow.Index).Value)
            .CommandText = "DELETE FROM CardDetail WHERE NoFaktur=@NoFaktur"
        End With
        Try
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Copies Harga and SubTotal from JualDetailTemp_QI into JualDetailTemp, pairing rows by NoFak
    ''' and Idx, for the current invoice only. Lines with no matching Idx keep their values, and Qty
    ''' is not touched.
    ''' </summary>
    Sub JualDetailTemp_QI()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "UPDATE JualDetailTemp SET " &
                           " JualDetailTemp.Harga = JualDetailTemp_QI.Harga," &
                           "JualDetailTemp.SubTotal=JualDetailTemp_QI.SubTotal " &
                           "FROM JualDetailTemp_QI " &
                           "join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QI.NoFak " &
                           "AND JualDetailTemp.Idx = JualDetailTemp_QI.Idx WHERE JualDetailTemp_QI.NoFak = @NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            ' There is no local Try, so anything ExecuteNonQuerySafe lets through reaches the
            ' caller.
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub
    ''' <summary>
    ''' Same join update as JualDetailTemp_QI, with JualDetailTemp_QGS as the source.
    ''' </summary>
    Sub JualDetailTemp_QGS()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "UPDATE JualDetailTemp SET " &
                           " JualDetailTemp.Harga = JualDetailTemp_QGS.Harga," &
                           "JualDetailTemp.SubTotal=JualDetailTemp_QGS.SubTotal " &
                           "FROM JualDetailTemp_QGS " &
                           "join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QGS.NoFak " &
                           "AND JualDetailTemp.Idx = JualDetailTemp_QGS.Idx WHERE JualDetailTemp_QGS.NoFak = @NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub
    ''' <summary>
    ''' Same join update, with JualDetailTemp_QDO as the source.
    ''' </summary>
    Sub JualDetailTemp_QDO()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "UPDATE JualDetailTemp SET " &
                           " JualDetailTemp.Harga = JualDetailTemp_QDO.Harga," &
                           "JualDetailTemp.SubTotal=JualDetailTemp_QDO.SubTotal " &
                           "FROM JualDetailTemp_QDO " &
                           "join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QDO.NoFak " &
                           "AND JualDetailTemp.Idx = JualDetailTemp_QDO.Idx WHERE JualDetailTemp_QDO.NoFak = @NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub
    ''' <summary>
    ''' Same join update, with JualDetailTemp_QG as the source.
    ''' </summary>
    Sub JualDetailTemp_QG()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "UPDATE JualDetailTemp SET " &
                           " JualDetailTemp.Harga = JualDetailTemp_QG.Harga," &
                           "JualDetailTemp.SubTotal=JualDetailTemp_QG.SubTotal " &
                           "FROM JualDetailTemp_QG " &
                           "join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QG.NoFak " &
                           "AND JualDetailTemp.Idx = JualDetailTemp_QG.Idx WHERE JualDetailTemp_QG.NoFak = @NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub
    ''' <summary>
    ''' Same join update, with JualDetailTemp_Q as the source.
    ''' </summary>
    Sub JualDetailTemp_Q()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "UPDATE JualDetailTemp SET " &
                           " JualDetailTemp.Harga = JualDetailTemp_Q.Harga," &
                           "JualDetailTemp.SubTotal=JualDetailTemp_Q.SubTotal " &
                           "FROM JualDetailTemp_Q " &
                           "join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_Q.NoFak " &
                           "AND JualDetailTemp.Idx = JualDetailTemp_Q.Idx WHERE JualDetailTemp_Q.NoFak = @NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With
    End Sub
    ''' <summary>
    ''' Offers to save the entered price back as a per-unit price, in the column or table chosen by
    ''' StatusHarga.
    ''' </summary>
    Sub Update_Harga()
        If txtHarga.Text = "" Then
            Exit Sub
        Else
            ' The price is divided by the selected unit's value. For example, 12000 with a
            ' SelectedValue of 12 gives 1000.
            HargaBaru = txtHarga.Text / cboSatuan.SelectedValue
            ' An unchanged price returns without asking the user.
            If HargaLama = HargaBaru Then Exit Sub
            Msg = MsgBox("Update Data Harga?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = MsgBoxResult.Yes Then
                Dim cmdUpdate As New SqlClient.SqlCommand
                With cmdUpdate
                    .Parameters.AddWithValue("@Harga", HargaBaru)
                    .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                    ' Standard, Grosir, Grosir Special and Grosir DO write to different Barang
                    ' columns. For any other StatusHarga, no CommandText is set before the execute
                    ' call.
                    If StatusHarga = "Standard" Then
                        .CommandText = "UPDATE Barang SET Harga=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir" Then
                        .CommandText = "UPDATE Barang SET Harga_G=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir Special" Then
                        .CommandText = "UPDATE Barang SET Harga_GS=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir DO" Then
                        .CommandText = "UPDATE Barang SET Harga_DO=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "CSP" Then
                        ' CSP prices are stored per customer, so this branch adds the customer
                        ' code as an extra key.
                        .Parameters.AddWithValue("@Customer", txtKode_C.Text)
                        .CommandText = "UPDATE CSP SET Harga=@Harga WHERE KodeBrg=@Kode And Customer=@Customer"
                    End If

                    Try
                        SQL_Safe.ExecuteNonQuerySafe(cmdUpdate, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    Catch ex As Exception
                        HandleError(ex, "N/A (Handled by Global)", "", True)
                    End Try
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the selected grid row to History. If Kirim_Pembatalan is set, it also builds a text
    ''' notice for that row.
    ''' </summary>
    Sub INS_ONE_History()
        If Not DGX.RowCount > 0 Then Exit Sub
        Dim Total As Double = 0
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            ' The last column is the invoice number, Idx, date and time joined as one string.
            .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Idx", DGX.Item("Idx", DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@TglFak", lblDate.Text)
            ' The time is taken from the clock at the moment of the call, not from the grid row.
            .Parameters.AddWithValue("@Jam", FormatDateTime(Now(), DateFormat.LongTime))
            .Parameters.AddWithValue("@Customer", txtNama_C.Text)
            .Parameters.AddWithValue("@KodeBrg", DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@NamaBrg", DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(DGX.Item("Discount", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(DGX.Item("Qty", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)

            Try
                ' Uploader_INS runs only if this insert returns without throwing.
                SQL_Safe.ExecuteNonQuerySafe(cmd, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                'UPLOAD TO ANOTHER SERVER IF ENABLED 
                Uploader_INS("History", "NoFak", txtNoFak.Text, "Insert", "", "")
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

            If My.Settings.Kirim_Pembatalan Then
                ' Any failure while building or sending the notice is swallowed, so the History
                ' insert above stands either way.
                Try
                    Dim Tulisan, NamaBrg As String

                    NamaBrg = DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value

                    ' Item names longer than 23 characters are cut. For example, a 30-character
                    ' name loses its last 7 characters.
                    If Len(NamaBrg) > 23 Then
                        NamaBrg = NamaBrg.Remove(23, Len(NamaBrg) - 23)
                    End If

                    Tulisan = ("" &
                                        vbNewLine & "PEMBATALAN TRANSAKSI" &
                                        vbNewLine & "Tanggal : " & lblDate.Text & " " & FormatDateTime(Now(), DateFormat.LongTime) & " " & vbNewLine &
                                        "No Trx  : " & txtNoFak.Text & vbNewLine &
                                        "Barang  : " & NamaBrg & vbNewLine &
                                        "Harga   : " & Format(DGX.Item("Harga", DGX.CurrentRow.Index).Value, "###,##0") & vbNewLine &
                                        "Qty     : " & Format(DGX.Item("Qty", DGX.CurrentRow.Index).Value, "###,##0") & vbNewLine &
                                        "Kasir   : " & lblUserID.Text & vbNewLine)

                    Total += DGX.Item("Harga", DGX.CurrentRow.Index).Value * DGX.Item("Qty", DGX.CurrentRow.Index).Value

                    ' The notice goes to every row in dtTelegram_Registered, with column 0 as the
                    ' recipient.
                    If My.Settings.Telegram_Report And My.Settings.Kirim_Pembatalan Then
                        'Send Telegram
                        For Each Baris In dtTelegram_Registered.Rows
                            SEND_Telegram(Baris(0), Tulisan, "Default", "", "")
                        Next
                    End If
                Catch ex As Exception
                End Try
            End If
        End With
    End Sub
End Class
