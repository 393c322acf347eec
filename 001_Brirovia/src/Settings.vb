' Declares, as a designer-generated partial class of a DotNetBar Office2007Form, the controls the
' form designer places (labels, combo boxes, text boxes, check boxes, switch buttons, buttons and
' tab pages) plus a few form-level fields.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Settings
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and
    ''' assigning a new control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Label99 As Label
    Friend WithEvents cboProviderPPOB As ComboBox
    Friend WithEvents Label101 As Label
    Friend WithEvents txtPostpaidUpselling As TextBox
    Friend WithEvents txtOnlineDatabase As TextBox
    Friend WithEvents Label102 As Label
    Friend WithEvents Label103 As Label
    ''' <summary>
    ''' The switches are DotNetBar SwitchButton controls rather than standard check boxes, so code
    ''' reading them uses that control's own members.
    ''' </summary>
    Friend WithEvents SwitchShow_CustList_Sales As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents chkTelegramAutorizePenggunaanStock As CheckBox
    Friend WithEvents chkTelegramAutorizeTukarPoint As CheckBox
    Friend WithEvents chkTelegramAutorizeStockOpname As CheckBox
    Friend WithEvents TabOther As TabPage
    Friend WithEvents cboJamTutup As ComboBox
    Friend WithEvents Label104 As Label
    Friend WithEvents chkApotek As CheckBox
    Friend WithEvents Label105 As Label
    Friend WithEvents txtPLNUpselling As TextBox
    Friend WithEvents Label106 As Label
    Friend WithEvents txtOtherUpselling As TextBox
    Friend WithEvents Label107 As Label
    Friend WithEvents Label108 As Label
    Friend WithEvents txtPulsaUpselling As TextBox
    Friend WithEvents cboTagWidth As ComboBox
    Friend WithEvents Label109 As Label
    Friend WithEvents cboPrinterPriceTag As ComboBox
    Friend WithEvents chkKontraktor As CheckBox
    Friend WithEvents chkProduksi As CheckBox
    Friend WithEvents Label110 As Label
    Friend WithEvents SwitchSemiOnlineDB As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents Label111 As Label
    Friend WithEvents SwitchAutoUpload As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents btnOnlineServer As Button
    Friend WithEvents btnSync As Button
    Friend WithEvents chkKomisi As CheckBox
    Friend WithEvents Label112 As Label
    Friend WithEvents SwitchRelayServer As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents txtEMoneyUpselling As TextBox
    Friend WithEvents Label113 As Label
    Friend WithEvents SwitchPrice2 As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents chkPrintPPN As CheckBox
    Friend WithEvents Label116 As Label
    Friend WithEvents txtLimitSalesList As TextBox
    Friend WithEvents chkPrintPPNBefore As CheckBox
    Friend WithEvents Label117 As Label
    Friend WithEvents txtPPNPrintVal As TextBox
    Friend WithEvents chkTelegramReportPerTransaksi As CheckBox
    Friend WithEvents Label114 As Label
    Friend WithEvents SwitchSatuan As DevComponents.DotNetBar.Controls.SwitchButton

    ''' <summary>
    ''' FormColor is Public, unlike the fields below it, so code outside the class can read or set
    ''' it; as a Color structure it starts as Color.Empty, not Nothing.
    ''' </summary>
    Public FormColor As Color
    ''' <summary>
    ''' A class-level Dim declares a Private field, and the dialog field starts as Nothing until
    ''' something assigns it.
    ''' </summary>
    Dim OpenFileDialog As OpenFileDialog
    ''' <summary>
    ''' These String fields start as Nothing, not an empty string, until assigned.
    ''' </summary>
    Dim Nota As String
    Dim Nokun As String
    Dim Nakun As String
    Dim SaveFileDialog As SaveFileDialog
    ''' <summary>
    ''' CekDir starts as False until code sets it.
    ''' </summary>
    Dim CekDir As Boolean
End Class
