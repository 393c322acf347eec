' Declares the shared fields of the Sales_Multi form, which derives from the DotNetBar
' Office2007Form. The fields fall into five groups: the controls, the sales-transaction state, the
' SQL objects for the sale detail table, the payment-service values and the XMPP connection state.
' Every field starts at its type default: Nothing, False or 0.
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to each control's events, and assigning a new instance
    ''' to one of these fields moves the handlers to that new instance.
    ''' </summary>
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
    ''' The worker's DoWork runs off the UI thread, so it must not touch controls such as lblExp
    ''' directly. ProgressChanged and RunWorkerCompleted are raised on the thread that started it.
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
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboSatuan As System.Windows.Forms.ComboBox

    Public EditMode As Boolean
    Public Kas_ID As String
    ''' <summary>
    ''' In a VB declaration list, the As clause covers every name before it, so Pembayaran and
    ''' Jenis_Sales are both String. The same holds for the lists on the later lines.
    ''' </summary>
    Public Pembayaran, Jenis_Sales As String
    Public Pending As Boolean
    Private Status_Trx As String
    ''' <summary>
    ''' Subtotal is Double (Subtotal2 to Sisa are declared in pieces .7 and .11). Double arithmetic
    ''' rounds in binary: 0.1 + 0.2 gives 0.30000000000000004.
    ''' Money totals should therefore be rounded before they are compared or shown.
    ''' </summary>
    Private Subtotal As Double
    Public Berat As Double
    Public strIDx As String
    Private DGX_DEL As String
    Private Stock As Double
    Private Stocked As Boolean
    Private Sat_Goss As Double
    Public Qty As Double
    Private Status_Jurnal As String
    Private Total, TotalHPP As Double
    Private Jenis As Integer
    Public CardStatus As Boolean
    Private HeadStatus As Boolean
    Private ShowDisc As Double
    Private Adding As Boolean
    Private Idx As Integer
    Private OldQty, OldSubHPP, OldSubTotal, OldSubDisc As Double
    ''' <summary>
    ''' All four of these names are String, so Harga is text while HargaLama and HargaBaru hold
    ''' Double values.
    ''' </summary>
    Private KodeBrg, Harga, OldTipeHarga, StatusHarga As String
    Private HargaLama, HargaBaru As Double
    Public NonBKP As Double
    Private Stock_New As Double
    Private Kode_Stock As String
    Private Stock_Changed As Double
    Public Qty_Lama As Double
    Private H_Standard As Double
    Private Point_Enabled As Boolean
    Public Sumber As String
    Private KBP, Incoming_Source As String
    Private Harga_Promo, Qty_Promo As Double
    Public Qty_Multi As Double
    Public Satuan As String
    Public Saldo_Piutang As Double
    Public Satuan2 As String
    Public Konversi As Double
    ''' <summary>
    ''' The SQL text for the select, insert, delete and update statements is kept apart from the
    ''' command, adapter, reader and view objects declared below.
    ''' </summary>
    Private strSQLJualDetailTemp As String
    Private strSQLInsertJualDetailTemp As String
    Private strSQLDeleteJualDetailTemp As String
    Private strSQLUpdateJualDetailTemp As String
    Private cmdJualDetailTemp As SqlCommand
    Private daJualDetailTemp As SqlDataAdapter
    ''' <summary>
    ''' An open SqlDataReader keeps its connection busy until it is closed, and other commands on
    ''' that connection fail meanwhile unless MARS is enabled.
    ''' </summary>
    Private drJualDetailTemp As SqlDataReader
    ''' <summary>
    ''' A DataView filters and sorts the rows of its DataTable as a view over that table.
    ''' </summary>
    Private dvJualDetailTemp As DataView
#Region "PPOB Parameters"
    Private pass As String
    Private signature As String
    Private URL As String
    Private URL_Bill As String
    Private Result As String
    ''' <summary>
    ''' InquiryResult stays Nothing until it is assigned, so it must be checked before any rows are
    ''' read.
    ''' </summary>
    Private InquiryResult As DataTable
    Private PaymentResponse As String
    Public Tipe As String
#End Region

#Region "XMPP Parameters"
    Private doc As System.Xml.XmlDocument
    Private dtResponse As DataTable
    Private dtResponsePrepaid As DataTable
    ''' <summary>
    ''' CekCount starts at 0 as an Integer.
    ''' </summary>
    Private CekCount As Integer
    Private xmpp As agsXMPP.XmppClientConnection
    Private Incoming As String
    Private outMessage As String
    Private _Wait As Int32
#End Region
End Class
