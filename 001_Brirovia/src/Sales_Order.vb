' Declares part of a sales order form built on a DotNetBar Office2007Form. It holds the form's
' disposal logic, its event-bound controls, a set of Double, String and Boolean fields for order
' totals and edit state, and the SQL command strings and ADO.NET objects for a detail table. The
' constructor only builds the controls, and the fields take their values later.
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Sales_Order
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base class dispose the form even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose(True), not during
            ' finalization, and the Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls. Reassigning one of
    ''' these fields moves its handlers to the new control.
    ''' </summary>
    Friend WithEvents lblBayar As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDisc2 As System.Windows.Forms.TextBox
    Friend WithEvents txtGrandTotal As System.Windows.Forms.Label
    Friend WithEvents lblNaper As System.Windows.Forms.Label
    Friend WithEvents txtNamaBarang As System.Windows.Forms.ComboBox
    Friend WithEvents txtKodeBarang As System.Windows.Forms.ComboBox
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dtKirim As System.Windows.Forms.DateTimePicker
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuCariMember As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCariBarang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboSalesman As System.Windows.Forms.ComboBox
    Friend WithEvents txtHPP As System.Windows.Forms.TextBox
    Friend WithEvents cboHarga As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSisaLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtBerat As System.Windows.Forms.TextBox

#Region " PUBLIC VARIABLES "

    ''' <summary>
    ''' Jenis_Sales, strIDx, Pay and Kembali are Public, so code outside the form can read and set
    ''' them. The remaining state fields are Private.
    ''' </summary>
    Public Jenis_Sales As String
    Private Status_Trx As String
    Private Subtotal As Double
    Private SubHPP As Double
    Private Harga2 As Double
    Private Disc As Double
    Private Disc2 As Double
    Private SubDiscount1 As Double
    Private SubDiscount As Double
    Private Bayar As Double
    Private Sisa As Double
    Private Berat As Double
    Public strIDx As String
    Private DGX_DEL As String
    Private Stock As Double
    Private Stocked As Boolean
    Private Sat_Goss As Double
    Private Qty As Double
    Private Status_Jurnal As String
    Private Total As Double
    Private TotalHPP As Double
    Private GrandTotal As Double
    Public Pay As Double
    Private Status_Bayar As String
    Public Kembali As Double
    Private Jenis As Integer
    Private Adding As Boolean
    Private Idx As Integer
    Private OldQty As Double
    Private OldSubHPP As Double
    Private OldSubTotal As Double
    Private OldSubDisc As Double
    Private StatusHarga As String
    Private HargaLama As Double
    Private HargaBaru As Double
    Private StatusLokasi As Boolean
    ''' <summary>
    ''' Limited is set to False explicitly, but Boolean fields already default to False, so this
    ''' does not change its starting value.
    ''' </summary>
    Private Limited As Boolean = False
    Private SisaLimit As Double
    Private Qty_Multi As Double

#End Region

#Region " PRIVATE VARIABLES "

    Private strSQLJualDetailTempO As String
    Private strSQLInsertJualDetailTempO As String
    Private strSQLDeleteJualDetailTempO As String
    Private strSQLUpdateJualDetailTempO As String
    Private cmdJualDetailTempO As SqlClient.SqlCommand
    Private daJualDetailTempO As SqlClient.SqlDataAdapter
    Private drJualDetailTempO As SqlClient.SqlDataReader
    ''' <summary>
    ''' Only the DataTable is created here. The command, adapter, reader, view and SQL string fields
    ''' stay Nothing until they are assigned.
    ''' </summary>
    Private dtJualDetailTempO As New DataTable
    Private dvJualDetailTempO As DataView
    Private cmdSumJualDetailTempO As SqlClient.SqlCommand

#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the controls declared above exist before any other
    ''' code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
