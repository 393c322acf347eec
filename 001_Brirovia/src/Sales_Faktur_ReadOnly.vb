' A saved invoice shown for viewing and reprinting (Sales_List_Faktur.RePrint): the invoice form
' itself with every entry control locked.
Public Class Sales_Faktur_ReadOnly
    Inherits Sales_Faktur

    Private Sub Sales_Faktur_ReadOnly_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Faktur Penjualan (Baca Saja)"
        DGX.ReadOnly = True
        For Each c As Control In {txtKode_C, txtKodeBarang, txtNamaBarang, txtQty, txtHarga, txtDisc, txtDisc2, txtDiscAkhir, txtBayar, txtJW,
                                  cboLocation, cboSatuan, cboHarga, cboPPN, cboSalesman, cboAkun, btnSimpan, btnCancel, btnBayar, btnDisc,
                                  btnCariBarang, btnCariBarang2, btnCariMember, btnCariMember2, btnCariOrder, btnCariOrder2}
            c.Enabled = False
        Next
        For Each m As ToolStripItem In {BayarToolStripMenuItem, SimpanToolStripMenuItem, BatalToolStripMenuItem, ItemToolStripMenuItem}
            m.Enabled = False
        Next
    End Sub
End Class
