' Declares the designer-generated partial of the main MDI form, which derives from a DotNetBar
' Office2007Form and holds public string and Boolean fields that other code can read or set, plus
' private working fields.
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Windows.Forms.ComboBox
Imports System.Windows.Forms.BindingSource
Imports System.Threading
Imports System.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports System.Deployment.Application
Imports System.IO.StringWriter
Imports Newtonsoft.Json.Linq
Imports System.Management
Imports tik4net

''' <summary>
''' MDI
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDI_Parent
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' As one VB statement, all sixteen names are typed String and each starts as Nothing until
    ''' assigned.
    ''' </summary>
    Public Kas, Persediaan, Persediaan_Jasa, Piutang, Hutang, Pendapatan_Penjualan, Penjualan_Jasa, HPP, HPP_Jasa, Biaya_Disc, Pendapatan_Disc, Biaya_Retur, Pendapatan_HPP, Biaya_HPP, Pendapatan_Stok, Biaya_Stok As String
    Public Laba_Ditahan, SimpananPokok, SimpananWajib, SimpananSukarela, PenggunaanStock, HutangPPN, Komisi As String
    Private Logout As Boolean
    Private Xr As Integer
    Private XXX As String
    ''' <summary>
    ''' Both flags are Boolean, so each starts False until set.
    ''' </summary>
    Public ShowStockProcess, ClosetoUpdate As Boolean
    Private Sumaries As String
    Private Lattest As Double
    Private Link As String
    Private Note As String

End Class
