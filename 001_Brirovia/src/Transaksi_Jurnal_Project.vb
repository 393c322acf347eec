''' <summary>
''' The journal entry of a project (List_Transaksi mode "JUM-P"): Transaksi_Jurnal with a project (Project.Kode)
''' that every line carries in Jurnal_Detail.Project, where Report_Form's project profit and loss reads it.
''' F5 on the project opens Find_Proyek (StatusAkun "JUM"); F5 on the account opens Find_Account ("JUM Project").
''' </summary>
Public Class Transaksi_Jurnal_Project
    Protected Overrides ReadOnly Property AkunStatus As String
        Get
            Return "JUM Project"
        End Get
    End Property

    Protected Overrides Function Proyek() As String
        Return If(txtNamaProyek.Text = "", "", txtProyek.Text)
    End Function

    Sub CEK_Proyek()
        Dim dt = ParamTable("SELECT Nama_Proyek FROM Project WHERE Kode=@Kode", "@Kode", txtProyek.Text)
        txtNamaProyek.Text = If(dt.Rows.Count = 0, "", dt.Rows(0)(0).ToString)
        If txtNamaProyek.Text = "" Then
            MsgBox("Proyek " & txtProyek.Text & " Tidak Ditemukan. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
            txtProyek.Select()
        Else
            txtNokun.Select()
        End If
    End Sub

    Overrides Sub LOAD_Jurnal(ByVal No_Trx As String)
        MyBase.LOAD_Jurnal(No_Trx)
        Dim dt = ParamTable("SELECT MAX(Project) FROM Jurnal_Detail WHERE No_Trx=@No_Trx", "@No_Trx", No_Trx)
        If dt.Rows.Count > 0 Then txtProyek.Text = dt.Rows(0)(0).ToString : CEK_Proyek()
    End Sub

    Private Sub Transaksi_Jurnal_Project_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtProyek.Select()
    End Sub

    Private Sub txtProyek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProyek.KeyDown
        If e.KeyCode = Keys.Enter Then CEK_Proyek()
        If e.KeyCode = Keys.F5 Then btnCariProyek.PerformClick()
    End Sub

    Private Sub btnCariProyek_Click(sender As Object, e As EventArgs) Handles btnCariProyek.Click
        StatusAkun = "JUM"
        With Find_Proyek
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
