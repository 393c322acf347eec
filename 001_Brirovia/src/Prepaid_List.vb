Imports System.Data.SqlClient

''' <summary>
''' The stored prepaid top-ups (MoPulPrepaid), newest first. "Cek Status" (or a double click) puts the
''' chosen reference, number, code and type back into the POS form that opened the list and runs
''' its status check, which updates the stored row (and prints a PLN token once it has arrived).
''' </summary>
Public Class Prepaid_List
    Inherits System.Windows.Forms.Form

    Friend WithEvents DGV As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Friend WithEvents btnCek As New Button With {.Text = "Cek Status", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Transaksi Prabayar"
        Size = New Drawing.Size(760, 420)
        Controls.Add(DGV)
        Controls.Add(btnCek)
    End Sub

    ''' <summary>The open multi-price POS when there is one, else the standard POS.</summary>
    Friend Shared Function PosForm() As Form
        Dim multi = Application.OpenForms.OfType(Of Sales_Multi)().FirstOrDefault()
        If multi IsNot Nothing Then Return multi
        Return Sales
    End Function

    Friend Shared Sub SetText(f As Form, name As String, value As Object)
        Dim c() As Control = f.Controls.Find(name, True)
        If c.Length > 0 Then c(0).Text = Convert.ToString(value)
    End Sub

    Private Sub Prepaid_List_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Dim dt As New DataTable
        Using cmd As New SqlCommand("SELECT Ref_ID,Tgl_Trx,Pay_Tipe,Tujuan,Code,Status,Message,SN,tr_id FROM MoPulPrepaid ORDER BY Tgl_Trx DESC, Ref_ID DESC", CONN.Open())
            dt.Load(cmd.ExecuteReader())
        End Using
        DGV.DataSource = dt
    End Sub

    Private Sub btnCek_Click(sender As Object, e As EventArgs) Handles btnCek.Click, DGV.CellDoubleClick
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Dim r = DGV.CurrentRow
        Dim pos As Object = PosForm()
        SetText(pos, "cboTipe", r.Cells("Pay_Tipe").Value)
        SetText(pos, "txtReff_ID", r.Cells("Ref_ID").Value)
        SetText(pos, "txtNumber", r.Cells("Tujuan").Value)
        SetText(pos, "txtKodePulsa", r.Cells("Code").Value)
        pos.CEK_Status()
        Hide()
    End Sub

    Private Sub Prepaid_List_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = e.CloseReason = CloseReason.UserClosing
        Hide()
    End Sub
End Class
