' Holds disposal, per-form state fields and the constructor for the Sales_Multi form. Fields keep
' sale-entry flags, a working detail table and a type lookup, plus XMPP login values read from
' application settings.
Imports System.Text, System.Xml
Imports System.Runtime.Serialization.Formatters.Binary, System.Diagnostics
Imports agsXMPP, A = agsXMPP.protocol.client, System.IO
Imports MessagingToolkit.QRCode.Codec, MessagingToolkit.QRCode.Codec.Data
Imports DevComponents.DotNetBar.Controls

Partial Public Class Sales_Multi
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if disposing the component container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

    Public Authorizhed As Boolean = False
    Dim Jasa As Boolean = False
    Dim H As Double = 0
    Dim EditedKode As String = ""
    Public MemberPoint As Double = 0
    Public Pointed_Member As Boolean = False
    Public Qty_Source As String = "DGX"
    Dim KP As String = "0", QP As Double = 0
    Dim Source_CEK_Barang As String = "Standard"
    Dim Qty_Lost_Focus As Boolean = True
    Dim PromoIdx As Integer = 0
    Public dtJualDetailTemp As New DataTable
    Dim cboTypeSource As New Dictionary(Of String, String)

    'Parsing
    Dim username As String = My.Settings.MoPulUser
    Private status As String = "", message As String = "", tr_id As String = "", balance As String = "", sn As String = "", sn2 As String = "", response_code As String = ""
    ''' <summary>
    ''' The log path sits in the application's startup folder, so a startup folder of C:\App gives
    ''' C:\App\XMPP_Log.txt.
    ''' </summary>
    Dim FileName As String = "" & Application.StartupPath & "\XMPP_Log.txt"
    'XMPP Login Data
    Dim JID_Sender As String = My.Settings.JID_Sender
    Dim JID_Password As String = My.Settings.JID_Password
    ''' <summary>
    ''' Field initializers run in declaration order, so JID_Sender is already loaded from settings
    ''' when this Jid is built.
    ''' </summary>
    Dim jidSender As New Jid(JID_Sender)
    Dim StartupLoad As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the designer's controls exist before any later setup
    ''' uses them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
