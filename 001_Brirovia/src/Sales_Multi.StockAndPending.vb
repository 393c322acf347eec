' Handles what happens when a sale is cancelled or parked. It copies the invoice's JualDetailTemp
' lines into History and sends a cancellation notice over XMPP and Telegram. It also builds the
' request text for Verification, adds cancelled quantities back to Stock_Table, and moves a sale
' between JualDetailTemp and the PendingHead and PendingDetail tables. Most methods are keyed on
' txtNoFak.Text and open their commands through CONN.Open. The stock methods share the Kode_Stock,
' Stock and Stock_New fields, and each one sets Stock_New before handing it to Update_Stock.
Imports System.Data.SqlClient
Imports agsXMPP
Imports Newtonsoft.Json
Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    Dim Bayar As Double
    Dim Sisa As Double
#Region "History Transaction"
    ''' <summary>
    ''' Builds one History row per JualDetailTemp line of the current invoice, stamped with the
    ''' label date, the current time, the customer name and the user. At the same time it builds a
    ''' cancellation message, adding each item and adding Harga times Qty into Subtotal.
    ''' </summary>
    Public Sub INS_MANY_History()
        ' An empty grid exits before anything is read, so no History rows are written and no
        ' message is sent.
        If DGX.RowCount <= 0 Then Exit Sub

        Dim dtCheckCatat As New DataTable
        Dim Cmd As New SqlCommand
        Dim Subtotal As Double = 0
        Dim JidReceiver As String = Global.Brirovia.My.Settings.JID_Reciever2
        Dim Encrypt As Boolean = False
        Dim PesanXMPP As String = vbCrLf & "PEMBATALAN TRANSAKSI" & vbCrLf &
                          "Tanggal : " & lblDate.Text & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & vbCrLf &
                          "No Trx  : " & txtNoFak.Text & vbCrLf
        Try
            ' The loop reads this result by column position (0 NoFak, 1 Idx, 4 KodeBrg, 5 NamaBrg,
            ' 7 Harga, 8 Discount, 9 Qty), so it depends on the column order of JualDetailTemp.
            Dim QueryCheckCatat As String = "Select * From JualDetailTemp Where NoFak=@NoFak Order By Idx"
            Using CMD1 As New SqlCommand(QueryCheckCatat, CONN.Open)
                CMD1.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                Using rd As SqlDataReader = CMD1.ExecuteReader()
                    dtCheckCatat.Clear()
                    dtCheckCatat.Load(rd)
                End Using
            End Using

            For Each r As DataRow In dtCheckCatat.Rows
                Application.DoEvents()
                With Cmd
                    .Connection = CONN.Open
                    ' The last value is a text key: NoFak, Idx, date and time joined together. For
                    ' example, NoFak "A1" and Idx 3 give "A13" followed by the date and time
                    ' strings.
                    .CommandText = "Insert INTO History Values(@NoFak,@Idx,@TglFak,@Jam,@Customer,@KodeBrg,@NamaBrg,@Harga,@Discount,@Qty,@UserID,(@NoFak + CAST(@Idx AS nVarchar(12))+ CAST(@TglFak AS nVarChar(20))+ CAST(@Jam AS nVarchar(20))))"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@NoFak", r.Item(0))
                    .Parameters.AddWithValue("@Idx", r.Item(1))
                    .Parameters.AddWithValue("@TglFak", lblDate.Text)
                    .Parameters.AddWithValue("@Jam", FormatDateTime(Now, DateFormat.LongTime))
                    .Parameters.AddWithValue("@Customer", txtNama_C.Text)
                    .Parameters.AddWithValue("@KodeBrg", r.Item(4))
                    .Parameters.AddWithValue("@NamaBrg", r.Item(5))
                    .Parameters.AddWithValue("@Harga", Convert.ToDecimal(r.Item(7)))
                    .Parameters.AddWithValue("@Discount", Convert.ToDecimal(r.Item(8)))
                    .Parameters.AddWithValue("@Qty", Convert.ToDecimal(r.Item(9)))
                    .Parameters.AddWithValue("@UserID", lblUserID.Text)
                    ' This inner Try covers only the current row. A failed insert shows a message
                    ' and the loop goes on, and that row is still added to the notice below.
                    Try
                        .ExecuteNonQuery()
                        Uploader_INS("History", "NoFak", r.Item(0), "Insert", "", "")
                    Catch ex As Exception
                        MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " + ex.Message, MsgBoxStyle.Critical)
                    End Try

                    Try
                        Dim itms As String = r.Item(5)
                        ' Item names are cut to 23 characters to keep the message columns aligned;
                        ' a 30-character name keeps only its first 23.
                        If Len(itms) > 23 Then itms = itms.Remove(23, Len(itms) - 23)
                        PesanXMPP = PesanXMPP & "Barang  : " & itms & vbCrLf &
                              "Harga   : " & Format(r.Item(7), "###,##0") & vbCrLf &
                              "Qty     : " & Format(r.Item(9), "###,##0") & vbCrLf
                        ' Discount is not part of this sum. A line with Harga 15000 and Qty 2 adds
                        ' 30000 whatever its discount.
                        Subtotal += r.Item(7) * r.Item(9)

                    Catch ex As Exception
                        MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " + ex.Message, MsgBoxStyle.Critical)
                    End Try

                End With
            Next

            PesanXMPP = PesanXMPP & "Total   : " & Format(Subtotal, "###,##0") & vbCrLf &
                        "Kasir   : " & lblUserID.Text & vbCrLf
            ' Kirim_Pembatalan must be on before either channel is tried. Each channel also has
            ' its own switch, so XMPP and Telegram can be enabled separately.
            If Global.Brirovia.My.Settings.Kirim_Pembatalan = True Then
                If Global.Brirovia.My.Settings.XMPP_Report = True Then xmpp2.Send(New agsXMPP.protocol.client.Message(New Jid(JidReceiver), agsXMPP.protocol.client.MessageType.chat, PesanXMPP))
                If Global.Brirovia.My.Settings.Telegram_Report = True Then
                    ' Sends one Telegram message per registered row, using the row's first column
                    ' as the destination.
                    For Each d As DataRow In dtTelegram_Registered.Rows
                        SEND_Telegram(d(0), PesanXMPP, "Default", "", "")
                    Next
                End If

            End If


        Catch ex As Exception
            MsgBox("Error INS_MANY_History" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try

    End Sub
#End Region

#Region "Verification"
    ''' <summary>
    ''' Puts a cancellation request for the selected grid row only into Verification.ReqText, using
    ''' the grid's NamaBrg, Harga, Qty and SubTotal cells. Any exception is swallowed, so a failure
    ''' leaves ReqText as it was.
    ''' </summary>
    Public Sub Req_One()

        If DGX.RowCount <= 0 Then Exit Sub

        Try
            Dim itms As String = DGX("NamaBrg", DGX.CurrentRow.Index).Value
            If Len(itms) > 23 Then itms = itms.Remove(23, Len(itms) - 23)

            Verification.ReqText = "PERMINTAAN PEMBATALAN" & vbCrLf & " " & lblDate.Text & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & vbCrLf & vbCrLf &
                                   " No Trx   : " & txtNoFak.Text & vbCrLf &
                                   " Barang   : " & itms & vbCrLf &
                                   " Harga    : " & Format(DGX("Harga", DGX.CurrentRow.Index).Value, "###,##0") & vbCrLf &
                                   " Qty      : " & Format(DGX("Qty", DGX.CurrentRow.Index).Value, "###,##0") & vbCrLf &
                                   " Subtotal : " & Format(DGX("SubTotal", DGX.CurrentRow.Index).Value, "###,##0") & vbCrLf &
                                   " Kasir    : " & User_Name & vbCrLf

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds a cancellation request for the whole invoice from JualDetailTemp instead of the grid.
    ''' Each line's subtotal comes from column 12, while TOTAL is copied from txtGrandTotal rather
    ''' than summed here.
    ''' </summary>
    Public Sub Req_Many()
        If DGX.RowCount <= 0 Then Exit Sub

        Dim dt As New DataTable
        Dim Query As String
        Dim PPO_req_Text As String = "PERMINTAAN PEMBATALAN" & vbCrLf & " " & lblDate.Text & " " & FormatDateTime(Now, DateFormat.LongTime) & " " & vbCrLf & vbCrLf &
                                   " No Trx   : " & txtNoFak.Text & vbCrLf
        Query = "Select * From JualDetailTemp Where NoFak=@NoFak Order By Idx"
        Try
            Using CMD1 As New SqlCommand(Query, CONN.Open)
                CMD1.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                Using rd As SqlDataReader = CMD1.ExecuteReader()
                    dt.Clear()
                    dt.Load(rd)
                End Using
            End Using
        Catch ex As Exception
            ' After a failed query the code still runs on. The loop then sees an empty table, and
            ' ReqText gets only the header, total and cashier.
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " + ex.Message, MsgBoxStyle.Critical)
        End Try
        For Each d As DataRow In dt.Rows
            Dim itms As String = d(5)
            If Len(itms) > 23 Then itms = itms.Remove(23, Len(itms) - 23)
            PPO_req_Text = PPO_req_Text & " Barang   : " & itms & vbCrLf &
                                   " Harga    : " & Format(d(7), "###,##0") & vbCrLf &
                                   " Qty      : " & Format(d(9), "###,##0") & vbCrLf &
                                   " Subtotal : " & Format(d(12), "###,##0") & vbCrLf
        Next
        PPO_req_Text = PPO_req_Text & vbCrLf & " TOTAL    : " & txtGrandTotal.Text & vbCrLf &
                                    " Kasir    : " & User_Name & vbCrLf & vbCrLf

        Verification.ReqText = PPO_req_Text
    End Sub

#End Region

#Region "Update Stock Detail"

    ''' <summary>
    ''' Adds the selected line's quantity back to stock at the location in cboLocation. For example,
    ''' a stored Stock of 10 and a grid Qty of 3 give Stock_New 13, which Update_Stock then
    ''' receives.
    ''' </summary>
    Public Sub Update_One()
        Kode_Stock = DGX("KodeBrg", DGX.CurrentRow.Index).Value

        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT Stock FROM Stock_Table WHERE Kode=@Kode AND Lokasi=@Lokasi"
            .Parameters.AddWithValue("@Kode", If(Kode_Stock, ""))
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
        End With
        ' Stock is reset first, so an item with no Stock_Table row at this location is treated as
        ' 0, and 0 plus Qty becomes the new stock.
        Stock = 0
        Try
            Reader = CMD.ExecuteReader
            ' If no stock row matches, Stock stays 0.
            While Reader.Read
                Stock = Reader.Item("Stock")
            End While
        Catch
            ' If the read fails, the method leaves quietly and Update_Stock is never called for
            ' this line.
            Exit Sub
        End Try
        CMD = Nothing
        Stock_New = Stock + DGX("Qty", DGX.CurrentRow.Index).Value
        Update_Stock()
    End Sub

    ''' <summary>
    ''' Does the same stock restore as Update_One for every JualDetailTemp line of the invoice,
    ''' taking the item code from column 4 and the quantity from column 9.
    ''' </summary>
    Public Sub Update_Many()

        Dim dt As New DataTable
        Dim CMD As New SqlCommand
        Try
            Dim Query = "Select * From JualDetailTemp Where NoFak=@NoFak Order By Idx"
            Using CMD1 As New SqlCommand(Query, CONN.Open)
                CMD1.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                Using rd As SqlDataReader = CMD1.ExecuteReader()
                    dt.Clear()
                    dt.Load(rd)
                End Using
            End Using

            For Each r As DataRow In dt.Rows
                Application.DoEvents()
                Kode_Stock = r(4)
                Dim C As New SqlCommand
                With C
                    .Connection = CONN.Open
                    .CommandText = "SELECT Stock FROM Stock_Table WHERE Kode=@Kode AND Lokasi=@Lokasi"
                    .Parameters.AddWithValue("@Kode", If(Kode_Stock, ""))
                    .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
                End With
                Stock = 0
                Try
                    Reader = C.ExecuteReader
                    While Reader.Read
                        Stock = Reader.Item("Stock")
                    End While
                Catch
                    ' A failed stock read ends the whole method, so lines after it get no stock
                    ' adjustment and no message is shown.
                    Exit Sub
                End Try
                C = Nothing
                Stock_New = Stock + r(9)
                Update_Stock()

            Next
        Catch ex As Exception
            MsgBox("Error Update_Many" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Sets stock after a line's quantity was edited. The location comes from My.Settings.Location,
    ''' not cboLocation, and Stock_Changed must already be set before the call. For example, Stock
    ''' 10, Stock_Changed 4 and new grid Qty 6 give Stock_New 8.
    ''' </summary>
    Public Sub Update_Edited()
        Kode_Stock = DGX("KodeBrg", DGX.CurrentRow.Index).Value

        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT Stock FROM Stock_Table WHERE Kode=@Kode AND Lokasi=@Lokasi"
            .Parameters.AddWithValue("@Kode", If(Kode_Stock, ""))
            .Parameters.AddWithValue("@Lokasi", If(Global.Brirovia.My.Settings.Location, ""))
        End With
        Stock = 0
        Try
            Reader = CMD.ExecuteReader
            While Reader.Read
                Stock = Reader.Item("Stock")
            End While
        Catch
            Exit Sub
        End Try
        CMD = Nothing
        Stock_New = (Stock + Stock_Changed) - DGX("Qty", DGX.CurrentRow.Index).Value
        Update_Stock()
    End Sub


#End Region

#Region "Update JualDetailTemp"

    ''' <summary>
    ''' Deletes the parked header for the current invoice. Uploader_INS is called only after the
    ''' delete succeeds, because it follows ExecuteNonQuery inside the Try.
    ''' </summary>
    Public Sub DEL_PendingHead()
        cmdJualDetail = New SqlCommand

        With cmdJualDetail
            .Connection = CONN.Open
            .CommandText = "DELETE FROM PendingHead " & _
            "WHERE NoFaktur=@NoFaktur"
            .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
            Try
                .ExecuteNonQuery()
                Uploader_INS("PendingHead", "NoFaktur", txtNoFak.Text, "Delete", "", "")
            Catch ex As Exception
                MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " + ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Removes every parked detail line for the invoice, and notifies Uploader_INS only after the
    ''' delete succeeds.
    ''' </summary>
    Public Sub DEL_PendingDetail()
        cmdJualDetail = New SqlCommand

        With cmdJualDetail
            .Connection = CONN.Open
            .CommandText = "DELETE FROM PendingDetail " & _
            "WHERE NoFak=@NoFak"
            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            Try
                .ExecuteNonQuery()
                Uploader_INS("PendingDetail", "NoFak", txtNoFak.Text, "Delete", "", "")
            Catch ex As Exception
                MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " + ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Parks the invoice header. The values are positional, so their order must match the
    ''' PendingHead columns. JTempo is set equal to the invoice date, Bayar is 0 and Lunas is "0",
    ''' so the whole grand total is recorded as Sisa.
    ''' </summary>
    Public Sub INS_PendingHead()
        Dim CMD As New SqlCommand
        With CMD
            Try
                .Connection = CONN.Open
                .CommandText = "Insert INTO PendingHead Values (@NoFaktur,@TglFaktur,@JTempo,@Customer, @Total,@Discount, @Bayar, @Sisa, @Jurnal_ID,@SalesType,@Lunas,@Sisa_Faktur,@Salesman)"
                .Parameters.Clear()
                .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
                .Parameters.AddWithValue("@TglFaktur", lblDate.Text)

                .Parameters.AddWithValue("@JTempo", lblDate.Text)
                ' A blank customer code is stored as "000" rather than an empty string.
                If txtKode_C.Text = "" Then
                    .Parameters.AddWithValue("@Customer", "000")
                Else
                    .Parameters.AddWithValue("@Customer", txtKode_C.Text)
                End If
                ' Convert.ToDecimal throws on non-numeric text. The Catch then shows the error,
                ' and no header row is written.
                .Parameters.AddWithValue("@Total", Convert.ToDecimal(txtTotal.Text))
                .Parameters.AddWithValue("@Discount", Convert.ToDecimal(txtTotalDisc.Text))
                .Parameters.AddWithValue("@Bayar", Convert.ToDecimal(0))
                .Parameters.AddWithValue("@Sisa", Convert.ToDecimal(txtGrandTotal.Text))
                .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
                .Parameters.AddWithValue("@SalesType", "POS")
                .Parameters.AddWithValue("@Lunas", "0")
                .Parameters.AddWithValue("@Sisa_Faktur", Convert.ToDecimal(txtTotal.Text))
                .Parameters.AddWithValue("@Salesman", cboSalesman.Text)
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " + ex.Message, MsgBoxStyle.Critical)
            End Try

        End With
    End Sub

    Public Sub INS_PendingDetail()
        Dim CMD As New SqlCommand
        With CMD
            Try
                .Connection = CONN.Open
                ' Copies all temp lines for the invoice in one server-side INSERT...SELECT, so
                ' JualDetailTemp must still hold them when this runs. Clearing it first would park
                ' an empty sale.
                .CommandText = "INSERT INTO PendingDetail(NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Satuan2,Konversi) SELECT NoFak,Idx,TglFak,Jenis,KodeBrg,HPP,Harga,Discount,Qty,SubHPP,SubTotal,SubDiscount,UserID,Lokasi,BKP,Satuan2,Konversi FROM JualDetailTemp WHERE NoFak=@NoFak"
                .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
                .ExecuteNonQuery()
                Uploader_INS("PendingDetail", "NoFak", txtNoFak.Text, "Insert", "", "")
            Catch ex As Exception
                MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " + ex.Message, MsgBoxStyle.Critical)
            End Try

        End With
    End Sub

    Public Sub INS_HEAD_OnPending()
        Dim CMD As New SqlCommand

        With CMD
            Try
                .Connection = CONN.Open
                ' Only NoFaktur is supplied, so every other JualHead column takes its default or
                ' NULL. Uploader_INS is not called for this insert.
                .CommandText = "INSERT INTO JualHead (NoFaktur) VALUES(@NoFaktur)"
                .Parameters.AddWithValue("@NoFaktur", txtNoFak.Text)
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " + ex.Message, MsgBoxStyle.Critical)
            End Try

        End With
    End Sub

#End Region

    ''' <summary>
    ''' Starts a new sale by calling DEL_JualDetailTemp, INS_DGX, CLEAR_ALL_TEXT and FIRST_LOAD in
    ''' that order.
    ''' </summary>
    Public Sub BARU()
        DEL_JualDetailTemp()
        INS_DGX()
        CLEAR_ALL_TEXT()
        FIRST_LOAD()
    End Sub

    Private Sub SHOW_PPOB()
        ' Shrinks grpSales by grpMoPul's width plus 10 and moves it right by the same amount,
        ' which opens space on the left. For example, a 1000-wide grpSales with a 300-wide
        ' grpMoPul becomes 690 wide at x 310.
        grpSales.Size = New Size(grpSales.Width - grpMoPul.Width - 10, grpSales.Height)
        grpSales.Location = New Point(grpMoPul.Width + 10, grpSales.Location.Y)
        txtNama_C.Width = GrpMember.Width - 600
        grpMoPul.Visible = True
        grpMoPul.BringToFront()
        Mopul_Load()
    End Sub

    ''' <summary>
    ''' Fills cboSatuan with the unit choices for txtKodeBarang. The first row is txtSatuan with
    ''' value 1, followed by each multi-price tier for the item in ascending Qty_Min order, where
    ''' the value is the tier's Qty_Min.
    ''' </summary>
    Public Sub FillCboSatuan()
        dtMultiHarga.Rows.Clear()
        Try
            ' The columns already exist on later calls, and Add then throws. The empty Catch
            ' ignores that, so only the rows are rebuilt.
            dtMultiHarga.Columns.Add("Text", GetType(String))
            dtMultiHarga.Columns.Add("Value", GetType(Double))
        Catch ex As Exception

        End Try
        Dim rIns As DataRow
        dtMultiHarga.Rows.Add(txtSatuan.Text, 1)

        Dim sqlFilter As String
        ' Single quotes in the code are doubled so the DataView row filter parses and matches the
        ' literal code.
        sqlFilter = "Kode='" & txtKodeBarang.Text.Replace("'", "''") & "'"
        dvFMultiHarga = New DataView(dtFMultiHarga, sqlFilter, "Qty_Min Asc", DataViewRowState.CurrentRows)
        Dim dt As New DataTable
        dt = dvFMultiHarga.ToTable

        For Each rIns In dt.Rows
            dtMultiHarga.Rows.Add(rIns("Keterangan"), rIns("Qty_Min"))
        Next
        With cboSatuan
            .DisplayMember = "Text"
            .ValueMember = "Value"
            .DataSource = dtMultiHarga
        End With

    End Sub
End Class
