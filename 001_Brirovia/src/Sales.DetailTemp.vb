' Looks up point and extended data for the customer code in txtKode_C, and builds, stores, reloads
' and totals the JualDetailTemp rows of the NoFak in txtNoFak. An item's values come from the
' entry controls through HITUNG_Discount and HITUNG_Discount2, which fill the form-level Disc,
' Disc2, Harga2, Subtotal, SubHPP and SubDiscount fields. INSERT_DETAIL_TEMP writes those values
' to the database, UPDATE_DETAIL_TEMP adds them to the OldQty and Old* amounts of a matched row,
' and INSERT_DETAIL_TEMP_OnProgress builds the same row in memory only. INS_DGX reloads the rows
' into DGX for FORMAT_DGX to shape, and SUM_DB recomputes the totals. The methods share
' class-level state such as Reader, dtJualDetailTemp and cmdJualDetailTemp, and HITUNG_Discount2
' reads SubDiscount1 and Harga2 left by HITUNG_Discount, so that order matters.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.ComponentModel

Imports Newtonsoft.Json
Imports MessagingToolkit.QRCode.Codec

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports tik4net
Imports tik4net.Objects
Imports tik4net.Objects.Interface

Imports EpsonStatusAPI


'=========== MIKROTIK ===========
Imports tik4net.Objects.Interface.Wireless


Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Reads the Point row for txtKode_C through the shared Reader. A match sets Pointed_Member and
    ''' Point_Conversion_Individual. No match resets them to False and 0, so a code without a Point
    ''' row does not keep the previous customer's values.
    ''' </summary>
    Public Sub CEK_Point()

        Me.Cursor = Cursors.WaitCursor

        Dim cmdCekPoint As New SqlCommand
        With cmdCekPoint
            .CommandText = "SELECT * From Point WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode_C.Text)
            Reader = SQL_Safe.ExecuteReaderSafe(cmdCekPoint)

            If Reader.Read Then
                Pointed_Member = True
                ' ###,##0 groups thousands and rounds away decimals, so 12345.6 shows as 12,346
                ' under a culture that groups with commas.
                txtPoint.Text = Format(Reader("Point"), "###,##0")
                Point_Conversion_Individual = Reader("Conversion")
            Else
                Pointed_Member = False
                txtPoint.Text = 0
                Point_Conversion_Individual = 0
            End If
        End With

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sets DP_Medium.KTP_C from the KTP column of the Customer_Extended row for txtKode_C, or to
    ''' "-" when there is no such row.
    ''' </summary>
    Public Sub CEK_Extended()

        Dim cmdCekExtended As New SqlCommand
        With cmdCekExtended
            'Cek Extended
            .CommandText = "SELECT * From Customer_Extended WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKode_C.Text)
            Reader = SQL_Safe.ExecuteReaderSafe(cmdCekExtended)

            If Reader.Read Then
                DP_Medium.KTP_C = Reader("KTP")
            Else
                DP_Medium.KTP_C = "-"
            End If

        End With

    End Sub

    ''' <summary>
    ''' Computes the next Idx for the current NoFak as MAX(Idx) + 1 and keeps it as text in strIDx.
    ''' A NoFak with no rows starts at 1, and rows numbered 1, 2 and 5 give 6, because gaps are not
    ''' reused.
    ''' </summary>
    Public Sub GET_IDx()
        Dim maxIDx As Integer
        Dim cmdIDx As New SqlCommand("SELECT MAX([Idx]) AS MaxIDx FROM JualDetailTemp WHERE NoFak=@NoFak", CONN.Open)
        cmdIDx.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
        Dim data As Object = cmdIDx.ExecuteScalar()
        ' MAX over no rows returns NULL, which arrives as DBNull.Value, and ExecuteScalar gives
        ' Nothing when there is no result at all; both mean this is the first line.
        If data Is Nothing Or data Is DBNull.Value Then
            maxIDx = 1
        Else
            strIDx = data.ToString()
            maxIDx = Convert.ToInt32(data) + 1
        End If
        ' This final assignment decides the value that INSERT_DETAIL_TEMP passes as @Idx, whatever
        ' the branch above stored.
        strIDx = maxIDx.ToString()
    End Sub

    ''' <summary>
    ''' Replaces dtJualDetailTemp with a fresh table holding only the current entry, using the same
    ''' Konversi scaling as INSERT_DETAIL_TEMP but without writing to the database. Unlike the
    ''' database insert, it also fills Harga2, Qty2, Promo_X and QP.
    ''' </summary>
    Public Sub INSERT_DETAIL_TEMP_OnProgress()

        ' Qty takes the typed quantity only when Source_CEK_Barang is "Standard"; in every other
        ' case Qty is left as it was.
        If Source_CEK_Barang = "Standard" Then
            Qty = txtQty.Text
        End If

        dtJualDetailTemp = New DataTable

        With dtJualDetailTemp
            With .Columns
                'Tabel JualDetailTemp
                .Add("NoFak", GetType(System.String))
                .Add("Idx", GetType(System.Int32))
                .Add("TglFak", GetType(System.DateTime))
                .Add("Jenis", GetType(System.Int32))
                .Add("KodeBrg", GetType(System.String))
                .Add("NamaBrg", GetType(System.String))
                .Add("HPP", GetType(System.Decimal))
                .Add("Harga", GetType(System.Decimal))
                .Add("Harga2", GetType(System.Decimal))
                .Add("Discount", GetType(System.Decimal))
                .Add("Discount2", GetType(System.Decimal))
                .Add("Qty", GetType(System.Decimal))
                .Add("Qty2", GetType(System.Decimal))
                .Add("Satuan", GetType(System.String))
                .Add("Satuan2", GetType(System.String))
                .Add("SubHPP", GetType(System.Decimal))
                .Add("Subtotal", GetType(System.Decimal))
                .Add("SubDiscount", GetType(System.Decimal))
                .Add("UserID", GetType(System.String))
                .Add("Lokasi", GetType(System.String))
                .Add("BKP", GetType(System.Boolean))
                .Add("Point_Enabled", GetType(System.Boolean))
                .Add("Promo_X", GetType(System.String))
                .Add("QP", GetType(System.Decimal))
                .Add("Konversi", GetType(System.Decimal))
            End With
            ' Idx is never assigned on the row, so AutoIncrement fills it. With the default seed 0
            ' and step 1, the single row gets 0 rather than the MAX + 1 value from GET_IDx.
            .Columns("Idx").AutoIncrement = True
        End With

        Dim row As DataRow = dtJualDetailTemp.NewRow()
        row("NoFak") = If(txtNoFak IsNot Nothing, txtNoFak.Text, "")
        ' TglFak joins the lblDate and lblTime texts with a space, and the DateTime column
        ' converts that text when it is assigned.
        row("TglFak") = If(lblDate IsNot Nothing AndAlso lblTime IsNot Nothing, lblDate.Text & " " & lblTime.Text, "")
        row("Jenis") = Jenis
        row("KodeBrg") = If(txtKodeBarang IsNot Nothing, txtKodeBarang.Text, "")
        row("NamaBrg") = If(txtNamaBarang IsNot Nothing, txtNamaBarang.Text, "")
        ' Typed prices are per selected unit and are divided by Konversi to get a per-base-unit
        ' value. With Konversi 12 and txtHarga 12,000, Harga becomes 1,000 while Harga2 keeps
        ' 12,000.
        row("HPP") = SafeDecimal(txtHPP.Text) / SafeDecimal(Konversi)
        row("Harga") = SafeDecimal(txtHarga.Text) / SafeDecimal(Konversi)
        row("Harga2") = SafeDecimal(txtHarga.Text)
        ' Discount is the sum of the two per-base-unit discounts produced by HITUNG_Discount and
        ' HITUNG_Discount2.
        row("Discount") = SafeDecimal(Disc + Disc2)
        ' Quantity is scaled the other way: 2 of a unit with Konversi 12 stores Qty 24 in base
        ' units and Qty2 2.
        row("Qty") = SafeDecimal(txtQty.Text) * SafeDecimal(Konversi)
        row("Qty2") = SafeDecimal(txtQty.Text)
        row("Satuan") = If(txtSatuanStandard IsNot Nothing, txtSatuanStandard.Text, "")
        ' SubHPP, Subtotal and SubDiscount are taken from the fields the HITUNG methods set and
        ' are not recomputed here.
        row("SubHPP") = SafeDecimal(SubHPP)
        row("Subtotal") = SafeDecimal(Subtotal)
        row("SubDiscount") = SafeDecimal(SubDiscount)
        row("UserID") = If(lblUserID IsNot Nothing, lblUserID.Text, "")
        row("Lokasi") = If(cboLocation IsNot Nothing, cboLocation.Text, "")
        row("BKP") = BKP
        row("Point_Enabled") = Point_Enabled
        row("Promo_X") = KP
        row("QP") = QP
        row("Satuan2") = If(cboSatuan IsNot Nothing, cboSatuan.Text, "")
        row("Konversi") = Konversi
        dtJualDetailTemp.Rows.Add(row)

        ' Qty_Multi and Satuan2 go back to 1 and Nothing so the next entry starts from these
        ' defaults.
        Qty_Multi = 1
        Satuan2 = Nothing

    End Sub

    ''' <summary>
    ''' Inserts the current entry into JualDetailTemp with the same Konversi scaling as the
    ''' in-memory variant. Qty2, Harga2, Discount2, Promo_X and QP are not written; INS_DGX derives
    ''' the first three from the stored values and Konversi when it reads the rows back.
    ''' </summary>
    Public Sub INSERT_DETAIL_TEMP()

        If Source_CEK_Barang = "Standard" Then
            Qty = txtQty.Text
        End If

        ' GET_IDx has to run first because @Idx is read from the strIDx it sets.
        GET_IDx()

        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp
            .CommandText = "Insert Into JualDetailTemp" _
                                & "(NoFak,Idx,TglFak,Jenis,KodeBrg,NamaBrg,HPP,Harga,Discount,Qty,Satuan,SubHPP,Subtotal,SubDiscount,UserID,Lokasi,BKP,Point_Enabled,Satuan2,Konversi)" _
                                & "VALUES (@NoFak,@Idx,@TglFak,@Jenis,@KodeBrg,@NamaBrg,@HPP,@Harga,@Discount,@Qty,@Satuan,@SubHPP,@Subtotal,@SubDiscount,@UserID,@Lokasi,@BKP,@Point_Enabled,@Satuan2,@Konversi)"

            .Parameters.Clear()

            .Parameters.AddWithValue("@NoFak", If(txtNoFak IsNot Nothing, txtNoFak.Text, ""))
            .Parameters.AddWithValue("@Idx", strIDx)
            .Parameters.AddWithValue("@TglFak", If(lblDate IsNot Nothing AndAlso lblTime IsNot Nothing, lblDate.Text & " " & lblTime.Text, ""))
            .Parameters.AddWithValue("@Jenis", Jenis)
            .Parameters.AddWithValue("@KodeBrg", If(txtKodeBarang IsNot Nothing, txtKodeBarang.Text, ""))
            .Parameters.AddWithValue("@NamaBrg", If(txtNamaBarang IsNot Nothing, txtNamaBarang.Text, ""))
            .Parameters.AddWithValue("@HPP", SafeDecimal(txtHPP.Text) / SafeDecimal(Konversi))
            .Parameters.AddWithValue("@Harga", SafeDecimal(txtHarga.Text) / SafeDecimal(Konversi))
            .Parameters.AddWithValue("@Discount", SafeDecimal(Disc + Disc2))
            .Parameters.AddWithValue("@Qty", SafeDecimal(txtQty.Text) * SafeDecimal(Konversi))
            .Parameters.AddWithValue("@Satuan", If(txtSatuanStandard IsNot Nothing, txtSatuanStandard.Text, ""))
            .Parameters.AddWithValue("@SubHPP", SafeDecimal(SubHPP))
            .Parameters.AddWithValue("@Subtotal", SafeDecimal(Subtotal))
            .Parameters.AddWithValue("@SubDiscount", SafeDecimal(SubDiscount))
            .Parameters.AddWithValue("@UserID", If(lblUserID IsNot Nothing, lblUserID.Text, ""))
            .Parameters.AddWithValue("@Lokasi", If(cboLocation IsNot Nothing, cboLocation.Text, ""))
            .Parameters.AddWithValue("@BKP", BKP)
            .Parameters.AddWithValue("@Point_Enabled", Point_Enabled)
            .Parameters.AddWithValue("@Satuan2", If(cboSatuan IsNot Nothing, cboSatuan.Text, ""))
            .Parameters.AddWithValue("@Konversi", Konversi)

            ' An exception from the execute call goes to HandleError instead of propagating, so
            ' execution continues and Qty_Multi and Satuan2 are reset either way.
            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End With

        Qty_Multi = 1
        Satuan2 = Nothing

    End Sub

    ''' <summary>
    ''' Rewrites the JualDetailTemp row matched on NoFak, KodeBrg, Lokasi, Harga, Discount, Satuan2
    ''' and Idx, adding the entry's quantity and amounts to OldQty, OldSubHPP, OldSubTotal and
    ''' OldSubDisc. The WHERE clause compares against the newly computed per-base-unit Harga and
    ''' Discount, so a row changes only when those equal its stored values; otherwise nothing is
    ''' updated.
    ''' </summary>
    Public Sub UPDATE_DETAIL_TEMP()

        ' Qty holds the typed quantity plus OldQty without Konversi scaling, e.g. 2 + 24 = 26.
        Qty = SafeDecimal(txtQty.Text) + OldQty

        cmdJualDetailTemp = New SqlCommand
        With cmdJualDetailTemp

            .Parameters.Clear()

            .Parameters.AddWithValue("@NoFak", txtNoFak.Text)
            .Parameters.AddWithValue("@Idx", Idx)
            .Parameters.AddWithValue("@TglFak", lblDate.Text & " " & lblTime.Text)
            .Parameters.AddWithValue("@Jenis", Jenis)
            .Parameters.AddWithValue("@KodeBrg", txtKodeBarang.Text)
            .Parameters.AddWithValue("@Nama", txtNamaBarang.Text)
            ' These conversions run outside the Try below, so an empty or non-numeric txtHPP or
            ' txtHarga raises an exception here.
            .Parameters.AddWithValue("@HPP", CDec(txtHPP.Text / Konversi))
            .Parameters.AddWithValue("@Harga", CDec(txtHarga.Text / Konversi))
            .Parameters.AddWithValue("@Discount", CDec((Disc + Disc2)))
            ' @Qty is the typed quantity in base units plus OldQty. Typing 2 with Konversi 12 and
            ' OldQty 24 gives 48.
            .Parameters.AddWithValue("@Qty", CDec((txtQty.Text * Konversi) + OldQty))
            .Parameters.AddWithValue("@Satuan", txtSatuanStandard.Text)
            ' Amounts accumulate in the same way: a Subtotal of 24,000 with an OldSubTotal of
            ' 12,000 writes 36,000.
            .Parameters.AddWithValue("@SubHPP", CDec(SubHPP) + OldSubHPP)
            .Parameters.AddWithValue("@Subtotal", CDec(Subtotal) + OldSubTotal)
            .Parameters.AddWithValue("@SubDiscount", CDec(SubDiscount + OldSubDisc))
            .Parameters.AddWithValue("@UserID", lblUserID.Text)
            .Parameters.AddWithValue("@Lokasi", cboLocation.Text)
            .Parameters.AddWithValue("@BKP", BKP)
            .Parameters.AddWithValue("@Point_Enabled", Point_Enabled)
            .Parameters.AddWithValue("@Satuan2", cboSatuan.Text)
            .Parameters.AddWithValue("@Konversi", Konversi)

            .CommandText = "UPDATE JualDetailTemp SET NoFak=@NoFak,Idx=@Idx,TglFak=@TglFak,Jenis=@Jenis,KodeBrg=@KodeBrg" _
                    & ",NamaBrg=@Nama,HPP=@HPP,Harga=@Harga" _
                    & ",Discount=@Discount,Qty=@Qty" _
                    & ",Satuan=@Satuan,SubHPP=@SubHPP" _
                    & ",Subtotal=@Subtotal,SubDiscount=@SubDiscount" _
                    & ",UserID=@UserID,Lokasi=@Lokasi" _
                    & ",BKP=@BKP,Point_Enabled=@Point_Enabled" _
                    & ",Satuan2=@Satuan2,Konversi=@Konversi" _
                    & " WHERE NoFak=@NoFak AND KodeBrg=@KodeBrg AND Lokasi=@Lokasi AND Harga=@Harga AND Discount=@Discount AND Satuan2=@Satuan2 AND Idx=@Idx"

            Try
                SQL_Safe.ExecuteNonQuerySafe(cmdJualDetailTemp, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Reloads every JualDetailTemp_Q2 row for the current NoFak, newest Idx first, into
    ''' dtJualDetailTemp through SELECT_JualDetailTemp, then binds DGX to it. Display values are
    ''' derived in SQL, so a stored Qty 24 and Harga 1,000 with Konversi 12 show as Qty2 2 and
    ''' Harga2 12,000.
    ''' </summary>
    Public Sub INS_DGX()

        ' NoFak is placed directly into the SQL text with each single quote doubled, so A'B is
        ' sent as 'A''B'.
        strSQLJualDetailTemp = "Select NoFak, Idx, TglFak, Jenis, KodeBrg, NamaBrg, HPP, Qty, Qty / Konversi AS Qty2," _
           & "Satuan, Satuan2, Harga, Harga * Konversi AS Harga2, Discount, Discount * Konversi AS Discount2, SubHPP, SubTotal, SubDiscount, UserID, " _
           & "Lokasi, BKP, Point_Enabled, Promo_X, QP, Konversi  FROM JualDetailTemp_Q2 Where NoFak='" & txtNoFak.Text.Replace("'", "''") _
           & "' Order By Idx Desc"

        SELECT_JualDetailTemp()

        With DGX
            .DataSource = dtJualDetailTemp
        End With

        ' FORMAT_DGX runs after binding because it looks up columns by the names this query
        ' returns, such as Qty2 and Harga2.
        FORMAT_DGX()

    End Sub

    ''' <summary>
    ''' Hides the stored base-unit columns Qty, Harga, Discount and Satuan and shows the per-unit
    ''' Qty2, Harga2, Discount2 and Satuan2 in their place. It applies widths and number formats and
    ''' reacts to settings: Show_CustList_Sales hides TglFak and KodeBrg, Auto_Price and Auto_Disc
    ''' make Harga and Discount read-only, MultiLocation shows Lokasi as editable, and a positive
    ''' ShowDisc shows the discount columns.
    ''' </summary>
    Public Sub FORMAT_DGX()

        With DGX

            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Me.BackColor
            .ScrollBars = ScrollBars.Vertical

            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.ForeColor = Color.Blue
            .AllowUserToOrderColumns = False

            ' Column 0 is NoFak and column 3 is Jenis in the query's select order, so both are
            ' hidden by position; reordering the SELECT list would hide different columns.
            .Columns(0).Visible = False
            With .Columns("Idx") 'No
                .Width = 35
                .HeaderText = "No"
                .ReadOnly = True
            End With

            With .Columns("TglFak") 'Tanggal
                .HeaderText = "Jam"
                ' hh:mm tt gives 12-hour time with a day-period designator, so 14:05 shows as
                ' 02:05 PM under an English culture.
                .DefaultCellStyle.Format = "hh:mm tt"
                .Width = 65
                .ReadOnly = True
                If My.Settings.Show_CustList_Sales = True Then
                    .Visible = False
                End If
            End With

            .Columns(3).Visible = False

            With .Columns("KodeBrg") 'Kode Barang
                .HeaderText = "Kode"
                .Width = 100
                .ReadOnly = True
                If My.Settings.Show_CustList_Sales = True Then
                    .Visible = False
                End If
            End With

            With .Columns("NamaBrg") 'Nama Barang
                .HeaderText = "Nama Barang"
                .Width = 250
                .ReadOnly = True
            End With

            .Columns("HPP").Visible = False

            With .Columns("Harga") 'Harga
                .Visible = False
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                If My.Settings.Auto_Price = True Then
                    .ReadOnly = True
                Else
                    .ReadOnly = False
                End If
            End With

            With .Columns("Harga2") 'Harga2
                .HeaderText = "Harga"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Discount") 'Disc
                .Visible = False
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .HeaderText = "Disc"
                If My.Settings.Auto_Disc = True Then
                    .ReadOnly = True
                Else
                    .ReadOnly = False
                End If
                .Width = 50
            End With

            With .Columns("Discount2") 'Disc2
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .HeaderText = "Disc"
                ' ShowDisc holds the NoFak's total SubDiscount as last set by SUM_DB, so the
                ' discount columns appear only when that total is above zero.
                If ShowDisc > 0 Then
                    .Visible = True
                Else
                    .Visible = False
                End If
                .Width = 50
            End With

            With .Columns("Qty") 'Qty
                .Visible = False
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' ###,##0.#### keeps up to four decimals, so 0.33333 shows as 0.3333 and 2 shows
                ' as 2.
                .DefaultCellStyle.Format = "###,##0.####"
            End With

            With .Columns("Qty2") 'Qty2
                .HeaderText = "Qty"
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.####"
            End With

            With .Columns("Satuan") 'Satuan
                .Visible = False
                .Width = 60
                .ReadOnly = True
                .HeaderText = "Unit"
            End With

            With .Columns("Satuan2") 'Satuan2
                .Width = 60
                .ReadOnly = True
                .HeaderText = "Unit"
            End With

            .Columns("SubHPP").Visible = False

            With .Columns("SubTotal") 'Subtotal
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
            End With

            With .Columns("SubDiscount") 'Subtotal Disc
                .HeaderText = "Sub Disc"
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
                .ReadOnly = True
                If ShowDisc > 0 Then
                    .Visible = True
                Else
                    .Visible = False
                End If
            End With

            .Columns("UserID").Visible = False

            If My.Settings.MultiLocation = True Then 'Lokasi (ToBranch)
                With .Columns("Lokasi")
                    .Width = 50
                    .ReadOnly = False
                End With
            Else
                With .Columns("Lokasi")
                    .Width = 50
                    .ReadOnly = True
                    .Visible = False
                End With
            End If

            .Columns("BKP").Visible = False
            .Columns("Point_Enabled").Visible = False
            .Columns("Promo_X").Visible = False 'Kode_Promo_X
            .Columns("QP").Visible = False 'Quantity_Promo_X
            .Columns("Konversi").Visible = False

        End With

        ' Sorting is switched off on every column so the grid keeps the Idx Desc order from
        ' INS_DGX.
        For Each colDGX As DataGridViewColumn In DGX.Columns
            colDGX.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    ''' <summary>
    ''' Recomputes the totals for the current NoFak from JualDetailTemp_Q2 and fills the total text
    ''' boxes, TotalHPP, Total and ShowDisc, then sums Berat from Barang_Berat_Q. ISNULL turns the
    ''' sums for a NoFak with no rows into 0, and the aggregate query still returns one row, so the
    ''' boxes show 0.
    ''' </summary>
    Public Sub SUM_DB()

        cmdSumJualDetailTemp = New SqlCommand
        cmdSumJualDetailTemp.Connection = CONN.Open
        cmdSumJualDetailTemp.Parameters.AddWithValue("@NoFak", txtNoFak.Text)
        cmdSumJualDetailTemp.CommandText = "SELECT ISNULL(SUM(SubHPP),0), ISNULL(SUM(Subtotal),0),ISNULL(SUM(SubDiscount),0) FROM JualDetailTemp_Q2 WHERE NoFak=@NoFak"
        Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJualDetailTemp)
        txtGrandTotal.Clear()

        While Reader.Read
            TotalHPP = Reader.GetValue(0)
            txtTotalHPP.Text = Reader.GetValue(0)
            Total = Reader.GetValue(1)
            txtTotal.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
            txtTotalDisc.Text = Format(CDec(Reader.GetValue(2)), "###,##0")
            ' The grand total is Subtotal minus SubDiscount, e.g. 36,000 − 3,000 = 33,000.
            txtGrandTotal.Text = Format(CDec(Reader.GetValue(1) - Reader.GetValue(2)), "###,##0")
            ShowDisc = Reader.GetValue(2)
        End While

        Reader.Close()

        ' The same command and its @NoFak parameter are reused with new text. The first Reader is
        ' closed above because the connection allows only one open reader at a time.
        cmdSumJualDetailTemp.CommandText = "SELECT SUM(Berat) FROM Barang_Berat_Q WHERE NoFak=@NoFak"
        Reader = SQL_Safe.ExecuteReaderSafe(cmdSumJualDetailTemp)

        While Reader.Read
            ' SUM over no rows gives NULL; in that case Berat keeps its previous value rather than
            ' becoming 0.
            If Not Reader.GetValue(0) Is DBNull.Value Then
                Berat = Reader.GetValue(0)
            End If
        End While
        Reader.Close()

    End Sub

    ''' <summary>
    ''' Computes Subtotal and SubHPP from the typed quantity, then the first discount per base unit
    ''' into Disc, the discounted unit price into Harga2 and the first line discount into
    ''' SubDiscount1. The text boxes are converted implicitly, so empty or non-numeric entries raise
    ''' an exception. If neither radio button is checked, Disc keeps its previous value.
    ''' </summary>
    Private Sub HITUNG_Discount()

        Subtotal = (txtQty.Text * txtHarga.Text)
        SubHPP = (txtQty.Text * txtHPP.Text)

        ' Konversi is used as the unit's conversion factor, and Disc is stored per
        ' base unit. In Rp mode, a discount of 1,200 on a unit of 12 gives 100. In percent mode,
        ' 10% of 12,000 / 12 also gives 100.
        If rdoRP.Checked Then
            Disc = txtDisc.Text / Konversi
        ElseIf rdoPercent.Checked Then
            Disc = (txtDisc.Text / 100) * (txtHarga.Text / Konversi)
        End If

        ' In the example above, Harga2 = 12,000 − 100 × 12 = 10,800, and SubDiscount1 for 2 units
        ' = 2 × 100 × 12 = 2,400.
        Harga2 = txtHarga.Text - (Disc * Konversi)
        SubDiscount1 = (txtQty.Text * Disc) * Konversi

    End Sub

    ''' <summary>
    ''' Applies the second discount on top of the first. In percent mode it reads the Harga2 left by
    ''' HITUNG_Discount, so 10% with Harga2 10,800 and Konversi 12 gives Disc2 = 90 per base unit.
    ''' SubDiscount then adds 2 × 90 × 12 = 2,160 to SubDiscount1 2,400, giving 4,560. Subtotal2 = 2
    ''' × 10,800 = 21,600, with Harga2 recomputed from Disc only.
    ''' </summary>
    Private Sub HITUNG_Discount2()

        Subtotal = (txtQty.Text * txtHarga.Text)
        SubHPP = (txtQty.Text * txtHPP.Text)

        If rdoRP.Checked Then
            Disc2 = txtDisc2.Text / Konversi
        ElseIf rdoPercent.Checked Then
            Disc2 = ((txtDisc2.Text * (Harga2 / Konversi)) / 100)
        End If

        Harga2 = txtHarga.Text - (Disc * Konversi)
        SubDiscount = (SubDiscount1 + (txtQty.Text * Disc2) * Konversi)
        Subtotal2 = (txtQty.Text * Harga2)

    End Sub

    ''' <summary>
    ''' Empties the item entry controls along with txtKodeDokter and txtNamaDokter. It then focuses
    ''' txtKodeBarang, or with MultiLocation opens the cboLocation list, and resets Qty_Multi,
    ''' Harga_Gab and IsMultiBarcode for the next item.
    ''' </summary>
    Public Sub CLEAR_TEXT()

        txtKodeBarang.Text = ""
        txtNamaBarang.Text = ""
        txtHarga.Text = ""
        lblSubtotal.Text = ""
        txtHPP.Text = ""
        lblPersen.Text = ""
        txtQty.Text = ""
        txtSatuanStandard.Text = ""
        txtDisc.Text = ""
        txtDisc2.Text = ""

        If Not My.Settings.MultiLocation Then
            txtKodeBarang.Select()
        Else
            cboLocation.Select()
            cboLocation.DroppedDown = True
        End If

        txtKodeDokter.Text = ""
        txtNamaDokter.Text = ""

        ' IsPopulatingSatuan is True while the cboSatuan list is detached, and the Finally block
        ' lowers it even if the assignment throws, so the flag cannot be left True.
        IsPopulatingSatuan = True
        Try
            cboSatuan.DataSource = Nothing
        Finally
            IsPopulatingSatuan = False
        End Try

        Qty_Multi = 1

        Harga_Gab = 0

        IsMultiBarcode = False

    End Sub

End Class
