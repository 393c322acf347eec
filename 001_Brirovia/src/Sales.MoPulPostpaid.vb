' Records mobile-credit sales and postpaid bill inquiries for the Sales form, keeping local SQL
' tables and an upload log in step with them. A seeding routine adds fixed credit denominations to
' both MoPulPriceList and Barang. Reference numbers come from SP_NewRefId when SP_IsActive is
' true, and from GET_NEW_NUM otherwise. The postpaid inquiry either delegates to SP_InquiryPasca
' or posts a signed XML request itself, leaving the parsed reply in the shared doc field for
' GET_Inquiry_Result. The save routines read class-level fields (status, message, sn, balance,
' tr_id) and text boxes rather than taking arguments, so those must be set before the save runs.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Reflection.MethodBase

Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Seeds seven fixed credit denominations, from 5.000 to 100.000, each as a price-list row and
    ''' as a Barang item. The selling price is the face value plus My.Settings.PulsaUpselling, so
    ''' with an upselling of 1500 the item pulsa10000 gets Harga 11500. HPP is 0 for every
    ''' denomination.
    ''' </summary>
    Private Sub Add_Custom_Pricelist()
        ' One command object is reused for all fourteen statements, and each denomination's two
        ' statements share the same parameter set.
        Dim SQL_Scalar As New SqlCommand
        With SQL_Scalar
            ' Clearing before each group matters because AddWithValue would otherwise add a second
            ' @Kode and the command would carry duplicate parameter names.
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa5000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 5.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", 5000 + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList(Kode,Operator,Nominal,HPP,Harga,Tipe,MasaAktif) VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            ' The price-list write is a plain INSERT with no existence check, unlike the Barang
            ' statement that follows.
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
            ' Upserts the item keyed by Kode. An existing row is overwritten with the same fixed
            ' values, so running the method again refreshes Barang prices from the current
            ' upselling setting. The Harga, Harga_G and Harga_GS columns all receive @Harga.
            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) " &
                           "BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End " &
                           "Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)

            ' Repeats the same two statements for the 10.000 denomination; only Kode, Nominal and
            ' the base amount in Harga change between blocks.
            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa10000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 10.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", 10000 + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList(Kode,Operator,Nominal,HPP,Harga,Tipe,MasaAktif) VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) " &
                           "BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End " &
                           "Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)

            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa15000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 15.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", 15000 + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList(Kode,Operator,Nominal,HPP,Harga,Tipe,MasaAktif) VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) " &
                           "BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End " &
                           "Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)

            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa20000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 20.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", 20000 + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList(Kode,Operator,Nominal,HPP,Harga,Tipe,MasaAktif) VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) " &
                           "BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End " &
                           "Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)

            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa25000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 25.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", 25000 + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList(Kode,Operator,Nominal,HPP,Harga,Tipe,MasaAktif) VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) " &
                           "BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End " &
                           "Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)

            .Parameters.Clear()
            .Parameters.AddWithValue("@Kode", "pulsa50000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 50.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", 50000 + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList(Kode,Operator,Nominal,HPP,Harga,Tipe,MasaAktif) VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) " &
                           "BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End " &
                           "Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)

            .Parameters.Clear()
            ' Last denomination; any new one needs both the price-list INSERT and the Barang
            ' upsert, in that order, to match the others.
            .Parameters.AddWithValue("@Kode", "pulsa100000")
            .Parameters.AddWithValue("@Operator", "All Operator")
            .Parameters.AddWithValue("@Nominal", "Pulsa 100.000")
            .Parameters.AddWithValue("@HPP", 0)
            .Parameters.AddWithValue("@Harga", 100000 + My.Settings.PulsaUpselling)
            .Parameters.AddWithValue("@Tipe", "Pulsa")
            .Parameters.AddWithValue("@MasaAktif", 30)
            .CommandText = "INSERT INTO MoPulPriceList(Kode,Operator,Nominal,HPP,Harga,Tipe,MasaAktif) VALUES(@Kode,@Operator,@Nominal,@HPP,@Harga,@Tipe,@MasaAktif)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
            .CommandText = "IF EXISTS (SELECT Kode FROM Barang WHERE Kode=@Kode) " &
                           "BEGIN UPDATE Barang SET Nama=@Nominal,Jenis=1000,Satuan='Unit',Satuan_G=0,HPP=@HPP,Harga_G=@Harga,Harga=@Harga,Stock_A=0,Disc=0,Status=1, Stock_Minimum=0, Consignor='MoPul',Stocked=0,BKP=0,Gambar='-',Harga_GS=@Harga,Point_Enabled=1 WHERE Kode=@Kode End " &
                           "Else INSERT INTO Barang(Kode,Nama,Jenis,Satuan,Satuan_G,HPP,Harga_G,Harga,Stock_A,Disc,Status,Stock_Minimum,Consignor,Stocked,BKP,Gambar,Harga_GS,Point_Enabled)VALUES (@Kode,@Nominal,1000,'Unit',0,@HPP,@Harga,@Harga,0,0,1,0,'MoPul',0,0,'-',@Harga,1)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
        End With
    End Sub

    ''' <summary>
    ''' Puts a fresh prepaid reference into txtReff_ID. It takes it from SP_NewRefId when that mode
    ''' is active, or otherwise from GET_NEW_NUM over the Ref_ID column of MoPulPrepaid.
    ''' </summary>
    Public Sub GET_Reff()
        If SP_IsActive() Then
            txtReff_ID.Text = SP_NewRefId()
        Else
            txtReff_ID.Text = GET_NEW_NUM("Ref_ID", "MoPulPrepaid", 12, "", "yy", "", "")
        End If
    End Sub

    ''' <summary>
    ''' Writes the prepaid transaction shown on the form. The status, message, sn, balance and tr_id
    ''' values come from class fields, not parameters. Passing "SAVE" inserts a new row, and any
    ''' other value updates the row whose Ref_ID matches txtReff_ID.
    ''' </summary>
    Private Sub SAVE_Trx(SaveTipe As String)
        Dim SQL_Scalar As New SqlCommand
        With SQL_Scalar
            .Parameters.AddWithValue("@Ref_ID", txtReff_ID.Text)
            .Parameters.AddWithValue("@Tujuan", txtNumber.Text)
            .Parameters.AddWithValue("@Code", txtKodePulsa.Text)
            .Parameters.AddWithValue("@Status", status)
            .Parameters.AddWithValue("@Message", message)
            .Parameters.AddWithValue("@SN", sn)
            .Parameters.AddWithValue("@Balance", balance)
            .Parameters.AddWithValue("@tr_id", tr_id)
            ' Tgl_Trx and Pay_Tipe are only used by the INSERT, so an update keeps the date and
            ' payment type stored when the row was first saved.
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Pay_Tipe", cboTipe.Text)

            If SaveTipe = "SAVE" Then
                .CommandText = "INSERT INTO MoPulPrepaid (Ref_ID,Tujuan,Code,Status,Message,SN,Balance,tr_id,Tgl_Trx,Pay_Tipe) Values (@Ref_ID,@Tujuan,@Code,@Status,@Message,@SN,@Balance,@tr_id,@Tgl_Trx,@Pay_Tipe)"
                ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
                ' Both branches log the Ref_ID to Uploader_INS with the action "Insert", even when
                ' the row is being updated.
                Uploader_INS("MoPulPrepaid", "Ref_ID", txtReff_ID.Text, "Insert", "", "")
            Else
                .CommandText = "UPDATE MoPulPrepaid SET Tujuan=@Tujuan,Code=@Code,Status=@Status,Message=@Message,SN=@SN,Balance=@Balance,tr_id=@tr_id WHERE Ref_ID=@Ref_ID"
                Uploader_INS("MoPulPrepaid", "Ref_ID", txtReff_ID.Text, "Insert", "", "")
                ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Saves the current reference under a fixed "FIX Auto" message with empty balance, tr_id and
    ''' sn, then draws a new reference. The save has to come first because GET_Reff overwrites
    ''' txtReff_ID, which SAVE_Trx reads. The status field is not reset here, so it keeps whatever
    ''' value it last held.
    ''' </summary>
    Private Sub btnNewReff_ID_Click(sender As Object, e As EventArgs) Handles btnNewReff_ID.Click
        message = "FIX Auto"
        balance = ""
        tr_id = ""
        sn = ""
        SAVE_Trx("SAVE")
        GET_Reff()
    End Sub

    ''' <summary>
    ''' Stores each inquiry result row in MoPulPostpaid, keyed by ref_id, and logs each ref_id to
    ''' Uploader_INS. The same upselling amount, PostpaidUpselling times the number of bill sheets,
    ''' is added to admin, price and selling_price.
    ''' </summary>
    Private Sub Save_Postpaid(dt As DataTable)
        Dim SQL_Scalar As New SqlCommand
        With SQL_Scalar
            For Each dr As DataRow In dt.Rows
                Dim lembar_tagihan As Integer
                Try
                    ' If lembar_tagihan is missing, DBNull or outside the Int16 range, the
                    ' conversion throws and one sheet is assumed. For example, with
                    ' PostpaidUpselling 2500 and three sheets, 7500 is added to each of the three
                    ' amounts.
                    lembar_tagihan = Convert.ToInt16(dr("lembar_tagihan"))
                Catch ex As Exception
                    lembar_tagihan = 1
                End Try
                .Parameters.Clear()
                .Parameters.AddWithValue("@ref_id", dr("ref_id"))
                .Parameters.AddWithValue("@tr_id", dr("tr_id"))
                .Parameters.AddWithValue("@code", dr("code"))
                .Parameters.AddWithValue("@hp", dr("hp"))
                .Parameters.AddWithValue("@tr_name", dr("tr_name"))
                .Parameters.AddWithValue("@period", dr("period"))
                .Parameters.AddWithValue("@nominal", dr("nominal"))
                .Parameters.AddWithValue("@admin", dr("admin") + (My.Settings.PostpaidUpselling * lembar_tagihan))
                Try
                    ' The Try only catches a missing denda column; a DBNull value is passed
                    ' through as is rather than replaced with 0.
                    .Parameters.AddWithValue("@denda", dr("denda"))
                Catch ex As Exception
                    .Parameters.AddWithValue("@denda", 0)
                End Try
                .Parameters.AddWithValue("@response_code", dr("response_code"))
                .Parameters.AddWithValue("@message", dr("message"))
                .Parameters.AddWithValue("@price", dr("price") + (My.Settings.PostpaidUpselling * lembar_tagihan))
                .Parameters.AddWithValue("@selling_price", dr("selling_price") + (My.Settings.PostpaidUpselling * lembar_tagihan))
                .Parameters.AddWithValue("@lembar_tagihan", lembar_tagihan)
                Dim datetimeText As String
                Try
                    ' The datetime column is read only as a presence test. If it exists and
                    ' converts to String, tgl_bayar becomes today's date as yyyy-MM-dd. If the
                    ' column is absent or holds DBNull, tgl_bayar is an empty string.
                    datetimeText = dr("datetime")
                    .Parameters.AddWithValue("@tgl_bayar", Date.Today.Date.ToString("yyyy-MM-dd"))
                Catch ex As Exception
                    .Parameters.AddWithValue("@tgl_bayar", "")
                End Try

                Try
                    .Parameters.AddWithValue("@noref", dr("noref"))
                Catch ex As Exception
                    .Parameters.AddWithValue("@noref", "")
                End Try
                ' tgl_inquiry is set only by the INSERT branch, so repeated saves of the same
                ' ref_id keep the date of the first inquiry.
                .Parameters.AddWithValue("@tgl_inquiry", Date.Today.Date)

                ' The INSERT has no column list, so its value order (tr_id first, ref_id ninth,
                ' tgl_inquiry last) must match the physical column order of MoPulPostpaid.
                .CommandText = "IF EXISTS (SELECT * FROM MoPulPostpaid WHERE ref_id=@ref_id) " &
                                    "BEGIN UPDATE MoPulPostpaid SET tr_id=@tr_id,code=@code,hp=@hp,tr_name=@tr_name,period=@period,nominal=@nominal,admin=@admin,denda=@denda,response_code=@response_code,message=@message,price=@price,selling_price=@selling_price,lembar_tagihan=@lembar_tagihan,tgl_bayar=@tgl_bayar,noref=@noref WHERE ref_id=@ref_id" &
                                    " End " &
                                    "Else INSERT INTO MoPulPostpaid VALUES(@tr_id,@code,@hp,@tr_name,@period,@nominal,@admin,@denda,@ref_id,@response_code,@message,@price,@selling_price,@lembar_tagihan,@tgl_bayar,@noref,@tgl_inquiry)"
                ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
                Uploader_INS("MoPulPostpaid", "ref_id", dr("ref_id"), "Insert", "", "")
            Next
        End With
    End Sub

    ''' <summary>
    ''' Overwrites only the message of an existing postpaid row and then logs the ref_id. If no row
    ''' has that ref_id, the UPDATE changes nothing, but the upload entry is still written. The
    ''' message parameter hides the class field of the same name here.
    ''' </summary>
    Private Sub Save_Pending_Postpaid(ref_id As String, message As String)
        Dim SQL_Scalar As New SqlCommand
        With SQL_Scalar
            .Parameters.Clear()
            .Parameters.AddWithValue("@ref_id", ref_id)
            .Parameters.AddWithValue("@message", message)

            .CommandText = "UPDATE MoPulPostpaid SET message=@message WHERE ref_id=@ref_id "
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
            Uploader_INS("MoPulPostpaid", "ref_id", ref_id, "Insert", "", "")
        End With
    End Sub

    ''' <summary>
    ''' Writes a placeholder row for the current postpaid reference and phone number, with
    ''' response_code "11", message "DUPLICATE REFF_ID", zero amounts and empty text fields. It uses
    ''' the same upsert as Save_Postpaid, so an existing row with this ref_id is blanked. No
    ''' Uploader_INS entry is made.
    ''' </summary>
    Private Sub Save_Empty_Postpaid()
        Dim SQL_Scalar As New SqlCommand
        With SQL_Scalar
            .Parameters.Clear()

            .Parameters.AddWithValue("@ref_id", Me.txtReff_ID_Postpaid.Text)
            .Parameters.AddWithValue("@tr_id", "")
            .Parameters.AddWithValue("@code", "")
            .Parameters.AddWithValue("@hp", Me.txtNumber.Text)
            .Parameters.AddWithValue("@tr_name", "")
            .Parameters.AddWithValue("@period", "")
            .Parameters.AddWithValue("@nominal", 0)
            .Parameters.AddWithValue("@admin", 0)
            .Parameters.AddWithValue("@denda", 0)
            .Parameters.AddWithValue("@response_code", "11")
            .Parameters.AddWithValue("@message", "DUPLICATE REFF_ID")
            .Parameters.AddWithValue("@price", 0)
            .Parameters.AddWithValue("@selling_price", 0)
            .Parameters.AddWithValue("@lembar_tagihan", 0)
            .Parameters.AddWithValue("@tgl_bayar", "")
            .Parameters.AddWithValue("@noref", "")
            .Parameters.AddWithValue("@tgl_inquiry", Date.Today.Date)

            .CommandText = "IF EXISTS (SELECT * FROM MoPulPostpaid WHERE ref_id=@ref_id) " &
                    "BEGIN UPDATE MoPulPostpaid SET tr_id=@tr_id,code=@code,hp=@hp,tr_name=@tr_name,period=@period,nominal=@nominal,admin=@admin,denda=@denda,response_code=@response_code,message=@message,price=@price,selling_price=@selling_price,lembar_tagihan=@lembar_tagihan,tgl_bayar=@tgl_bayar,noref=@noref WHERE ref_id=@ref_id" &
                    " End " &
                    "Else INSERT INTO MoPulPostpaid VALUES(@tr_id,@code,@hp,@tr_name,@period,@nominal,@admin,@denda,@ref_id,@response_code,@message,@price,@selling_price,@lembar_tagihan,@tgl_bayar,@noref,@tgl_inquiry)"
            ExecuteNonQuerySafe(SQL_Scalar, GetCurrentMethod.Name, True, True)
        End With
    End Sub

    ''' <summary>
    ''' Same source choice as GET_Reff, but fills txtReff_ID_Postpaid and numbers against
    ''' MoPulPostpaid.
    ''' </summary>
    Public Sub GET_Reff_Inquiry()
        If SP_IsActive() Then
            txtReff_ID_Postpaid.Text = SP_NewRefId()
        Else
            txtReff_ID_Postpaid.Text = GET_NEW_NUM("Ref_ID", "MoPulPostpaid", 12, "", "yy", "", "")
        End If

    End Sub

    ''' <summary>
    ''' Runs a postpaid bill inquiry for the given product code and returns InquiryResult; the
    ''' function has no declared type, so it returns Object. In SP mode the whole call is handed to
    ''' SP_InquiryPasca. Otherwise it builds and posts its own request.
    ''' </summary>
    Private Function Inquiry_Postpaid(CODE As String)
        If SP_IsActive() Then
            Return SP_InquiryPasca(CODE)
        Else
            ' The reference is read from the text box, so it is whatever GET_Reff_Inquiry last
            ' set; the same value is both signed and sent as ref_id.
            Dim referensi As String = Me.txtReff_ID_Postpaid.Text

            Using MdHash As MD5 = MD5.Create()
                ' The signature is GetMd5Hash over username, pass and the reference joined with no
                ' separator. It is stored in the shared signature field and must be computed
                ' before the request text embeds it.
                signature = GetMd5Hash(MdHash, username & pass & referensi)
            End Using

            Dim request As String
            ' BPJS requests carry an extra month element fixed at 1; every other code sends the
            ' same XML without it.
            If CODE = "BPJS" Then
                request = "<?xml version=""1.0""?>" & vbCrLf &
                "<mp>" & vbCrLf &
                "<commands>inq-pasca</commands>" & vbCrLf &
                "<username>" & username & "</username>" & vbCrLf &
                "<code>" & CODE & "</code>" & vbCrLf &
                "<hp>" & txtNumber.Text & "</hp>" & vbCrLf &
                "<ref_id>" & referensi & "</ref_id>" & vbCrLf &
                "<sign>" & signature & "</sign>" & vbCrLf &
                "<month>1</month>" & vbCrLf &
                "</mp>"

            Else

                request = "<?xml version=""1.0""?>" & vbCrLf &
                "<mp>" & vbCrLf &
                "<commands>inq-pasca</commands>" & vbCrLf &
                "<username>" & username & "</username>" & vbCrLf &
                "<code>" & CODE & "</code>" & vbCrLf &
                "<hp>" & txtNumber.Text & "</hp>" & vbCrLf &
                "<ref_id>" & referensi & "</ref_id>" & vbCrLf &
                "<sign>" & signature & "</sign>" & vbCrLf &
                "</mp>"
            End If

            Try
                Dim httpRequest As HttpWebRequest = CType(WebRequest.Create(URL_Bill), HttpWebRequest)
                Dim data As String = request
                ' The body is encoded as ASCII, so ContentLength, the byte count, matches the
                ' character count of the request.
                Dim dataBuffer As Byte() = Encoding.ASCII.GetBytes(data)

                httpRequest.Method = "POST"
                httpRequest.ContentType = "application/xml"
                httpRequest.ContentLength = dataBuffer.Length
                ' The 30000 ms limit applies to obtaining the request stream and to GetResponse; a
                ' timeout throws and lands in the Catch below.
                httpRequest.Timeout = 30000

                Using postStream As Stream = httpRequest.GetRequestStream()
                    postStream.Write(dataBuffer, 0, dataBuffer.Length)
                End Using


                Using response As HttpWebResponse = DirectCast(httpRequest.GetResponse(), HttpWebResponse)

                    ' The parsed reply is kept in the class-level doc field, which is where
                    ' GET_Inquiry_Result reads it from.
                    doc = New XmlDocument()
                    ' The resolver is cleared on both the document and the reader, so DTDs or
                    ' external entities named in the reply are not fetched while loading.
                    doc.XmlResolver = Nothing
                    Dim XmlJabatan As XmlTextReader = Nothing
                    XmlJabatan = New XmlTextReader(response.GetResponseStream())
                    XmlJabatan.XmlResolver = Nothing
                    doc.Load(XmlJabatan)
                    XmlJabatan.Close()
                End Using

                ' Parsing happens inside the same Try, so an exception from GET_Inquiry_Result is
                ' also reported as a connection error.
                GET_Inquiry_Result(CODE)
            Catch ex As Exception
                ' Any failure clears InquiryResult before returning it, so callers get Nothing
                ' instead of an earlier inquiry's result.
                InquiryResult = Nothing
                RTBResponse.Text = "KONEKSI ERROR"
            End Try

            Return InquiryResult
        End If
    End Function
End Class
