''' <summary>
''' Payable payment: pays (part of) one unpaid purchase invoice of a supplier. The payment goes to Hutang (Beli_ID =
''' the invoice, Kas_ID = the cash account) and lowers the invoice's Sisa_Faktur, setting Lunas when nothing is left.
''' Opened from the POS (FromKasir) it closes after saving.
''' </summary>
Public Class Hutang_Faktur
    Public Status As String
    Public FromKasir As Boolean
    Public Sisa_Awal As Double

    Sub FIRST_LOAD()
        Status = "New"
        txtNoFaktur.Text = GET_NEW_NUM("NoFaktur", "Hutang", 12, "H", "yy", "", "")
        dtTanggal.Value = Date.Today
        txtKode_S.Text = "" : txtNama_S.Text = "" : txtNoFakBeli.Text = "" : txtNominal.Text = "" : txtKeterangan.Text = ""
        Sisa_Awal = 0
        txtKode_S.Select()
    End Sub

    Public Sub CEK_Supplier()
        Dim dt As DataTable = ParamTable("SELECT Nama FROM Supplier WHERE Kode=@Kode", "@Kode", txtKode_S.Text)
        txtNoFakBeli.Text = "" : txtNominal.Text = "" : Sisa_Awal = 0
        If dt.Rows.Count = 0 Then
            txtNama_S.Text = ""
            MsgBox("Supplier Tidak Ditemukan", MsgBoxStyle.Exclamation)
        Else
            txtNama_S.Text = dt.Rows(0)("Nama").ToString
        End If
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If txtKode_S.Text = "" Or txtNama_S.Text = "" Then
            MsgBox("Supplier Belum Dipilih", MsgBoxStyle.Exclamation) : Exit Sub
        End If
        If txtNoFakBeli.Text = "" Then
            MsgBox("Faktur Pembelian Belum Dipilih", MsgBoxStyle.Exclamation) : Exit Sub
        End If
        If Not IsNumeric(txtNominal.Text) OrElse CDbl(txtNominal.Text) <= 0 Then
            MsgBox("Nominal Tidak Boleh 0", MsgBoxStyle.Exclamation) : txtNominal.Select() : Exit Sub
        End If
        If CDbl(txtNominal.Text) > Sisa_Awal Then
            MsgBox("Nominal Melebihi Sisa Hutang " & Format(Sisa_Awal, "###,##0.#0"), MsgBoxStyle.Exclamation) : txtNominal.Select() : Exit Sub
        End If
        If CekLock(dtTanggal.Value.Date) Then Exit Sub
        Dim Bayar As Decimal = CDec(txtNominal.Text)
        ParamExec("INSERT INTO Hutang (NoFaktur,TglFaktur,Supplier,Bayar,Keterangan,Jurnal_ID,Beli_ID,Kas_ID,User_ID) VALUES (@NoFaktur,@TglFaktur,@Supplier,@Bayar,@Keterangan,'Auto',@Beli_ID,@Kas_ID,@User_ID)",
                  "@NoFaktur", txtNoFaktur.Text, "@TglFaktur", dtTanggal.Value.Date, "@Supplier", txtKode_S.Text, "@Bayar", Bayar,
                  "@Keterangan", txtKeterangan.Text, "@Beli_ID", txtNoFakBeli.Text, "@Kas_ID", My.Settings.Kas, "@User_ID", User_ID)
        ParamExec("UPDATE BeliHead SET Sisa_Faktur=Sisa_Faktur-@Bayar, Lunas=CASE WHEN Sisa_Faktur-@Bayar<=0 THEN 1 ELSE 0 END WHERE NoFaktur=@NoFaktur",
                  "@Bayar", Bayar, "@NoFaktur", txtNoFakBeli.Text)
        Uploader_INS("Hutang", "NoFaktur", txtNoFaktur.Text, "Insert", "", "")
        MsgBox("Save Success", MsgBoxStyle.Information)
        If FromKasir Then
            Close()
        Else
            FIRST_LOAD()
        End If
    End Sub

    Private Sub btnCariSupplier_Click(sender As Object, e As EventArgs) Handles btnCariSupplier.Click
        With Find_Supplier
            .Status = "Hutang Faktur"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        If txtNama_S.Text = "" Then
            MsgBox("Supplier Belum Dipilih", MsgBoxStyle.Exclamation) : txtKode_S.Select() : Exit Sub
        End If
        ' A list opened here lists on Load; one already open is listed again for this supplier.
        Dim Listed As Boolean = Application.OpenForms.OfType(Of Purchase_List).Any
        With Purchase_List
            .Purchase_State = "From Hutang"
            .Show()
            .Focus()
            If Listed Then .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub txtKode_S_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKode_S.KeyDown
        If e.KeyCode = Keys.Enter And txtKode_S.Text <> "" Then CEK_Supplier()
        If e.KeyCode = Keys.F5 Or (e.KeyCode = Keys.Enter And txtKode_S.Text = "") Then btnCariSupplier.PerformClick()
    End Sub

    Private Sub txtNominal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNominal.KeyDown
        If e.KeyCode = Keys.Enter Then btnSimpan.Select()
    End Sub

    Private Sub Hutang_Faktur_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        FIRST_LOAD()
    End Sub

    Private Sub Hutang_Faktur_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        FromKasir = False
        If Application.OpenForms.OfType(Of Hutang_List).Any Then Hutang_List.btnRefresh.PerformClick()
    End Sub
End Class
