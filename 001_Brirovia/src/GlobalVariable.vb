' Holds the program's shared state as public module fields and has no methods of its own. The
' fields cover version numbers, sales and point values, settings flags and a SerialPort, and each
' data area gets a family of SQL text, SqlCommand or OleDbCommand, adapter, reader, DataView and
' DataTable fields. Other code assigns and reads these fields directly, so whatever one form
' leaves in a field is what the next user of that field sees. Reusing a shared command, adapter or
' table replaces what was there before. Fields declared As New, and the computed version value,
' are created when the module is first touched; every other reference field stays Nothing until it
' is assigned.
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Configuration
Imports System
Imports System.Globalization.CultureInfo
Imports EpsonStatusAPI
Imports GenCode128

''' <summary>
''' Members of a Module are implicitly Shared and visible across the whole project without the
''' module name, so there is exactly one copy of each field per process and any form can overwrite
''' it.
''' </summary>
Module GlobalVariable

    ''' <summary>
    ''' Both start at 0 and hold no screen size until code assigns them.
    ''' </summary>
    Public ScreenWidth, ScreenHeight As Int32

    Public AppVer As Double = My.Application.Info.Version.Major + (My.Application.Info.Version.Build * 10 + My.Application.Info.Version.Revision) / 100
    ''' <summary>
    ''' Kept as a Double like DBVer, so the two compare numerically: 21.5 counts as above 21.41 and
    ''' 21.4 as below it.
    ''' </summary>
    Public MinDBVer As Double = 21.41
    ''' <summary>
    ''' Starts as an empty String rather than Nothing, so reading its Length or appending to it
    ''' works before any assignment.
    ''' </summary>
    Public MopulExpError As String = ""

    ''' <summary>
    ''' Declared without New, unlike dtJualDetail and most tables here, so it is Nothing until a
    ''' table is assigned; touching Rows or calling Clear before then throws NullReferenceException.
    ''' </summary>
    Public dtJualDetailTemp As DataTable
    Public cmdText As String

    Public BKP As Boolean
    ''' <summary>
    ''' Stays 0 until assigned, which is below MinDBVer's 21.41.
    ''' </summary>
    Public DBVer As Double
    Public My_Image As String


    ' Set 0 untuk update data
    ' Set 1 utntuk melihat
    Public Sales_Form_Status, Sales_Form_Status2, Purchase_Form_Status, PenggunaanStok_Form_Status As Int32
    ''' <summary>
    ''' These start at 0, which is not a valid year, month or day, so New Date(Tahun, Bulan, Hari)
    ''' throws ArgumentOutOfRangeException until real values are assigned.
    ''' </summary>
    Public Tahun, Bulan, Hari As Integer

    Public Warna As ColorTranslator
    Public Msg As Int32
    Public Status_Sales As String


    ' NOTE: Berapapun isinya, kosongkan saja
    Public Reader As SqlDataReader

    ' NOTE: Tipe Report, Tetap Dilanjutkan, tertunda atau dibatalkan
    Public ReportType As String
    Public Tabel As String
    Public Editing As Boolean
    ''' <summary>
    ''' Both flags start False, so neither state holds until code sets one of them.
    ''' </summary>
    Public Telegram_Autorizhed As Boolean = False
    Public Telegram_UnAutorizhed As Boolean = False
    ''' <summary>
    ''' Created with the SerialPort defaults (COM1, 9600 baud, 8 data bits, no parity, one stop bit)
    ''' but not opened. PortName and the line settings must be set before Open, and PortName cannot
    ''' be changed while the port is open.
    ''' </summary>
    Public SP As New SerialPort
    ''' <summary>
    ''' One instance is created when the module starts, and every caller shares it.
    ''' </summary>
    Public Open_Drawer As New Drawer_Command.Drawer_Command
    Public ManualPrice As Boolean = False
    ''' <summary>
    ''' CDate turns this text into 1 January 2000; together with Locked = False, this is the
    ''' starting pair of values until code assigns others.
    ''' </summary>
    Public LockDate As Date = CDate("2000-01-01")
    Public Locked As Boolean = False


    ' NOTE: Khusus Untuk Database
    Public cmdTelegram_Registered As SqlCommand

    Public daTelegram_Registered As SqlDataAdapter
    ''' <summary>
    ''' Only the table is created up front; the command and adapter above stay Nothing. Code can
    ''' clear or bind the table without a null check, but it must build the command and adapter
    ''' before querying.
    ''' </summary>
    Public dtTelegram_Registered As New DataTable

    Public outMessage As String

    ''' <summary>
    ''' Each data area below follows this shape. The strSQL fields hold query text; cmd and da stay
    ''' Nothing until built; dr holds a reader; dv holds a view; dt is an empty table created at
    ''' start. An SqlDataReader left open in a shared dr field keeps its connection busy, and other
    ''' commands on that connection fail until the reader is closed, unless MARS is enabled.
    ''' </summary>
    Public strSQLSumDokter As String
    Public strSQLDokter As String
    Public strSQLInsertDokter As String
    Public cmdDokter As SqlCommand
    Public daDokter As SqlDataAdapter
    Public drDokter As SqlDataReader
    Public dvDokter As DataView
    ''' <summary>
    ''' dsDokter and dtDokter are separate objects. The table is not part of the DataSet unless it
    ''' is added to its Tables collection, and an adapter Fill into the DataSet creates its own
    ''' tables.
    ''' </summary>
    Public dsDokter As New DataSet
    Public dtDokter As New DataTable
    Public Perpanjang_Member As String

    ' Point member
    Public LastPoint As Single = 0
    ''' <summary>
    ''' Point values are Single, which holds whole numbers exactly only up to 16,777,216; above
    ''' that, adding 1 can leave the value unchanged.
    ''' </summary>
    Public Point_Added As Single = 0
    Public Point As Single = 0
    Public OldPoint As Single = 0
    ''' <summary>
    ''' PointDiscount and PointCharge are Double while the point counts are Single. Mixing them in
    ''' one expression widens the Single to Double but keeps its rounding: 0.1 stored as Single
    ''' becomes about 0.100000001490116.
    ''' </summary>
    Public PointDiscount As Double = 0
    Public OldPoint_Added As Single = 0
    Public PointCharge As Double = 0
    Public Point_Conversion_Individual As Double = 0
    ''' <summary>
    ''' Explicitly Nothing. VB's = comparison treats Nothing as equal to "", but calling a method
    ''' such as Trim on it throws.
    ''' </summary>
    Public Point_Kode_C As String = Nothing
    Public Non_Point As Double = 0
    ''' <summary>
    ''' These are default texts; because the fields are shared, any change lasts for every later
    ''' reader until code resets it.
    ''' </summary>
    Public NamaNonMember As String = "NON MEMBER"
    Public TypeHargaNonMember As String = "Standard"
    Public StatusLokasi As Boolean = False


    ' NOTE: Mengeluarkan Excel Varibale
    Public OleDB As OleDbConnection
    ''' <summary>
    ''' Unlike most tables here, DsExcel and DtExcel have no New and stay Nothing until assigned.
    ''' cmdExcel is an OleDbDataAdapter despite its cmd prefix.
    ''' </summary>
    Public DsExcel As DataSet
    Public DtExcel As DataTable
    Public cmdExcel As OleDbDataAdapter

    ''' <summary>
    ''' CNStr sits in the same String list as the query texts and, like them, is Nothing until
    ''' assigned.
    ''' </summary>
    Public CNStr, strSQLKerusakan, strSQLProgress, strSQLSparepart, strSQLRequest, strSQLRequest_List, strSQLService_Garansi, strSQLCSP, strSQLBarang_CSP, strSQLLokasi_Stock As String
    Public cmdKerusakan, cmdProgress, cmdSparepart, cmdRequest, cmdRequest_List, cmdService_Garansi, cmdCSP, cmdBarang_CSP, cmdLokasi_Stock As SqlCommand
    Public daKerusakan, daProgress, daSparepart, daRequest, daRequest_List, daService_Garansi, daCSP, daBarang_CSP, daLokasi_Stock As SqlDataAdapter
    Public drKerusakan, drProgress, drSparepart, drRequest, drRequest_List, drService_Garansi, drCSP, drBarang_CSP, drLokasi_Stock As SqlDataReader
    ''' <summary>
    ''' A DataView field shows no rows until a view is created over a table, for example New
    ''' DataView(dtKerusakan).
    ''' </summary>
    Public dvKerusakan, dvProgress, dvSparepart, dvRequest, dvRequest_List, dvService_Garansi, dvCSP, dvBarang_CSP, dvLokasi_Stock As DataView
    ''' <summary>
    ''' When a VB declaration lists several names As New, each name gets its own instance, so these
    ''' are nine independent DataTables.
    ''' </summary>
    Public dtKerusakan, dtProgress, dtSparepart, dtRequest, dtRequest_List, dtService_Garansi, dtCSP, dtBarang_CSP, dtLokasi_Stock As New DataTable

    ' Database utama
    Public Database As New SqlConnection

    ' My Setting
    Public CONN As New SQL_DB.SQL_Connection
    ' Untuk Fungsi umum
    Public Tampil As New SqlCommand
    ' Untuk fungsi sumtot pada tampilan form
    Public Tampil2 As New SqlCommand
    ''' <summary>
    ''' Created without a SelectCommand, so Fill through it throws InvalidOperationException until
    ''' one is set. Because the adapter is shared, setting the SelectCommand for one query replaces
    ''' the previous one.
    ''' </summary>
    Public Grid As New SqlDataAdapter
    ' Control Navigasi data Record
    Public Ds As New DataSet
    ''' <summary>
    ''' Created with no DataSource, so controls bound through it show nothing until DataSource is
    ''' set. Changing DataSource rebinds every control that uses this one BindingSource.
    ''' </summary>
    Public record As New BindingSource
    ' Untuk data Manipulation Language : IUD dan SP-nya
    Public DMLSql As New SqlCommand

    ' Updating 15 sept 2014
    Public Pembulatan As Single = 1

    ' Gunakan variable ini saja jika ingin menghitung PPN 10% atau lainnya
    Public PPN_Val As Double = (My.Settings.PPN_Val / 100) + 1, PPN_Decimal As Double = My.Settings.PPN_Val / 100


    '*** MULTI HARGA -------------------------------------------------------
    Public dtMultiHarga As New DataTable
    ''' <summary>
    ''' Like dtMultiHarga, it starts with no columns; the columns come from whatever fills it.
    ''' </summary>
    Public dtMultiRange As New DataTable

    ''' <summary>
    ''' Boolean flags start False and Strings start Nothing until loaded. Def_Disc is a String even
    ''' though Auto_Disc is a Boolean, so using it as a number needs a conversion.
    ''' </summary>
    Public Usaha As String
    Public Customer_Based As Boolean
    Public Auto_Print As Boolean
    Public Size_Nota As String
    Public Auto_Qty As Boolean
    Public Auto_Disc As Boolean
    Public Def_Disc As String
    Public Auto_Price As Boolean

    ''' <summary>
    ''' The settings and activation groups use OleDb types rather than SqlClient, so their commands
    ''' and adapters need an OleDbConnection such as OleDB, not the SqlConnection in Database.
    ''' </summary>
    Public cmdSettings As OleDbCommand
    ''' <summary>
    ''' The underscores continue one declaration across three lines; all thirteen names are
    ''' SqlCommand fields, and all start as Nothing.
    ''' </summary>
    Public cmdSumJualHead, cmdSumJualDetail, cmdSumBeliHead, cmdSumPiutang, _
           cmdSumHutang, cmdSumAturStock, cmdSumRL_By_HPP, cmdSumBy_Op, cmdSumJualDetail_After, cmdSumBeliDetail_After, _
           cmdSumAturStock_After, cmdSumReturBeli_After, cmdInsertBarang As SqlCommand

    Public daSettings As OleDbDataAdapter
    Public daInsertBarang As SqlDataAdapter

    Public drSettings As OleDbDataReader
    Public drInsertBarang As SqlDataReader

    Public dvSettings, dvInsertBarang As DataView

    ''' <summary>
    ''' With &amp; concatenation, a Nothing string reads as empty text in VB, but calling a String
    ''' method on any of these before assignment throws.
    ''' </summary>
    Public Naper, NPWP, Alamat, Telpon, Promo, Cust, Alamat_C, Regions, Telepon_C, NPWP_C, KTP_C As String
    Public strSQLSystem, strSQLInsertSystem As String
    Public cmdInsertSystem, cmdSystem As SqlCommand
    Public daSystem As SqlDataAdapter
    Public drSystem As SqlDataReader
    Public dvSystem As DataView
    ''' <summary>
    ''' dtSettings is a plain DataTable, so the OleDb adapter daSettings can fill it just as an
    ''' SqlDataAdapter fills the SQL tables.
    ''' </summary>
    Public dtSystem, dtSettings, dtInsertBarang As New DataTable

    Public strSQLVendor, strSQLInsertVendor As String
    Public cmdInsertVendor, cmdVendor As SqlCommand
    Public daVendor As SqlDataAdapter
    Public drVendor As SqlDataReader
    Public dvVendor As DataView
    Public dtVendor As New DataTable

    ''' <summary>
    ''' A Date field starts at DateTime.MinValue (1 January, year 1), so before assignment it
    ''' compares as earlier than any real date.
    ''' </summary>
    Public Expired As Date
    Public Code, ActivationCode, Key_Code As String
    Public Status_Aktivasi As String


    Public strSQLActivation, strSQLInsertActivation As String
    Public cmdInsertActivation, cmdActivation As OleDbCommand
    Public daActivation As OleDbDataAdapter
    Public drActivation As OleDbDataReader
    Public dvActivation As DataView
    Public dtActivation As New DataTable


    ' NOTE : Khusus untuk database
    Public objCommand As SqlCommand
    Public objDataAdapter As SqlDataAdapter
    Public objDataSet As New DataSet
    Public objDataTable As New DataTable
    ''' <summary>
    ''' All six Strings share one declaration and start as Nothing. Level is text, so comparing
    ''' levels compares strings: "10" sorts before "9".
    ''' </summary>
    Public StrSQL, User_Name, mPassword, mProcess, User_ID, Level As String
    Public objDataView As DataView


    Public strSQLUser, strSQLInsertUser As String
    Public cmdUser As SqlCommand
    Public daUser As SqlDataAdapter
    Public drUser As SqlDataReader
    Public dvUser As DataView
    Public dtUser As New DataTable

    Public strSQLSumAnggota, strSQLAnggota, strSQLInsertAnggota As String
    Public cmdAnggota As SqlCommand
    Public daAnggota As SqlDataAdapter
    Public drAnggota As SqlDataReader
    Public dvAnggota As DataView
    Public dtAnggota As New DataTable


    Public strSQLAnggota_Simpanan, strSQLInsertAnggota_Simpanan As String
    Public cmdAnggota_Simpanan As SqlCommand
    Public daAnggota_Simpanan As SqlDataAdapter
    Public drAnggota_Simpanan As SqlDataReader
    Public dvAnggota_Simpanan As DataView
    Public dtAnggota_Simpanan As New DataTable

    Public strSQLSumAktiva, strSQLAktiva, strSQLInsertAktiva As String
    Public cmdAktiva As SqlCommand
    Public daAktiva As SqlDataAdapter
    Public drAktiva As SqlDataReader
    Public dvAktiva As DataView
    Public dtAktiva As New DataTable

    Public strSQLSumCustomer, strSQLCustomer, strSQLInsertCustomer As String
    Public cmdCustomer As SqlCommand
    Public daCustomer As SqlDataAdapter
    Public drCustomer As SqlDataReader
    Public dvCustomer As DataView
    Public dtCustomer As New DataTable

    Public strSQLSumSupplier, strSQLPiutang, strSQLInsertPiutang As String
    Public cmdPiutang As SqlCommand
    Public daPiutang As SqlDataAdapter
    Public drPiutang As SqlDataReader
    Public dvPiutang As DataView
    Public dtPiutang As New DataTable

    Public strSQLSupplier, strSQLInsertSupplier As String
    Public cmdSupplier As SqlCommand
    Public daSupplier As SqlDataAdapter
    Public drSupplier As SqlDataReader
    Public dvSupplier As DataView
    Public dtSupplier As New DataTable

    ''' <summary>
    ''' This group has no adapter or reader fields, only text, command, view and table; FBarang,
    ''' FMultiHarga, FMultiRange and Lokasi below are built the same way.
    ''' </summary>
    Public strSQLSupplierStartup, strSQLInsertSupplierStartup As String
    Public cmdSupplierStartup As SqlCommand
    Public dvSupplierStartup As DataView
    Public dtSupplierStartup As New DataTable

    Public strSQLHutang, strSQLInsertHutang As String
    Public cmdHutang As SqlCommand
    Public daHutang As SqlDataAdapter
    Public drHutang As SqlDataReader
    Public dvHutang As DataView
    Public dtHutang As New DataTable

    Public strSQLLR_By_HPP, strSQLInsertLR_By_HPP As String
    Public cmdLR_By_HPP As SqlCommand
    Public daLR_By_HPP As SqlDataAdapter
    Public drLR_By_HPP As SqlDataReader
    Public dvLR_By_HPP As DataView
    Public dtLR_By_HPP As New DataTable


    Public strSQLExported, strSQLInsertExported As String
    Public cmdExported As SqlCommand
    Public daExported As SqlDataAdapter
    Public drExported As SqlDataReader
    Public dvExported As DataView
    Public dtExported As New DataTable

    Public strSQLExported2, strSQLInsertExported2 As String
    Public cmdExported2 As SqlCommand
    Public daExported2 As SqlDataAdapter
    Public drExported2 As SqlDataReader
    Public dvExported2 As DataView
    Public dtExported2 As New DataTable


    Public strSQLExported3, strSQLInsertExported3 As String
    Public cmdExported3 As SqlCommand
    Public daExported3 As SqlDataAdapter
    Public drExported3 As SqlDataReader
    Public dvExported3 As DataView
    Public dtExported3 As New DataTable

    Public strSQLFBarang, strSQLInsertFBarang As String
    Public cmdFBarang As SqlCommand
    Public dvFBarang As DataView
    Public dtFBarang As New DataTable

    Public strSQLFMultiHarga, strSQLInsertFMultiHarga As String
    Public cmdFMultiHarga As SqlCommand
    Public dvFMultiHarga As DataView
    Public dtFMultiHarga As New DataTable


    Public strSQLFMultiRange, strSQLInsertFMultiRange As String
    Public cmdFMultiRange As SqlCommand
    Public dvFMultiRange As DataView
    Public dtFMultiRange As New DataTable

    Public strSQLBarang, strSQLInsertBarang As String
    Public cmdBarang As SqlCommand
    Public daBarang As SqlDataAdapter
    Public drBarang As SqlDataReader
    Public dvBarang As DataView
    Public dtBarang As New DataTable

    Public strSQLBarang2, strSQLInsertBarang2 As String
    Public cmdBarang2 As SqlCommand
    Public daBarang2 As SqlDataAdapter
    Public drBarang2 As SqlDataReader
    Public dvBarang2 As DataView
    Public dtBarang2 As New DataTable

    Public strSQLcboBarang, strSQLInsertcboBarang As String
    Public cmdcboBarang As SqlCommand
    Public dacboBarang As SqlDataAdapter
    Public drcboBarang As SqlDataReader
    Public dvcboBarang As DataView
    Public dtcboBarang As New DataTable

    Public strSQLBarangs, strSQLInsertBarangs As String
    Public cmdBarangs As SqlCommand
    Public daBarangs As SqlDataAdapter
    Public drBarangs As SqlDataReader
    Public dvBarangs As DataView
    Public dtBarangs As New DataTable

    ''' <summary>
    ''' Has a query text field but no insert text, unlike most groups around it.
    ''' </summary>
    Public strSQLDuplicate As String
    Public cmdDuplicate As SqlCommand
    Public daDuplicate As SqlDataAdapter
    Public drDuplicate As SqlDataReader
    Public dvDuplicate As DataView
    Public dtDuplicate As New DataTable

    Public strSQLLokasi As String
    Public cmdLokasi As SqlCommand
    Public dvLokasi As DataView
    Public dtLokasi As New DataTable

    ' Pengaturan Salesman
    Public strSQLSalesman As String
    Public cmdSalesman As SqlCommand
    Public daSalesman As SqlDataAdapter
    Public drSalesman As SqlDataReader
    Public dvSalesman As DataView
    Public dtSalesman As New DataTable

    Public strSQLHak_Akses As String
    Public cmdHak_Akses As SqlCommand
    Public daHak_Akses As SqlDataAdapter
    Public drHak_Akses As SqlDataReader
    Public dvHak_Akses As DataView
    Public dtHak_Akses As New DataTable

    ''' <summary>
    ''' Head groups add delete text beside the select and insert texts; the detail groups that
    ''' follow also add update text.
    ''' </summary>
    Public strSQLJualHead, strSQLInsertJualHead, strSQLDeleteJualHead As String
    Public cmdJualHead As SqlCommand
    Public daJualHead As SqlDataAdapter
    Public drJualHead As SqlDataReader
    Public dvJualHead As DataView
    Public dtJualHead As New DataTable

    Public strSQLPendingHead, strSQLInsertPendingHead, strSQLDeletePendingHead As String
    Public cmdPendingHead As SqlCommand
    Public daPendingHead As SqlDataAdapter
    Public drPendingHead As SqlDataReader
    Public dvPendingHead As DataView
    Public dtPendingHead As New DataTable

    Public strSQLJualDetail, strSQLInsertJualDetail, strSQLDeleteJualDetail, strSQLUpdateJualDetail As String
    Public cmdJualDetail As SqlCommand
    Public daJualDetail As SqlDataAdapter
    Public drJualDetail As SqlDataReader
    Public dvJualDetail As DataView
    Public dtJualDetail As New DataTable

    Public strSQLJualHeadOrder, strSQLInsertJualHeadOrder, strSQLDeleteJualHeadOrder As String
    Public cmdJualHeadOrder As SqlCommand
    Public daJualHeadOrder As SqlDataAdapter
    Public drJualHeadOrder As SqlDataReader
    Public dvJualHeadOrder As DataView
    Public dtJualHeadOrder As New DataTable

    Public strSQLJualDetailOrder, strSQLInsertJualDetailOrder, strSQLDeleteJualDetailOrder, strSQLUpdateJualDetailOrder As String
    Public cmdJualDetailOrder As SqlCommand
    Public daJualDetailOrder As SqlDataAdapter
    Public drJualDetailOrder As SqlDataReader
    Public dvJualDetailOrder As DataView
    Public dtJualDetailOrder As New DataTable

    ''' <summary>
    ''' No text, adapter or view fields share these prefixes here. The only dtJualDetailTemp field
    ''' is declared near the top without New.
    ''' </summary>
    Public cmdJualDetailTemp, cmdSumJualDetailTemp As SqlCommand


    '---Pembelian---------------------------------------------------------
    Public strSQLBeliHead, strSQLInsertBeliHead, strSQLDeleteBeliHead As String
    Public cmdBeliHead As SqlCommand
    Public daBeliHead As SqlDataAdapter
    Public drBeliHead As SqlDataReader
    Public dvBeliHead As DataView
    Public dtBeliHead As New DataTable

    Public strSQLBeliDetail, strSQLInsertBeliDetail, strSQLDeleteBeliDetail, strSQLUpdateBeliDetail As String
    Public cmdBeliDetail As SqlCommand
    Public daBeliDetail As SqlDataAdapter
    Public drBeliDetail As SqlDataReader
    Public dvBeliDetail As DataView
    Public dtBeliDetail As New DataTable

    Public strSQLBeliDetailTemp, strSQLInsertBeliDetailTemp, strSQLDeleteBeliDetailTemp, strSQLUpdateBeliDetailTemp As String
    Public cmdBeliDetailTemp As SqlCommand
    Public daBeliDetailTemp As SqlDataAdapter
    Public drBeliDetailTemp As SqlDataReader
    Public dvBeliDetailTemp As DataView
    Public dtBeliDetailTemp As New DataTable
    ''' <summary>
    ''' The sum command is a separate field from cmdBeliDetailTemp, so assigning one does not
    ''' replace the other; the same split recurs for PO, stock receipt, return and stock groups
    ''' below.
    ''' </summary>
    Public cmdSumBeliDetailTemp As SqlCommand

    '---PO Penerimaan-----------------------------------------------------
    Public strSQLPOHead, strSQLInsertPOHead, strSQLDeletePOHead As String
    Public cmdPOHead As SqlCommand
    Public daPOHead As SqlDataAdapter
    Public drPOHead As SqlDataReader
    Public dvPOHead As DataView
    Public dtPOHead As New DataTable

    Public strSQLPODetail, strSQLInsertPODetail, strSQLDeletePODetail, strSQLUpdatePODetail As String
    Public cmdPODetail As SqlCommand
    Public daPODetail As SqlDataAdapter
    Public drPODetail As SqlDataReader
    Public dvPODetail As DataView
    Public dtPODetail As New DataTable

    Public strSQLPODetailTemp, strSQLInsertPODetailTemp, strSQLDeletePODetailTemp, strSQLUpdatePODetailTemp As String
    Public cmdPODetailTemp As SqlCommand
    Public daPODetailTemp As SqlDataAdapter
    Public drPODetailTemp As SqlDataReader
    Public dvPODetailTemp As DataView
    Public dtPODetailTemp As New DataTable
    Public cmdSumPODetailTemp As SqlCommand

    '--- Penerimaan Barang--------------------------------------------------
    Public strSQLPStockHead, strSQLInsertPStockHead, strSQLDeletePStockHead As String
    Public cmdPStockHead As SqlCommand
    Public daPStockHead As SqlDataAdapter
    Public drPStockHead As SqlDataReader
    Public dvPStockHead As DataView
    Public dtPStockHead As New DataTable

    Public strSQLPStockDetail, strSQLInsertPStockDetail, strSQLDeletePStockDetail, strSQLUpdatePStockDetail As String
    Public cmdPStockDetail As SqlCommand
    Public daPStockDetail As SqlDataAdapter
    Public drPStockDetail As SqlDataReader
    Public dvPStockDetail As DataView
    Public dtPStockDetail As New DataTable

    Public strSQLPStockDetailTemp, strSQLInsertPStockDetailTemp, strSQLDeletePStockDetailTemp, strSQLUpdatePStockDetailTemp As String
    Public cmdPStockDetailTemp As SqlCommand
    Public daPStockDetailTemp As SqlDataAdapter
    Public drPStockDetailTemp As SqlDataReader
    Public dvPStockDetailTemp As DataView
    Public dtPStockDetailTemp As New DataTable
    Public cmdSumPStockDetailTemp As SqlCommand

    '-----Montor Memo Transfer-------------
    Public strSQLStock_Transfer, strSQLInsertStock_Transfer, strSQLDeleteStock_Transfer As String
    Public cmdStock_Transfer As SqlCommand
    Public daStock_Transfer As SqlDataAdapter
    Public drStock_Transfer As SqlDataReader
    Public dvStock_Transfer As DataView
    Public dtStock_Transfer As New DataTable

    Public strSQLStock_Transfer_Head, strSQLInsertStock_Transfer_Head, strSQLDeleteStock_Transfer_Head As String
    Public cmdStock_Transfer_Head As SqlCommand
    Public daStock_Transfer_Head As SqlDataAdapter
    Public drStock_Transfer_Head As SqlDataReader
    Public dvStock_Transfer_Head As DataView
    Public dtStock_Transfer_Head As New DataTable

    Public strSQLPecahStock, strSQLInsertPecahStock, strSQLDeletePecahStock As String
    Public cmdPecahStock As SqlCommand
    Public daPecahStock As SqlDataAdapter
    Public drPecahStock As SqlDataReader
    Public dvPecahStock As DataView
    Public dtPecahStock As New DataTable

    Public strSQLReturBeli, strSQLInsertReturBeli, strSQLDeleteReturBeli, strSQLUpdateReturBeli As String
    Public cmdReturBeli As SqlCommand
    Public daReturBeli As SqlDataAdapter
    Public drReturBeli As SqlDataReader
    Public dvReturBeli As DataView
    Public dtReturBeli As New DataTable
    Public cmdSumReturBeli As SqlCommand

    Public strSQLReturBeliHead, strSQLInsertReturBeliHead, strSQLDeleteReturBeliHead, strSQLUpdateReturBeliHead As String
    Public cmdReturBeliHead As SqlCommand
    Public daReturBeliHead As SqlDataAdapter
    Public drReturBeliHead As SqlDataReader
    Public dvReturBeliHead As DataView
    Public dtReturBeliHead As New DataTable
    Public cmdSumReturBeliHead As SqlCommand

    Public strSQLReturJual, strSQLInsertReturJual, strSQLDeleteReturJual, strSQLUpdateReturJual As String
    Public cmdReturJual As SqlCommand
    Public daReturJual As SqlDataAdapter
    Public drReturJual As SqlDataReader
    Public dvReturJual As DataView
    Public dtReturJual As New DataTable
    Public cmdSumReturJual As SqlCommand

    Public strSQLReturJualHead, strSQLInsertReturJualHead, strSQLDeleteReturJualHead, strSQLUpdateReturJualHead As String
    Public cmdReturJualHead As SqlCommand
    Public daReturJualHead As SqlDataAdapter
    Public drReturJualHead As SqlDataReader
    Public dvReturJualHead As DataView
    Public dtReturJualHead As New DataTable
    Public cmdSumReturJualHead As SqlCommand

    Public strSQLAturStock, strSQLInsertAturStock, strSQLDeleteAturStock, strSQLUpdateAturStock As String
    Public cmdAturStock As SqlCommand
    Public daAturStock As SqlDataAdapter
    Public drAturStock As SqlDataReader
    Public dvAturStock As DataView
    Public dtAturStock As New DataTable

    Public strSQLStock, strSQLInsertStock, strSQLDeleteStock, strSQLUpdateStock As String
    Public cmdStock As SqlCommand
    Public daStock As SqlDataAdapter
    Public drStock As SqlDataReader
    Public dvStock As DataView
    Public dtStock As New DataTable
    Public cmdSumStock As SqlCommand

    ' Stock Kritis
    Public strSQLStock_Kritis, strSQLInsertStock_Kritis, strSQLDeleteStock_Kritis, strSQLUpdateStock_Kritis As String
    Public cmdStock_Kritis As SqlCommand
    Public daStock_Kritis As SqlDataAdapter
    Public drStock_Kritis As SqlDataReader
    Public dvStock_Kritis As DataView
    Public dtStock_Kritis As New DataTable
    Public cmdSumStock_Kritis As SqlCommand

    ' Stock Dead
    Public dtStock_Dead As New DataTable


    '--- Penyesuaian Stok--------------------------------------------------
    Public strSQLBy_Op, strSQLInsertBy_Op As String
    Public cmdBy_Op As SqlCommand
    Public daBy_Op As SqlDataAdapter
    Public drBy_Op As SqlDataReader
    Public dvBy_Op As DataView
    Public dtBy_Op As New DataTable

    ' Buat Kwitansi Jurnal
    Public List_Type, Jurnal_Type As String
    Public intResponse As Integer
    Public objDataReader As SqlDataReader

    ''' <summary>
    ''' MTanggal starts at DateTime.MinValue and Posted starts False until code assigns them.
    ''' </summary>
    Public MTanggal As Date
    Public Posted As Boolean

    ''' <summary>
    ''' cmdTemp and cmdDetail start as Nothing; dtTemp and dtDetail on the line after are two
    ''' separate new tables, because As New applies to each name.
    ''' </summary>
    Public cmdTemp, cmdDetail As SqlCommand
    Public daTemp, daDetail As SqlDataAdapter
    Public dtTemp, dtDetail As New DataTable

    ' Kwitansi Jurnal
    Public objCommand1 As SqlCommand
    Public objDataAdapter1 As SqlDataAdapter
    Public objDataReader1 As SqlDataReader
    ''' <summary>
    ''' A second set parallel to objDataSet and objDataTable; these are separate instances, so
    ''' filling one set leaves the other untouched.
    ''' </summary>
    Public objDataSet1 As New DataSet
    Public objDataTable1 As New DataTable
    Public StrSQL1 As String
    Public objDataView1 As DataView

    ' NOTE : Jurnal
    Public cmdJurnal, cmdDelJurnal, cmdInsJurnal As SqlCommand
    Public daJurnal As SqlDataAdapter
    Public drJurnal As SqlDataReader
    Public StrSQLInsertJurnal, StrSQLUpdateJurnal, StrSQLDeleteJurnal As String
    Public dtJurnal As New DataTable
    Public dvJurnal As DataView

    Public cmdJurnal_Detail_Temp As SqlCommand
    Public daJurnal_Detail_Temp As SqlDataAdapter
    Public drJurnal_Detail_Temp As SqlDataReader
    Public StrSQLInsertJurnal_Detail_Temp, StrSQLUpdateJurnal_Detail_Temp, StrSQLDeleteJurnal_Detail_Temp As String
    Public dtJurnal_Detail_Temp As New DataTable
    Public dvJurnal_Detail_Temp As DataView

    Public cmdJurnal_Detail As SqlCommand
    Public daJurnal_Detail As SqlDataAdapter
    Public drJurnal_Detail As SqlDataReader
    Public StrSQLInsertJurnal_Detail, StrSQLUpdateJurnal_Detail, StrSQLDeleteJurnal_Detail As String
    Public dtJurnal_Detail As New DataTable
    Public dvJurnal_Detail As DataView

    Public cmdJurnal_Head As SqlCommand
    Public daJurnal_Head As SqlDataAdapter
    Public drJurnal_Head As SqlDataReader
    Public StrSQLJurnal_Head, StrSQLInsertJurnal_Head, StrSQLUpdateJurnal_Head, StrSQLDeleteJurnal_Head As String
    Public dtJurnal_Head As New DataTable
    Public dvJurnal_Head As DataView
    Public cmdSumJurnal As SqlCommand
    ''' <summary>
    ''' Both are Int32 and start at 0 until assigned.
    ''' </summary>
    Public StatusDebet As Int32
    Public StatusKredit As Int32


    ' NOTE : Begin Chart Of Account
    Public strSQLAkun As String
    Public cmdAkun As SqlCommand
    Public dvAkun As DataView
    Public dtAkun As New DataTable
    ' NOTE : Detail Akun
    Public strSQLInsertDAkun, strSQLUpdateDAkun As String
    Public cmdDAkun As SqlCommand
    Public daDAkun As SqlDataAdapter
    Public drDAkun As SqlDataReader
    Public dvDAkun As DataView
    Public dtDAkun As New DataTable
    ' NOTE : Akun Bank
    Public strSQLAkunBank As String
    Public cmdAkunBank As SqlCommand
    Public dvAkunBank As DataView
    Public dtAkunBank As New DataTable
    ' NOTE : Detail Akun
    Public strSQLInsertDAkunBank, strSQLUpdateDAkunBank As String
    Public cmdDAkunBank As SqlCommand
    Public daDAkunBank As SqlDataAdapter
    Public drDAkunBank As SqlDataReader
    Public dvDAkunBank As DataView
    Public dtDAkunBank As New DataTable
    ' NOTE : Kategori Akun
    Public strSQLAkunCategory As String
    Public cmdAkunCategory As SqlCommand
    Public daAkunCategory As SqlDataAdapter
    Public drAkunCategory As SqlDataReader
    Public dvAkunCategory As DataView
    Public dtAkunCategory As New DataTable
    ' NOTE : Golongan Akun
    Public strSQLAkunGroup As String
    Public cmdAkunGroup As SqlCommand
    Public daAkunGroup As SqlDataAdapter
    Public drAkunGroup As SqlDataReader
    Public dvAkunGroup As DataView
    Public dtAkunGroup As New DataTable
    ' NOTE : Akun Header
    Public strSQLAkunHeader As String
    Public cmdAkunHeader As SqlCommand
    Public daAkunHeader As SqlDataAdapter
    Public drAkunHeader As SqlDataReader
    Public dvAkunHeader As DataView
    Public dtAkunHeader As New DataTable
    Public StatusAkun As String

    Public cmdProyek As SqlCommand
    Public daProyek As SqlDataAdapter
    Public strSQLProyek As String
    ''' <summary>
    ''' As with dsDokter and dtDokter, the DataSet and the DataTable are independent objects.
    ''' </summary>
    Public dsProyek As New DataSet
    Public dtProyek As New DataTable

    ' NOTE: Khusus Lokasi Report
    Public LokasiReport As String
    ''' <summary>
    ''' The Crystal Reports parameter fields start as Nothing. Because they are shared, whatever one
    ''' report assigns stays until another report replaces it.
    ''' </summary>
    Public crParameterDiscreteValue As ParameterDiscreteValue
    Public crParameterFieldDefinitions As ParameterFieldDefinitions
    Public crParameterFieldLocation As ParameterFieldDefinition
    Public crParameterValues As ParameterValues
    ''' <summary>
    ''' These three objects are created once and shared. Server and login values set on
    ''' crConnectionInfo stay in place for the next report until they are overwritten.
    ''' </summary>
    Public crtableLogoninfos As New TableLogOnInfos
    Public crtableLogoninfo As New TableLogOnInfo
    Public crConnectionInfo As New ConnectionInfo
    ''' <summary>
    ''' Both stay Nothing until assigned, for example from a ReportDocument's Database.Tables.
    ''' </summary>
    Public CrTables As Tables
    Public CrTable As Table
    ''' <summary>
    ''' A single ReportDocument shared by every caller; loading another report through this field
    ''' replaces the report it held.
    ''' </summary>
    Public cryRpt As New ReportDocument


End Module
