' Sets up the Sales form: the constructor builds its controls, disposal releases the designer
' component container before the base form, and form-wide fields hold state the rest of the class
' shares. Every field starts from a fixed default, so each new form instance begins alike.
#Region "Imports"

Imports System.Data.Sql
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports GenCode128
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Dynamic
Imports System.Security.Cryptography
Imports MessagingToolkit.QRCode.Codec

#End Region

Partial Public Class Sales
    Inherits DevComponents.DotNetBar.Office2007Form

#Region "Constructor"

    ''' <summary>
    ''' Runs the designer setup so the form's controls exist before any other member touches them.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer added none; it is released only on an
            ' explicit Dispose, not from a finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

#Region "Attribute"

    Public Authorizhed As Boolean = False
    Dim Jasa As Boolean = False
    Dim H As Double = 0
    Dim EditedKode As String = ""

    Public MemberPoint As Double = 0
    Public Pointed_Member As Boolean = False

    Public Qty_Source As String = "DGX"
    Dim KP As String = "0"
    Dim QP As Double = 0
    Dim Source_CEK_Barang As String = "Standard"
    Private IsMultiBarcode As Boolean = False
    Private Qty_Lost_Focus As Boolean = True

    Dim PromoIdx As Integer = 0
    Public dtJualDetailTemp As New DataTable
    Dim cboTypeSource As New Dictionary(Of String, String)

    Public IsUpdatingFromChangeQty As Boolean = False
    Public IsPopulatingSatuan As Boolean = False

    ''' <summary>
    ''' Read from application settings once, when the form instance is created.
    ''' </summary>
    Dim username As String = My.Settings.MoPulUser
    Dim status As String = ""
    Dim message As String = ""
    Dim tr_id As String = ""
    Dim balance As String = ""
    Dim sn As String = ""
    Dim sn2 As String = ""
    Dim response_code As String = ""
    Dim SP_Url As String = "https://ppob.example"
    Dim SP_Agen As String = ""
    Dim SP_Akses As String = ""

#End Region


End Class
