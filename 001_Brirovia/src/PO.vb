' Holds the designer half of a form built on a DotNetBar Office2007Form, keeping amounts, discount
' rates, flags and paths as private fields and its input, report-viewer and export controls as
' WithEvents fields. The constructor builds the controls, and Dispose frees the component
' container before the base form is disposed.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ExcelLibrary.SpreadSheet
Imports ExcelLibrary


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PO
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Jenis_PO As String
    Dim Status_Trx As String
    ''' <summary>
    ''' All seven start at 0 when the form is created and, as Doubles, carry binary floating-point
    ''' rounding rather than exact decimal amounts.
    ''' </summary>
    Dim Total, TotalDisc, Subtotal, SubDiscount, Bayar, Sisa, PPN As Double
    Public strIDx As String
    Dim DGX_DEL As String
    Dim Lunas As Boolean

    Private Harga2, Harga3 As Double
    Private Disc, Disc2, Disc3 As Double
    Private SubDiscount2, SubDiscount3 As Double

    Dim HPPLama, HPPBaru As Double
    Dim StatusLokasi As Boolean
    Dim Updating As Boolean = False
    ''' <summary>
    ''' Only EditedPO is given 0 explicitly; HPP_Lama and HPP_Baru also start at 0 as unassigned
    ''' Doubles.
    ''' </summary>
    Dim EditedPO As Double = 0, HPP_Lama, HPP_Baru As Double

    Dim Source2 As String = Nothing, ExcelPath As String

    ''' <summary>
    ''' InitializeComponent must run first, since every WithEvents control field stays Nothing until
    ''' it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when called from a finalizer, so the container is left alone
            ' then; it can also be Nothing if no components were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new control to a field
    ''' moves its handlers to that control.
    ''' </summary>
    Friend WithEvents lblCari As System.Windows.Forms.LinkLabel
    Friend WithEvents lblBayar As System.Windows.Forms.LinkLabel
    Friend WithEvents txtDisc3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDisc2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtNamaBarang As System.Windows.Forms.ComboBox
    Friend WithEvents txtKodeBarang As System.Windows.Forms.ComboBox
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents txtPPN As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboPPN As System.Windows.Forms.ComboBox
    Friend WithEvents txtDPP As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtDiscAkhir As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents DiscAkhirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtCountItems As System.Windows.Forms.TextBox
    Friend WithEvents chkUpdateSupplier As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtKeterangan As System.Windows.Forms.TextBox
    Friend WithEvents CR As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents ExportFolder As System.Windows.Forms.FolderBrowserDialog

End Class
