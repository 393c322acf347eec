' Holds the state fields of the Purchase form, a partial class that inherits DotNetBar's
' Office2007Form and carries the designer-generated attribute.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Purchase
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    '-----------------------------------VARIABLES------------------------------
    '--------------------------------------------------------------------------
    Public Jenis_Purchase As String
    Private StandardNum As String
    ''' <summary>
    ''' String fields such as this one hold Nothing until code assigns them, so reading them first
    ''' needs a Nothing check.
    ''' </summary>
    Private Status_Trx As String
    ''' <summary>
    ''' Visual Basic sets every Double field here to zero until it is assigned.
    ''' </summary>
    Private Total As Double
    Private TotalDisc As Double
    Private Subtotal As Double
    Private SubDiscount As Double
    Private Bayar As Double
    Private Sisa As Double
    Private PPN As Double
    ''' <summary>
    ''' Like Jenis_Purchase, this field is Public, so code outside the form can read or set it,
    ''' while every other field here is Private.
    ''' </summary>
    Public strIDx As String
    Private DGX_DEL As String
    ''' <summary>
    ''' Boolean fields start as False until they are assigned.
    ''' </summary>
    Private Lunas As Boolean
    Private Harga2 As Double
    Private Harga3 As Double
    Private Disc As Double
    Private Disc2 As Double
    Private Disc3 As Double
    Private SubDiscount2 As Double
    Private SubDiscount3 As Double
    Private StatusLokasi As Boolean
    Private EditedPurchase As Double
    Private HPPSatuan As Double
    Private HPP_Lama As Double
    Private HPP_Baru As Double
    Private Source2 As String
    Private Qty_Multi As Double
    Private Margin_H As Double
    Private Margin_HG As Double
    Private Margin_HGS As Double
    Private Margin_HDO As Double
    Private Margin_Change As Double
    Private Old_Nama As String
End Class
