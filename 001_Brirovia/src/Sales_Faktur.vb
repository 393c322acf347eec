' Declares the state of a Windows Forms window built on DotNetBar's Office2007Form. It holds
' WithEvents references to grid, combo box, text box, label, button, check box, group box and menu
' item controls. It also holds fields for amounts, quantities, status strings, Boolean flags and
' ADO.NET SQL objects. Apart from the constant at the end, nothing is given a value here, so
' Double fields start at 0, Booleans at False, and String and object fields at Nothing.
Imports System.Data.SqlClient
Imports System.Threading
Imports DevComponents.DotNetBar.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Sales_Faktur
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls with Handles clauses. Friend makes
    ''' them reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents DGX As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents btnCariBarang As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDisc2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtGrandTotal is a Label despite its prefix, so the user can read its Text but cannot type
    ''' into it.
    ''' </summary>
    Friend WithEvents txtGrandTotal As System.Windows.Forms.Label
    Friend WithEvents lblNaper As System.Windows.Forms.Label
    ''' <summary>
    ''' txtNamaBarang and txtKodeBarang are ComboBoxes despite the txt prefix, so they offer Items
    ''' and SelectedIndex as well as Text.
    ''' </summary>
    Friend WithEvents txtNamaBarang As System.Windows.Forms.ComboBox
    Friend WithEvents txtKodeBarang As System.Windows.Forms.ComboBox
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents btnCariOrder As System.Windows.Forms.Button
    Friend WithEvents mnuCariMember As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCariBarang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCariOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboSalesman As System.Windows.Forms.ComboBox
    Friend WithEvents txtHPP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboHarga As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboPPN As System.Windows.Forms.ComboBox
    Friend WithEvents txtDiscAkhir As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents DiscAkhirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCariMember2 As System.Windows.Forms.Button
    Friend WithEvents btnBayar As System.Windows.Forms.Button
    Friend WithEvents btnDisc As System.Windows.Forms.Button
    Friend WithEvents btnCariOrder2 As System.Windows.Forms.Button
    Friend WithEvents btnCariBarang2 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSisaLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DGXHistory is a second DataGridViewX, separate from DGX, so each grid keeps its own rows and
    ''' columns.
    ''' </summary>
    Friend WithEvents DGXHistory As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents chkHistory As System.Windows.Forms.CheckBox
    Friend WithEvents cboSatuan As System.Windows.Forms.ComboBox
    Friend WithEvents txtHarga As System.Windows.Forms.TextBox
    Friend WithEvents lblPersen As System.Windows.Forms.Label
    Friend WithEvents lblSubtotal As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label

#Region "Property & Variable"
    ''' <summary>
    ''' Public fields have no property logic, so another form can set them directly, and they take
    ''' no validation.
    ''' </summary>
    Public Kas_ID As String
    Public Jenis_Sales As String
    Public Edited As Boolean
    Dim Status_Trx As String
    ''' <summary>
    ''' Each amount field is a Double and holds 0 until code assigns it.
    ''' </summary>
    Dim Subtotal As Double
    Dim SubHPP As Double
    Dim Harga2 As Double
    Dim Disc As Double
    Dim Disc2 As Double
    Dim SubDiscount1 As Double
    Dim SubDiscount As Double
    Dim Bayar As Double
    Dim Sisa As Double
    Dim Berat As Double
    Public strIDx As String
    Dim DGX_DEL As String
    Dim Stock As Double
    Dim Stocked As Boolean
    Dim Sat_Goss As Double
    Dim Qty As Double
    Dim Status_Jurnal As String
    Dim Total As Double
    Dim TotalHPP As Double
    Dim GrandTotal As Double
    Dim TotalSebelumDiscAkhir As Double
    Dim Point_Enabled As Boolean
    Public Sumber As String
    Public Pay As Double
    Dim Status_Bayar As String
    Public Kembali As Double

    'Transaction
    Dim Jenis As Integer
    ''' <summary>
    ''' Adding, EditDG, HeadStatus and StatusLokasi are Booleans that stay False until assigned.
    ''' </summary>
    Dim Adding As Boolean
    Dim Idx As Integer
    Dim OldQty As Double
    Dim OldSubHPP As Double
    Dim OldSubTotal As Double
    Dim OldSubDisc As Double
    Dim StatusHarga As String
    Dim HargaLama As Double
    Dim HargaBaru As Double
    Dim StatusLokasi As Boolean
    Public Status_Sales As String
    Dim EditDG As Boolean
    Dim HeadStatus As Boolean
    Dim Stock_New As Double
    Dim Kode_Stock As String
    Dim Stock_Changed As Double
    Dim Lokasi As String
    Dim NonBKP As Double

    ''' <summary>
    ''' SQL text is kept in String fields, separate from the SqlCommand, SqlDataAdapter and DataView
    ''' fields below. Every one of them is Nothing until assigned.
    ''' </summary>
    Dim strSQLJualDetailTempF As String
    Dim strSQLInsertJualDetailTempF As String
    Dim strSQLDeleteJualDetailTempF As String
    Dim strSQLUpdateJualDetailTempF As String

    Dim cmdJualDetailTempF As SqlCommand
    Dim daJualDetailTempF As SqlDataAdapter
    ''' <summary>
    ''' An open SqlDataReader holds its connection until it is closed. Unless MARS is enabled,
    ''' another command cannot run on that same connection in the meantime.
    ''' </summary>
    Dim drJualDetailTempF As SqlDataReader
    ''' <summary>
    ''' A DataView filters and sorts the rows of an underlying DataTable without copying them.
    ''' </summary>
    Dim dvJualDetailTempF As DataView
    Dim cmdSumJualDetailTempF As SqlCommand

    'Limit
    Dim SisaLimit As Double
    Public Qty_Lama As Double

    Dim Qty_Multi As Double
    Dim Harga_Gab As Double

    Dim Satuan2 As String
    Dim Konversi As Double
    Dim H_Standard As Double
    Dim HPPStandard As Double

    Dim ShowDisc As Double

    ''' <summary>
    ''' Private and Const, so only Sales_Faktur code can read it, and its value of 7 is fixed at
    ''' compile time.
    ''' </summary>
    Private Const MAX_LEN_QTY As Integer = 7
#End Region
End Class
