''' <summary>
''' Journal entry opened from List_Transaksi. Jenis is the list's mode and is stored as Jurnal_Head.Jenis_Trx:
''' BKM (cash in) and BKK (cash out) take only the counter lines (credits for BKM, debits for BKK) and add the
''' cash line on txtKas at save; MUT, NON and JUM take free debit/credit lines that must balance. Simpan writes
''' Jurnal_Head and Jurnal_Detail (Posted 0), which Jurnal_Umum and Buku_Besar read; an empty or unbalanced
''' journal is refused. F5 or ... on the account code opens Find_Account (StatusAkun "JUM").
''' </summary>
Public Class Transaksi_Jurnal
    Public Jenis As String = "JUM"
    Protected dtLines As New DataTable

    ''' <summary>The StatusAkun that sends Find_Account's pick back to this form.</summary>
    Protected Overridable ReadOnly Property AkunStatus As String
        Get
            Return "JUM"
        End Get
    End Property

    ''' <summary>The project written with each line; Nothing where the journal has none.</summary>
    Protected Overridable Function Proyek() As String
        Return Nothing
    End Function

    Private ReadOnly Property KasMode As Boolean
        Get
            Return Jenis = "BKM" OrElse Jenis = "BKK"
        End Get
    End Property

    Private Function NamaAkun(ByVal Kode As String) As String
        Dim dt = ParamTable("SELECT NamaAkun FROM Akun_Daftar WHERE KodeAkun=@KodeAkun", "@KodeAkun", Kode)
        Return If(dt.Rows.Count = 0, "", dt.Rows(0)(0).ToString)
    End Function

    ''' <summary>A journal posted by Tutup_Buku belongs to a closed period and may not change until Tutup_Buku_Batal.</summary>
    Shared Function CEK_Posted(ByVal No_Trx As String) As Boolean
        Dim dt = ParamTable("SELECT Posted FROM Jurnal_Head WHERE No_Trx=@No_Trx AND Posted=1", "@No_Trx", No_Trx)
        If dt.Rows.Count > 0 Then MsgBox("Jurnal " & No_Trx & " Sudah Tutup Buku Dan Tidak Dapat Dirubah.", MsgBoxStyle.Exclamation)
        Return dt.Rows.Count > 0
    End Function

    Sub CEK_Akun()
        txtNakun.Text = NamaAkun(txtNokun.Text)
        If txtNakun.Text = "" Then
            MsgBox("Akun Dengan Nomor " & txtNokun.Text & " Tidak Ditemukan. Tekan F5 Untuk Mencari", MsgBoxStyle.Information)
            txtNokun.Select()
        Else
            txtKet.Select()
        End If
    End Sub

    Private Function Total(ByVal Col As String) As Decimal
        Total = 0
        For Each r As DataRow In dtLines.Rows
            Total += CDec(r(Col))
        Next
    End Function

    Sub SUM_Lines()
        txtTotalDebet.Text = Format(Total("Debet"), "###,##0.#0")
        txtTotalKredit.Text = Format(Total("Kredit"), "###,##0.#0")
    End Sub

    ''' <summary>Takes a new number for today and empties the lines.</summary>
    Sub NEW_Jurnal()
        dtTanggal.Value = Today
        txtNo_Trx.Text = GET_NEW_NUM("No_Trx", "Jurnal_Head", 12, "", "yy", "", "")
        dtLines.Rows.Clear()
        SUM_Lines()
        txtNokun.Select()
    End Sub

    ''' <summary>Loads a saved journal for editing; saving again replaces its lines.</summary>
    Overridable Sub LOAD_Jurnal(ByVal No_Trx As String)
        Dim head = ParamTable("SELECT Tanggal, Jenis_Trx FROM Jurnal_Head WHERE No_Trx=@No_Trx", "@No_Trx", No_Trx)
        If head.Rows.Count = 0 Then Exit Sub
        txtNo_Trx.Text = No_Trx
        dtTanggal.Value = CDate(head.Rows(0)("Tanggal"))
        Jenis = head.Rows(0)("Jenis_Trx").ToString
        SET_Mode()
        dtLines.Rows.Clear()
        Dim KasLine As Boolean = KasMode
        For Each r As DataRow In ParamTable("SELECT KodeAkun, NamaAkun, Debet, Kredit, Keterangan FROM Jurnal_Detail WHERE No_Trx=@No_Trx ORDER BY Idx", "@No_Trx", No_Trx).Rows
            ' In a cash journal the cash line is shown in txtKas, not among the lines.
            If KasLine Then
                txtKas.Text = r("KodeAkun").ToString : txtNamaKas.Text = r("NamaAkun").ToString : KasLine = False
            Else
                dtLines.Rows.Add(dtLines.Rows.Count + 1, r("KodeAkun"), r("NamaAkun"), r("Debet"), r("Kredit"), r("Keterangan"))
            End If
        Next
        SUM_Lines()
    End Sub

    Private Sub SET_Mode()
        Select Case Jenis
            Case "BKM" : Text = "Kas Masuk"
            Case "BKK" : Text = "Kas Keluar"
            Case "MUT" : Text = "Mutasi Kas/Bank"
            Case "NON" : Text = "Jurnal Non Kas"
            Case "JUM-P" : Text = "Jurnal Proyek"
            Case Else : Text = "Jurnal Umum"
        End Select
        lblKas.Visible = KasMode : txtKas.Visible = KasMode : txtNamaKas.Visible = KasMode
        txtDebet.Enabled = Jenis <> "BKM"
        txtKredit.Enabled = Jenis <> "BKK"
        txtKas.Text = If(KasMode, My.Settings.Kas, "")
        txtNamaKas.Text = If(KasMode, NamaAkun(txtKas.Text), "")
    End Sub

    Private Sub Transaksi_Jurnal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        With dtLines.Columns
            .Add("Idx", GetType(Integer)) : .Add("KodeAkun") : .Add("NamaAkun")
            .Add("Debet", GetType(Decimal)) : .Add("Kredit", GetType(Decimal)) : .Add("Keterangan")
        End With
        DG.DataSource = dtLines
        DG.Columns("Debet").DefaultCellStyle.Format = "###,##0.#0"
        DG.Columns("Kredit").DefaultCellStyle.Format = "###,##0.#0"
        SET_Mode()
        NEW_Jurnal()
    End Sub

    Private Sub txtKas_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKas.KeyDown
        If e.KeyCode = Keys.Enter Then txtNamaKas.Text = NamaAkun(txtKas.Text) : txtNokun.Select()
    End Sub

    Private Sub txtNokun_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNokun.KeyDown
        If e.KeyCode = Keys.Enter Then CEK_Akun()
        If e.KeyCode = Keys.F5 Then btnCari.PerformClick()
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        StatusAkun = AkunStatus
        With Find_Account
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtKet_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKet.KeyDown
        If e.KeyCode = Keys.Enter Then If txtDebet.Enabled Then txtDebet.Select() Else txtKredit.Select()
    End Sub

    Private Sub Amount_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDebet.KeyDown, txtKredit.KeyDown
        If e.KeyCode = Keys.Enter Then btnAdd.PerformClick()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim D As Decimal = If(IsNumeric(txtDebet.Text), CDec(txtDebet.Text), 0D)
        Dim K As Decimal = If(IsNumeric(txtKredit.Text), CDec(txtKredit.Text), 0D)
        If txtNakun.Text = "" OrElse D < 0 OrElse K < 0 OrElse (D = 0) = (K = 0) Then
            MsgBox("Isi Akun Dan Salah Satu Dari Debet Atau Kredit.", MsgBoxStyle.Information)
            Exit Sub
        End If
        dtLines.Rows.Add(dtLines.Rows.Count + 1, txtNokun.Text, txtNakun.Text, D, K, If(txtKet.Text = "", "-", txtKet.Text))
        txtNokun.Clear() : txtNakun.Clear() : txtKet.Clear() : txtDebet.Clear() : txtKredit.Clear()
        SUM_Lines()
        txtNokun.Select()
    End Sub

    Private Sub DG_KeyDown(sender As Object, e As KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode <> Keys.Delete OrElse DG.CurrentRow Is Nothing Then Exit Sub
        dtLines.Rows.RemoveAt(DG.CurrentRow.Index)
        For i = 0 To dtLines.Rows.Count - 1
            dtLines.Rows(i)("Idx") = i + 1
        Next
        SUM_Lines()
    End Sub

    Private Sub INS_Line(ByVal Idx As Integer, ByVal Kode As Object, ByVal Nama As Object, ByVal D As Object, ByVal K As Object, ByVal Ket As Object)
        ParamExec("INSERT INTO Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Posted" & If(Proyek() Is Nothing, "", ",Project") &
                  ") VALUES (@No_Trx,@Tanggal,@Idx,@KodeAkun,@NamaAkun,@Debet,@Kredit,@Keterangan,0" & If(Proyek() Is Nothing, "", ",@Project") & ")",
                  "@No_Trx", txtNo_Trx.Text, "@Tanggal", dtTanggal.Value.Date, "@Idx", Idx, "@KodeAkun", Kode, "@NamaAkun", Nama,
                  "@Debet", D, "@Kredit", K, "@Keterangan", Ket, "@Project", Proyek())
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If CekLock(dtTanggal.Value.Date) OrElse CEK_Posted(txtNo_Trx.Text) Then Exit Sub
        Dim D As Decimal = Total("Debet"), K As Decimal = Total("Kredit")
        If dtLines.Rows.Count = 0 Then
            MsgBox("Jurnal Masih Kosong. Tambahkan Baris Jurnal Terlebih Dahulu.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If KasMode AndAlso txtNamaKas.Text = "" Then
            MsgBox("Akun Kas " & txtKas.Text & " Tidak Ditemukan.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not KasMode AndAlso D <> K Then
            MsgBox("Jurnal Tidak Balance. Debet " & Format(D, "###,##0.#0") & ", Kredit " & Format(K, "###,##0.#0") & ".", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Proyek() IsNot Nothing AndAlso Proyek() = "" Then
            MsgBox("Pilih Proyek Terlebih Dahulu (F5).", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Saving again (an edited journal) replaces the head and every line.
        ParamExec("DELETE FROM Jurnal_Detail WHERE No_Trx=@No_Trx", "@No_Trx", txtNo_Trx.Text)
        ParamExec("DELETE FROM Jurnal_Head WHERE No_Trx=@No_Trx", "@No_Trx", txtNo_Trx.Text)
        ParamExec("INSERT INTO Jurnal_Head (No_Trx,Tanggal,Jenis_Trx,Nominal,Posted) VALUES (@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)",
                  "@No_Trx", txtNo_Trx.Text, "@Tanggal", dtTanggal.Value.Date, "@Jenis_Trx", Jenis, "@Nominal", Math.Max(D, K))
        Dim Idx As Integer = 1
        ' The cash line takes the other side of the lines: debit for cash in, credit for cash out.
        If KasMode Then INS_Line(Idx, txtKas.Text, txtNamaKas.Text, K, D, dtLines.Rows(0)("Keterangan")) : Idx += 1
        For Each r As DataRow In dtLines.Rows
            INS_Line(Idx, r("KodeAkun"), r("NamaAkun"), r("Debet"), r("Kredit"), r("Keterangan"))
            Idx += 1
        Next
        Uploader_INS("Jurnal_Head", "No_Trx", txtNo_Trx.Text, "Insert", "", "")
        Uploader_INS("Jurnal_Detail", "No_Trx", txtNo_Trx.Text, "Insert", "", "")
        MsgBox("Data Tersimpan.", MsgBoxStyle.Information)
        For Each f In Application.OpenForms.OfType(Of List_Transaksi)().ToList()
            f.btnRefresh.PerformClick()
        Next
        NEW_Jurnal()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        SET_Mode()
        NEW_Jurnal()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
