' Holds the designer-declared controls and the per-instance state of a partial form class built on
' the DotNetBar Office2007Form base. The controls are declared WithEvents so that handler methods
' in the class can attach to their events through Handles clauses. The other fields are state that
' the instance's methods share: status strings, relation flags, price and cost values, file paths,
' and SQL command, adapter, reader, table and view references.
Imports System.Data.SqlClient
Imports ExcelLibrary.SpreadSheet
Imports System.ComponentModel
Imports Newtonsoft.Json


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Barang
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field below is Nothing until assigned, and assigning a new control to it
    ''' moves any Handles-declared handlers over to that control.
    ''' </summary>
    Friend WithEvents chkShowMemberPrice As System.Windows.Forms.CheckBox
    Friend WithEvents FlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelBasicInfo As System.Windows.Forms.Panel
    Friend WithEvents PanelIndikasi As System.Windows.Forms.Panel
    Friend WithEvents chkShowAdvance As System.Windows.Forms.CheckBox
    Friend WithEvents PanelAdvance As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents imgButton As System.Windows.Forms.ImageList
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblDummy As System.Windows.Forms.Label
    Friend WithEvents btnSmall As System.Windows.Forms.ImageList
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents calcHPP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents calcPPN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOngkosKerja As System.Windows.Forms.Button

    Dim Status As String
    Dim Kode_Awal As String
    Dim Status_Textbox As String
    ''' <summary>
    ''' Six Boolean flags, declared across two lines, each starting as False until set.
    ''' </summary>
    Dim RelationJual, RelationBeli, RelationReturJual As Boolean
    Dim RelationReturBeli, RelationPenyesuaianStok, RelationPerubahanHPP As Boolean
    ''' <summary>
    ''' HPP is a Double, while the Harga fields are Integer and can hold only whole numbers.
    ''' </summary>
    Dim HPP As Double
    Dim Harga As Integer
    Dim Harga_G As Integer
    Dim Harga_GS As Integer
    Dim Harga_DO As Integer
    ''' <summary>
    ''' Form_Status and Lenght are Public, so code outside the class can read and set them directly.
    ''' </summary>
    Public Form_Status As String
    Public Lenght As String

    Private StatusLokasi As String
    Private Source2 As String

    ''' <summary>
    ''' The category command and adapter are Nothing until assigned; the category table is created here
    ''' and filled by Populate_Jenis.
    ''' </summary>
    Dim cmdJenis As SqlCommand
    Dim daJenis As SqlDataAdapter
    Dim dtJenis As New DataTable

    Dim CSVPath As String
    Dim ExcelPath As String

    Dim Duplikat_Baru As Boolean
    ''' <summary>
    ''' HPP_Lama and HPP_Baru share HPP's Double type, so values can pass between them without
    ''' conversion.
    ''' </summary>
    Dim HPP_Lama, HPP_Baru As Double

    Dim MultiHarga As Boolean
    Private Source As String

    ''' <summary>
    ''' These Public data-access fields start as Nothing and must be assigned before use; an open
    ''' SqlDataReader keeps its connection busy until it is closed.
    ''' </summary>
    Public cmdBrgUploaded As SqlCommand
    Public daBrgUploaded As SqlDataAdapter
    Public drBrgUploaded As SqlDataReader
    Public dtBrgUploaded As DataTable
    Public dvBrgUploaded As DataView

End Class
