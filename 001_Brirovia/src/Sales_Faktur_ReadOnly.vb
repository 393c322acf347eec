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

    ' Tutup, Esc (the CancelButton) and the close box close the viewer without the invoice form's
    ' save checks or deletes; closing drops the copy of the lines RePrint put in JualDetailTemp.
    Protected Overrides Sub btnClose_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub Sales_Faktur_ReadOnly_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        DELL_ALL_JualDetailTemp()
    End Sub
End Class
