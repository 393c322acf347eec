' Declares the controls and shared state of the Sales form, a DotNetBar Office2007Form whose class
' is split across partial files. Every control field is declared WithEvents, so event handlers
' elsewhere in the class can bind to it with Handles clauses. Those handlers can share values
' through the class-level fields declared below. Fields declared with Dim at class level are
' private, the same as those declared Private. Until code assigns them, numeric fields start at 0,
' Booleans at False, and strings and object references at Nothing, so code that reads them first
' must allow for those defaults.
Imports DevComponents.DotNetBar
Imports Brirovia.Utils
Imports ExcelLibrary.SpreadSheet
Imports System.Net.Mail
Imports MessagingToolkit.QRCode.Codec
Imports System.Data.SqlClient
Imports EpsonStatusAPI
Imports System.ComponentModel
Imports GenCode128
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports tik4net
Imports tik4net.Api
Imports tik4net.Objects
Imports tik4net.Objects.Ip
Imports tik4net.Objects.Queue
Imports tik4net.Objects.Ip.Dhcp
Imports tik4net.Objects.Interface
Imports tik4net.Objects.System
Imports System.Net.Sockets

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a different control to one of these fields detaches the
    ''' Handles-bound handlers from the old instance and attaches them to the new one, so handlers
    ''' always follow whatever instance the field currently holds.
    ''' </summary>
    Friend WithEvents txtGrandTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtSatuanGrosir As System.Windows.Forms.TextBox
    Friend WithEvents txtHPP As System.Windows.Forms.TextBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BayarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TutupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSisa As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBayar As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDisc As System.Windows.Forms.TextBox
    Friend WithEvents ItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtAlamat As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNama_C As System.Windows.Forms.TextBox
    Friend WithEvents txtKode_C As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GrpMember As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSatuanStandard As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Windows Forms makes radio buttons that share one parent container mutually exclusive, so
    ''' when both sit in the same container at most one of rdoPercent and rdoRP is checked.
    ''' </summary>
    Friend WithEvents rdoPercent As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRP As System.Windows.Forms.RadioButton
    Friend WithEvents txtDisc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtHarga As System.Windows.Forms.TextBox
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNoFak As System.Windows.Forms.TextBox
    Friend WithEvents chkQty As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisc As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Both Timer fields are Windows Forms timers, whose Tick events run on the UI thread, so their
    ''' handlers may update controls directly but keep the form unresponsive while they run.
    ''' </summary>
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents txtJurnal_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalHPP As System.Windows.Forms.TextBox
    Friend WithEvents btnPoint As System.Windows.Forms.Button
    Friend WithEvents lblNaper As System.Windows.Forms.Label
    Friend WithEvents mnuTukarPoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents btnCariBarang As System.Windows.Forms.Button
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalBrg As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTotalJasa As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DataGridViewX is the DotNetBar grid built on DataGridView, so standard DataGridView rows,
    ''' cells and events apply to it and to DGX_Customer.
    ''' </summary>
    Friend WithEvents DGX As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDisc2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSubtotal As System.Windows.Forms.Label
    ''' <summary>
    ''' Although the name carries a text-box prefix, this is a ComboBox, so code works with it
    ''' through ComboBox members such as Text, Items and SelectedItem.
    ''' </summary>
    Friend WithEvents txtKodeBarang As System.Windows.Forms.ComboBox
    Friend WithEvents cboTipe As System.Windows.Forms.ComboBox
    Friend WithEvents btnCheckBalance As System.Windows.Forms.Button
    Friend WithEvents btnPay As System.Windows.Forms.Button
    Friend WithEvents btnPriceList As System.Windows.Forms.Button
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents btnTopup As System.Windows.Forms.Button
    Friend WithEvents lblKodePulsa As System.Windows.Forms.Label
    Friend WithEvents btnCek As System.Windows.Forms.Button
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtKodePulsa As System.Windows.Forms.TextBox
    Friend WithEvents RTBResponse As System.Windows.Forms.RichTextBox
    Friend WithEvents txtReff_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtReff_ID_Postpaid As System.Windows.Forms.TextBox
    Friend WithEvents TimerCekStatus As System.Windows.Forms.Timer
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents btnNewReff_ID As System.Windows.Forms.Button
    Friend WithEvents btnNewReff_ID_Postpaid As System.Windows.Forms.Button

    Friend WithEvents DGX_Customer As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents btnFinance As System.Windows.Forms.Button
    Friend WithEvents btnInternetTV As System.Windows.Forms.Button
    Friend WithEvents btnPDAM As System.Windows.Forms.Button
    Friend WithEvents btnPBB As System.Windows.Forms.Button
    Friend WithEvents btnPascaBayar As System.Windows.Forms.Button
    Friend WithEvents btnPrabayar As System.Windows.Forms.Button
    ''' <summary>
    ''' A BackgroundWorker raises DoWork on a thread-pool thread, so lblExp and other controls must
    ''' not be touched there. Its ProgressChanged and RunWorkerCompleted events run on the thread
    ''' that started it when that is the UI thread, which makes them the place for control updates.
    ''' </summary>
    Friend WithEvents BW_Expired As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblExp As System.Windows.Forms.Label
    Friend WithEvents RefreshDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtNamaDokter As System.Windows.Forms.TextBox
    Friend WithEvents grpDokter As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindDokter As System.Windows.Forms.Button
    Friend WithEvents txtAlamatDokter As System.Windows.Forms.TextBox
    Friend WithEvents txtKodeDokter As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents stripHutang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stripSalesman As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboSatuan As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' A single ToolTip component can serve many controls; each control's text is registered on it
    ''' with SetToolTip rather than set on the control itself.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents OngkosKerjaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanduanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkAutoShow As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Public fields are reachable by any code holding the form instance, so they can be set on a
    ''' new Sales before it is shown. Until then EditMode and Pending read False and Kas_ID reads
    ''' Nothing.
    ''' </summary>
    Public EditMode As Boolean
    Public Kas_ID As String

    Public Pembayaran As String
    Public Jenis_Sales As String
    Public Pending As Boolean

    Dim Status_Trx As String

    ''' <summary>
    ''' Class-level Doubles keep their values across events until reassigned, so a calculation that
    ''' starts from one of them sees whatever the previous event left rather than zero.
    ''' </summary>
    Private Subtotal As Double
    Private Subtotal2 As Double
    Private SubHPP As Double
    Private Harga2 As Double
    Private Disc As Double
    Private Disc2 As Double
    Private SubDiscount1 As Double
    Private SubDiscount As Double

    Private Bayar As Double
    Private Sisa As Double

    Public Berat As Double
    Public strIDx As String
    Dim DGX_DEL As String
    Dim Stock As Double
    Dim Stocked As Boolean
    Dim Sat_Goss As Double


    Public Qty As Double

    Private Status_Jurnal As String
    Private Total As Double
    Private TotalHPP As Double
    Private Jenis As Integer

    Public CardStatus As Boolean
    Private HeadStatus As Boolean
    Private ShowDisc As Double
    Private Adding As Boolean

    ''' <summary>
    ''' Idx starts at 0, which is also a valid grid row index, so a zero here cannot by itself show
    ''' that no row has been chosen.
    ''' </summary>
    Private Idx As Integer
    Private OldQty As Double
    Private OldSubHPP As Double
    Private OldSubTotal As Double
    Private OldSubDisc As Double
    Dim KodeBrg As String
    Dim Harga As String
    Private OldTipeHarga As String
    Private StatusHarga As String
    Private HargaLama As Double
    Private HargaBaru As Double
    Public NonBKP As Double
    Private Stock_New As Double
    Private Kode_Stock As String
    Private Stock_Changed As Double
    Public Qty_Lama As Double
    Dim H_Standard As Double
    Dim HPPStandard As Double

    Dim Point_Enabled As Boolean

    Public Sumber As String

    Dim KBP As String

    Dim Harga_Promo As Double
    Dim Qty_Promo As Double

    Dim Incoming_Source As String

    Public Qty_Multi As Double
    Public Satuan As String

    Private Harga_Gab As Double

    Public Saldo_Piutang As Double

    Public Satuan2 As String
    Public Konversi As Double

    ''' <summary>
    ''' The command, adapter and reader are held as fields so one instance can be reused across
    ''' calls. A SqlDataReader keeps its connection busy until it is closed, and a connection
    ''' without MARS allows only one open reader at a time.
    ''' </summary>
    Private strSQLJualDetailTemp As String
    Private strSQLInsertJualDetailTemp As String
    Private strSQLDeleteJualDetailTemp As String
    Private strSQLUpdateJualDetailTemp As String

    Private cmdJualDetailTemp As System.Data.SqlClient.SqlCommand
    Private daJualDetailTemp As System.Data.SqlClient.SqlDataAdapter
    Private drJualDetailTemp As System.Data.SqlClient.SqlDataReader
    ''' <summary>
    ''' A DataView filters and sorts the rows of an underlying DataTable without copying them, so
    ''' edits made through the view change that table.
    ''' </summary>
    Private dvJualDetailTemp As System.Data.DataView

    Dim Incoming As String
    Dim pass As String
    Dim signature As String
    Dim URL As String
    Dim URL_Bill As String
    Dim Result As String
    ''' <summary>
    ''' These DataTable fields stay Nothing until code assigns them, so reading their Rows or
    ''' Columns before then throws a NullReferenceException.
    ''' </summary>
    Dim InquiryResult As DataTable
    Dim PaymentResponse As String
    Public Tipe As String

    ''' <summary>
    ''' The XmlDocument stays Nothing until an instance is created and loaded, so calls on it before
    ''' that fail.
    ''' </summary>
    Dim doc As Xml.XmlDocument

    Dim dtResponse As DataTable
    Dim dtResponsePrepaid As DataTable

    ''' <summary>
    ''' CekCount starts at 0 and, as a field, keeps its count across events until code resets it.
    ''' </summary>
    Dim CekCount As Integer

End Class
