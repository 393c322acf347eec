''' <summary>
''' A cooperative member. The schema keeps members as Customer rows: Anggota_Daftar_Q reads NoAnggota from
''' Customer.Kode and CID from Customer.Region, so a member is saved there (CID being the linked customer chosen
''' through Find_Customer, Status "Input Anggota"). Anggota_List opens it with txtKode set and calls CEK_Anggota.
''' </summary>
Public Class Anggota
    Sub CEK_Anggota()
        Dim dt = ParamTable("SELECT Region, Nama, Alamat, Telepon FROM Customer WHERE Kode=@Kode", "@Kode", txtKode.Text)
        If dt.Rows.Count = 0 Then
            btnSimpan.Text = "Simpan"
            txtCID.Select()
            Exit Sub
        End If
        txtCID.Text = dt.Rows(0)("Region").ToString
        txtNama.Text = dt.Rows(0)("Nama").ToString
        txtAlamat.Text = dt.Rows(0)("Alamat").ToString
        txtTelepon.Text = dt.Rows(0)("Telepon").ToString
        btnSimpan.Text = "Update"
        txtNama.Select()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        txtCID.Clear() : txtNama.Clear() : txtAlamat.Clear() : txtTelepon.Clear()
        txtKode.Text = GET_NEW_NUM("Kode", "Customer", 8, "", "yy", "", "yy")
        btnSimpan.Text = "Simpan"
        txtCID.Select()
    End Sub

    Private Sub txtKode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode.KeyDown
        If e.KeyCode = Keys.Enter Then CEK_Anggota()
    End Sub

    Private Sub txtCID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCID.KeyDown
        If e.KeyCode = Keys.F5 Then btnCari.PerformClick()
        If e.KeyCode = Keys.Enter Then txtNama.Select()
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With Find_Customer
            .Status = "Input Anggota"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If txtKode.Text = "" OrElse txtNama.Text = "" Then
            MsgBox("Isi No. Anggota Dan Nama.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim p() As Object = {"@Kode", txtKode.Text, "@Nama", txtNama.Text, "@Alamat", If(txtAlamat.Text = "", "-", txtAlamat.Text),
                             "@Region", txtCID.Text, "@Telepon", If(txtTelepon.Text = "", "-", txtTelepon.Text)}
        If ParamTable("SELECT Kode FROM Customer WHERE Kode=@Kode", p).Rows.Count > 0 Then
            ParamExec("UPDATE Customer SET Nama=@Nama, Alamat=@Alamat, Region=@Region, Telepon=@Telepon WHERE Kode=@Kode", p)
        Else
            ParamExec("INSERT INTO Customer (Kode,Nama,Alamat,Region,Telepon,SaldoAwal,Grosir,TipeHarga,NPWP,Limit) VALUES (@Kode,@Nama,@Alamat,@Region,@Telepon,0,0,'Standard','-',0)", p)
        End If
        Uploader_INS("Customer", "Kode", txtKode.Text, "Insert", "", "")
        MsgBox("Data Tersimpan.", MsgBoxStyle.Information)
        btnSimpan.Text = "Update"
        For Each f In Application.OpenForms.OfType(Of Anggota_List)().ToList()
            f.btnPreview.PerformClick()
        Next
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub Anggota_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        btnNew_Click(sender, e)
    End Sub
End Class
