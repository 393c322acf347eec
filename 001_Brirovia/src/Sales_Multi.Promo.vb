' Keeps the pending invoice lines in JualDetailTemp in step with free-item promos, price tables
' and item cancellations for the invoice in txtNoFak, using a SqlCommand per operation on the
' connection returned by CONN.Open. CEK_TEMP_PROMO runs when an item is entered: if an identical
' line already exists it rescales the promo's free lines and refreshes the grid, otherwise it
' falls back to Qty_Entered. CEK_Deleted_Promo and INS_ONE_History act on the grid's current row,
' removing a head item's promo lines and logging a cancellation. The JualDetailTemp_Q* methods
' overwrite line prices from companion tables joined on NoFak and Idx.
Imports System.Security.Cryptography.RSACryptoServiceProvider
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Decides between merging into a promo and a plain quantity entry by looking for a
    ''' JualDetailTemp line with the same invoice, item, location, price and combined discount Disc
    ''' + Disc2.
    ''' </summary>
    Sub CEK_TEMP_PROMO()
        Dim cmdTemp As New SqlCommand
        With cmdTemp
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            ' This conversion runs before the Try, so a non-numeric price raises to the caller
            ' instead of reaching Qty_Entered.
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(txtHarga.Text))
            .Parameters.AddWithValue("@Discount", CDec(Disc + Disc2))
            .CommandText = "SELECT * FROM JualDetailTemp WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Lokasi=@Lokasi AND Harga=@Harga AND Discount=@Discount"
        End With
        Try
            Reader = cmdTemp.ExecuteReader
            ' A match means the item is already on the invoice, so only its Promo_X_Free lines are
            ' recalculated here; no new line is written.
            If Reader.Read = True Then
                Dim dt As DataTable, cmd As SqlCommand, dr As SqlDataReader
                dt = New DataTable
                cmd = New SqlCommand("SELECT * FROM Promo_X_Free WHERE KP=@KP AND Kode=@Kode", CONN.Open)
                ' A Nothing KP is sent as an empty string, so the promo lookup still runs.
                cmd.Parameters.AddWithValue("@KP", If(KP, ""))
                cmd.Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                Try
                    dr = cmd.ExecuteReader
                    Try
                        dt.Clear()
                        dt.Load(dr)
                    Finally
                        If (Not (dr Is Nothing)) Then
                            DirectCast(dr, IDisposable).Dispose()
                        End If
                    End Try
                Finally
                    If (Not (cmd Is Nothing)) Then
                        DirectCast(cmd, IDisposable).Dispose()
                    End If
                End Try

                ' With no promo rows for this KP and item, nothing is updated, but the grid
                ' refresh below still runs.
                If dt.Rows.Count > 0 Then
                    Dim cmdUpdate As New SqlCommand, Qty As Double
                    With cmdUpdate
                        .Connection = CONN.Open
                        For Each dRow As DataRow In dt.Rows
                            Try
                                With cmdUpdate
                                    ' Each free line gets whole multiples of QP times the promo's
                                    ' Qty; for example Me.Qty 7, QP 3 and promo Qty 1 give
                                    ' Floor(2.33) = 2, so 2 free units.
                                    Qty = CDbl(Math.Floor(Me.Qty / QP / 1 * 1)) * dRow.Item("Qty")
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                                    .Parameters.AddWithValue("@KodeBrg", dRow.Item("Kode"))
                                    .Parameters.AddWithValue("@Harga", dRow.Item("Harga"))
                                    .Parameters.AddWithValue("@Qty", Qty)
                                    ' SubHPP, SubTotal and SubDiscount are recomputed from the new
                                    ' Qty, so the line totals match the changed quantity; a
                                    ' failure on one promo row is swallowed and the loop moves to
                                    ' the next.
                                    .CommandText = "Update JualDetailTemp SET Qty=@Qty, SubHPP=HPP*@Qty, SubTotal=@Harga*@Qty,SubDiscount=Discount*@Qty WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Harga=@Harga"
                                    .ExecuteNonQuery()
                                End With
                            Catch ex As Exception
                            End Try
                        Next
                    End With
                End If

                ' The refresh order is fixed: reload the grid, run the totals, run the optional
                ' sums gated by settings, then format the grid and clear the entry fields.
                INS_DGX()
                SUM_DB()
                If My.Settings.Usaha_Jasa = True Then SUM_BRG() : SUM_JASA()
                SUM_NonBKP()
                If My.Settings.Point_Enabled = True Then SUM_Non_Pointed()
                FORMAT_DGX()
                CLEAR_TEXT()
            Else
                Qty_Entered()
            End If
        Catch ex As Exception
            ' Any error while checking or updating also ends in Qty_Entered, even after some promo
            ' lines were already changed.
            Qty_Entered()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the free lines tied to the current grid row's item, found through
    ''' Promo_X_Free.Kode_Head, from this invoice.
    ''' </summary>
    Sub CEK_Deleted_Promo()
        Try
            Dim dt As New DataTable, sQuery As String, cmd As SqlCommand, dr As SqlDataReader, dRow As DataRow
            sQuery = "SELECT * FROM Promo_X_Free WHERE Kode_Head=@Kode_Head"
            cmd = New SqlCommand(sQuery, CONN.Open)
            ' With no current row, reading CurrentRow.Index throws, and the outer Catch reports it
            ' with the method name.
            cmd.Parameters.AddWithValue("@Kode_Head", If(DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value, ""))
            Try
                dr = cmd.ExecuteReader
                Try
                    dt.Clear()
                    dt.Load(dr)
                Finally
                    If (Not (dr Is Nothing)) Then
                        DirectCast(dr, IDisposable).Dispose()
                    End If
                End Try
            Finally
                If (Not (cmd Is Nothing)) Then
                    DirectCast(cmd, IDisposable).Dispose()
                End If
            End Try
            If dt.Rows.Count > 0 Then
                cmdJualDetailTemp = New SqlCommand
                With cmdJualDetailTemp
                    .Connection = CONN.Open
                    For Each dRow In dt.Rows
                        With cmdJualDetailTemp
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@NoFak", Me.txtNoFak.Text)
                            .Parameters.AddWithValue("@KodeBrg", dRow.Item("Kode"))
                            .Parameters.AddWithValue("@Harga", dRow.Item("Harga"))
                            ' Lines are matched by invoice, item code and the promo's Harga, so a
                            ' line of the same item at another price stays.
                            .CommandText = "DELETE FROM JualDetailTemp WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Harga=@Harga"
                            .ExecuteNonQuery()
                        End With
                    Next
                End With
                ' The grid is reloaded only when promo rows were found; otherwise it is left as
                ' is.
                INS_DGX()
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every CardDetail row whose NoFaktur equals the NoFak in the grid's current row.
    ''' </summary>
    Sub DELETE_CARD()
        Dim cmdCardDetail As New SqlCommand
        With cmdCardDetail
            .Connection = CONN.Open
            ' The grid value is read outside the Try, so a missing current row raises to the
            ' caller rather than showing the message box.
            .Parameters.AddWithValue("@NoFaktur", DGX.Item("NoFak", DGX.CurrentRow.Index).Value)
            .CommandText = "DELETE FROM CardDetail WHERE NoFaktur=@NoFaktur"
        End With
        Try
            cmdCardDetail.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, vbCritical)
        End Try
    End Sub
    ''' <summary>
    ''' Copies Harga and SubTotal onto matching lines from JualDetailTemp_QI; the other
    ''' JualDetailTemp_Q* methods differ only in the source table and, like this one, let database
    ''' errors raise to the caller.
    ''' </summary>
    Sub JualDetailTemp_QI()
        Dim cmdTemp As New SqlCommand
        With cmdTemp
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", Me.txtNoFak.Text)
            ' Rows are joined on NoFak and Idx, so only lines whose Idx exists in the source table
            ' for this invoice change; Qty and the other line totals are not touched.
            .CommandText = "UPDATE JualDetailTemp SET  JualDetailTemp.Harga = JualDetailTemp_QI.Harga,JualDetailTemp.SubTotal=JualDetailTemp_QI.SubTotal FROM JualDetailTemp_QI join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QI.NoFak AND JualDetailTemp.Idx = JualDetailTemp_QI.Idx WHERE JualDetailTemp_QI.NoFak = @NoFak"
            .ExecuteNonQuery()
        End With
    End Sub
    Sub JualDetailTemp_QGS()
        Dim cmdTemp As New SqlCommand
        With cmdTemp
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", Me.txtNoFak.Text)
            .CommandText = "UPDATE JualDetailTemp SET  JualDetailTemp.Harga = JualDetailTemp_QGS.Harga,JualDetailTemp.SubTotal=JualDetailTemp_QGS.SubTotal FROM JualDetailTemp_QGS join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QGS.NoFak AND JualDetailTemp.Idx = JualDetailTemp_QGS.Idx WHERE JualDetailTemp_QGS.NoFak = @NoFak"
            .ExecuteNonQuery()
        End With
    End Sub
    Sub JualDetailTemp_QDO()
        Dim cmdTemp As New SqlCommand
        With cmdTemp
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", Me.txtNoFak.Text)
            .CommandText = "UPDATE JualDetailTemp SET  JualDetailTemp.Harga = JualDetailTemp_QDO.Harga,JualDetailTemp.SubTotal=JualDetailTemp_QDO.SubTotal FROM JualDetailTemp_QDO join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QDO.NoFak AND JualDetailTemp.Idx = JualDetailTemp_QDO.Idx WHERE JualDetailTemp_QDO.NoFak = @NoFak"
            .ExecuteNonQuery()
        End With
    End Sub

    Sub JualDetailTemp_QG()
        Dim cmdTemp As New SqlCommand
        With cmdTemp
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", Me.txtNoFak.Text)
            .CommandText = "UPDATE JualDetailTemp SET  JualDetailTemp.Harga = JualDetailTemp_QG.Harga,JualDetailTemp.SubTotal=JualDetailTemp_QG.SubTotal FROM JualDetailTemp_QG join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_QG.NoFak AND JualDetailTemp.Idx = JualDetailTemp_QG.Idx WHERE JualDetailTemp_QG.NoFak = @NoFak"
            .ExecuteNonQuery()
        End With
    End Sub

    Sub JualDetailTemp_Q()
        Dim cmdTemp As New SqlCommand
        With cmdTemp
            .Connection = CONN.Open
            .Parameters.AddWithValue("@NoFak", Me.txtNoFak.Text)
            .CommandText = "UPDATE JualDetailTemp SET  JualDetailTemp.Harga = JualDetailTemp_Q.Harga,JualDetailTemp.SubTotal=JualDetailTemp_Q.SubTotal FROM JualDetailTemp_Q join JualDetailTemp on JualDetailTemp.NoFak = JualDetailTemp_Q.NoFak AND JualDetailTemp.Idx = JualDetailTemp_Q.Idx WHERE JualDetailTemp_Q.NoFak = @NoFak"
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Writes the edited price back to the price source selected by StatusHarga, after the user
    ''' confirms.
    ''' </summary>
    Sub Update_Harga()
        If Me.txtHarga.Text = "" Then Exit Sub
        HargaBaru = Me.txtHarga.Text
        ' HargaLama is the price recorded before editing; an unchanged price skips the prompt and
        ' the write.
        If HargaLama <> HargaBaru Then
            Msg = MsgBox("Update Data Harga?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If Msg = vbYes Then
                Dim cmdUpdate As New SqlCommand
                With cmdUpdate
                    .Connection = CONN.Open
                    ' A StatusHarga outside these five values leaves CommandText empty, so
                    ' ExecuteNonQuery fails and the Catch shows the error.
                    If StatusHarga = "Standard" Then
                        .CommandText = "UPDATE Barang SET Harga=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir" Then
                        .CommandText = "UPDATE Barang SET Harga_G=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir Special" Then
                        .CommandText = "UPDATE Barang SET Harga_GS=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "Grosir DO" Then
                        .CommandText = "UPDATE Barang SET Harga_DO=@Harga WHERE Kode=@Kode"
                    ElseIf StatusHarga = "CSP" Then
                        .CommandText = "UPDATE CSP SET Harga=@Harga WHERE KodeBrg=@Kode And Customer=@Customer"
                    End If
                    .Parameters.AddWithValue("@Harga", HargaBaru)
                    .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
                    ' @Customer is always added but only the CSP statement uses it, because
                    ' customer-specific prices are keyed by item and customer.
                    .Parameters.AddWithValue("@Customer", txtKode_C.Text)
                    Try
                        .ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, vbCritical)
                    End Try
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Records the grid's current row in History and, when Kirim_Pembatalan is set, sends a text
    ''' report of it to the configured channels.
    ''' </summary>
    Sub INS_ONE_History()
        If Me.DGX.RowCount <= 0 Then Exit Sub
        Dim SubTotal As Double = 0, cmdHistory As New SqlCommand
        With cmdHistory
            .Connection = CONN.Open
            ' The last column is built in SQL by joining NoFak, Idx, TglFak and Jam as text, e.g.
            ' NoFak A1, Idx 3, TglFak and Jam values appended in that order.
            .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
            .Parameters.Clear()
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Idx", DGX.Item("Idx", DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@TglFak", lblDate.Text)
            .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
            .Parameters.AddWithValue("@Customer", txtNama_C.Text)
            .Parameters.AddWithValue("@KodeBrg", DGX.Item("KodeBrg", DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@NamaBrg", DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value)
            .Parameters.AddWithValue("@Harga", Convert.ToDecimal(DGX.Item("Harga", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Discount", Convert.ToDecimal(DGX.Item("Discount", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@Qty", Convert.ToDecimal(DGX.Item("Qty", DGX.CurrentRow.Index).Value))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            Try
                .ExecuteNonQuery()
                ' Uploader_INS runs only after the insert succeeds, since a failed insert jumps
                ' straight to the Catch.
                Uploader_INS("History", "NoFak", txtNoFak.Text, "Insert", "", "")
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, vbCritical)
            End Try
            ' Report errors are swallowed, so a failed send never undoes or blocks the History
            ' insert already done.
            If My.Settings.Kirim_Pembatalan = True Then
                Try
                    Dim Reciever As String = My.Settings.JID_Reciever2, PoP As Boolean = False
                    Dim NamaBrg As String = DGX.Item("NamaBrg", DGX.CurrentRow.Index).Value
                    ' Names longer than 23 characters are cut to their first 23, e.g. a
                    ' 30-character name loses its last 7.
                    If Len(NamaBrg) > 23 Then
                        NamaBrg = NamaBrg.Remove(23, Len(NamaBrg) - 23)
                    End If
                    ' Harga and Qty use the pattern ###,##0, so 15000 shows as 15,000 where the
                    ' culture groups with commas, and fractions are rounded away.
                    Dim ReportTrx As String = _
                "" & vbCrLf & "PEMBATALAN TRANSAKSI" & vbCrLf & "Tanggal : " & Me.lblDate.Text & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & vbCrLf & _
                "No Trx  : " & txtNoFak.Text & vbCrLf & _
                "Barang  : " & NamaBrg & vbCrLf & _
                "Harga   : " & Format(DGX.Item("Harga", DGX.CurrentRow.Index).Value, "###,##0") & vbCrLf & _
                "Qty     : " & Format(DGX.Item("Qty", DGX.CurrentRow.Index).Value, "###,##0") & vbCrLf & _
                "Kasir   : " & lblUserID.Text & vbCrLf
                    SubTotal += DGX.Item("Harga", DGX.CurrentRow.Index).Value * DGX.Item("Qty", DGX.CurrentRow.Index).Value
                    If My.Settings.XMPP_Report = True And My.Settings.Kirim_Pembatalan = True Then
                        ' The report goes to the single receiver in JID_Reciever2 as a chat
                        ' message over xmpp2.
                        xmpp2.Send(New agsXMPP.protocol.client.Message(New agsXMPP.Jid(Reciever), agsXMPP.protocol.client.MessageType.chat, ReportTrx))
                    End If

                    If My.Settings.Telegram_Report = True And My.Settings.Kirim_Pembatalan = True Then
                        ' Each row of dtTelegram_Registered receives the same report, addressed by
                        ' its first column.
                        For Each Cust In dtTelegram_Registered.Rows
                            SEND_Telegram(Cust(0), _
                            ReportTrx, "Default", "", "")
                        Next
                    End If

                Catch ex As Exception
                End Try
            End If
        End With
    End Sub
End Class
