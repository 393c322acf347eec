Imports System.Data.SqlClient

''' <summary>
''' The stored bill inquiries and payments (MoPulPostpaid), newest first. "Cek Status" asks the
''' provider about the chosen reference through the POS form that opened the list (which saves the
''' answer); "Bayar" opens the chosen bill in Postpaid_Result to pay it.
''' </summary>
Public Class Postpaid_List
    Inherits System.Windows.Forms.Form

    Friend WithEvents DGV As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Friend WithEvents btnCek As New Button With {.Text = "Cek Status", .Dock = DockStyle.Bottom}
    Friend WithEvents btnBayar As New Button With {.Text = "Bayar", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Transaksi Pascabayar"
        Size = New Drawing.Size(860, 420)
        Controls.Add(DGV)
        Controls.Add(btnBayar)
        Controls.Add(btnCek)
    End Sub

    Private Sub Postpaid_List_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Dim dt As New DataTable
        Using cmd As New SqlCommand("SELECT ref_id,tr_id,tgl_inquiry,tgl_bayar,code,hp,tr_name,period,nominal,admin,denda,price,response_code,message,noref FROM MoPulPostpaid ORDER BY tgl_inquiry DESC, ref_id DESC", CONN.Open())
            dt.Load(cmd.ExecuteReader())
        End Using
        DGV.DataSource = dt
    End Sub

    Private Sub btnCek_Click(sender As Object, e As EventArgs) Handles btnCek.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Dim pos As Object = Prepaid_List.PosForm()
        MsgBox(Convert.ToString(pos.Cek_StatusPostpaid(Convert.ToString(DGV.CurrentRow.Cells("ref_id").Value))))
        Postpaid_List_VisibleChanged(Me, e)
    End Sub

    Private Sub btnBayar_Click(sender As Object, e As EventArgs) Handles btnBayar.Click, DGV.CellDoubleClick
        If DGV.CurrentRow Is Nothing Then Exit Sub
        With Postpaid_Result
            .CODE = Convert.ToString(DGV.CurrentRow.Cells("code").Value)
            .str_id = Convert.ToString(DGV.CurrentRow.Cells("tr_id").Value)
            .Show()
            .BringToFront()
            .Read_MoPulPostpaid(.str_id, Convert.ToString(DGV.CurrentRow.Cells("ref_id").Value))
        End With
    End Sub

    Private Sub Postpaid_List_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = e.CloseReason = CloseReason.UserClosing
        Hide()
    End Sub
End Class
