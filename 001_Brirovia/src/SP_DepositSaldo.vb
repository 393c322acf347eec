' A form for requesting a deposit ticket, showing its transfer instructions and listing recent
' tickets. On load it fills the history grid and the method combo. On submit it checks the amount
' and the agent code, then calls SP_Deposit.Ajukan with the method code mapped from the combo's
' selected index. It then writes the SusunInstruksi text into the instruction box and reloads the
' history. The combo must stay in the same order as SP_Auth.BankDepositSah, because BankDipilih
' turns the selected index back into a code by position.
Imports System.Text

''' <summary>
''' Setor saldo ke akun Server Pulsa lewat tiket setoran.
'''
''' Jumlah transfer dan nomor rekening ditampilkan persis apa adanya, karena angka
''' yang dihitung ulang lalu dibulatkan membuat pencocokan transfer gagal. Untuk cara
''' bayar VA pengguna diingatkan bahwa nomornya bisa dipakai bersama tiket lain
''' selama nominalnya berbeda.
''' </summary>
Public Class SP_DepositSaldo
    ' Tabel riwayat tiket setoran yang ditampilkan di grid.
    Private riwayat As New DataTable

    ''' <summary>
    ''' The history is loaded before the methods are filled, and focus goes to the amount box last
    ''' so the user can type straight away.
    ''' </summary>
    Private Sub SP_DepositSaldo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MuatRiwayat()
        IsiPilihanMetode()
        txtJumlah.Select()
    End Sub

    ''' <summary>
    ''' A null, empty or whitespace-only setting falls back to a built-in default, so Layanan always
    ''' gets a non-empty, trimmed address.
    ''' </summary>
    Private Function UrlServer() As String
        Dim u As String = My.Settings.ServerPulsaURL
        If u Is Nothing OrElse u.Trim() = "" Then u = "https://ppob.example"
        Return u.Trim()
    End Function

    ''' <summary>
    ''' A new SP_Deposit is built on every call from the current settings, so changes to the agent
    ''' or access code apply to the next submission without reopening the form.
    ''' </summary>
    Private Function Layanan() As SP_Deposit
        Return New SP_Deposit(UrlServer(), My.Settings.ServerPulsaKodeAgen, My.Settings.ServerPulsaKodeAkses)
    End Function

    ''' <summary>
    ''' Isi combo metode setoran dari <see cref="SP_Auth.BankDepositSah"/>, dengan
    ''' label dan biaya kanal tiap metode. Urutannya sama dengan daftar itu sehingga
    ''' indeks yang terpilih menunjuk kode metodenya.
    ''' </summary>
    Private Sub IsiPilihanMetode()
        cboMetode.Items.Clear()
        For Each tipe As String In SP_Auth.BankDepositSah
            cboMetode.Items.Add(SP_Auth.LabelBankDeposit(tipe) & " (" & SP_Auth.BiayaKanalPilihan(tipe) & ")")
        Next
        If cboMetode.Items.Count > 0 Then cboMetode.SelectedIndex = 0
    End Sub

    ''' <summary>Jenis metode yang terpilih (kode bank/channel), bukan labelnya.</summary>
    Private Function BankDipilih() As String
        ' An index of -1 (nothing selected) or one past the end of SP_Auth.BankDepositSah yields
        ' "", and that value is passed to Ajukan unchanged.
        Dim i As Integer = cboMetode.SelectedIndex
        If i < 0 OrElse i >= SP_Auth.BankDepositSah.Length Then Return ""
        Return SP_Auth.BankDepositSah(i)
    End Function

    ''' <summary>Ajukan tiket baru, lalu tampilkan instruksi transfer di kotak instruksi.</summary>
    Private Sub btnAjukan_Click(sender As Object, e As EventArgs) Handles btnAjukan.Click
        Dim jumlah As Long = SP_Auth.JumlahDariTeks(txtJumlah.Text)
        If Not SP_Auth.JumlahDepositSah(jumlah) Then
            MsgBox("Minimum setoran Rp" & Format(200000L, "###,##0") & ".",
                   MsgBoxStyle.Exclamation)
            txtJumlah.Select()
            Exit Sub
        End If
        ' The agent code is checked only after the amount passes, and before any network call; a
        ' value of only spaces counts as missing.
        If My.Settings.ServerPulsaKodeAgen Is Nothing OrElse My.Settings.ServerPulsaKodeAgen.Trim() = "" Then
            MsgBox("Kode agen Server Pulsa belum diisi." & vbCrLf & _
                   "Jalankan 'Aktifkan PPOB' lebih dulu.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The button stays disabled during the request to block a second submission. The Finally
        ' block restores the cursor and the button on every path, including the Exit Sub taken
        ' inside the Try.
        Cursor = Cursors.WaitCursor
        btnAjukan.Enabled = False
        Try
            Dim h As SP_HasilDeposit = Layanan().Ajukan(jumlah, BankDipilih())
            If Not h.Ok Then
                ' Penolakan dari server — tampilkan juga di kotak instruksi.
                txtInstruksi.Text = "GAGAL MENGAJUKAN SETORAN" & vbCrLf & h.Pesan
                MsgBox("Gagal mengajukan setoran: " & h.Pesan, MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The instructions and the history are refreshed only on success; a server rejection
            ' leaves the grid as it was.
            txtInstruksi.Text = SusunInstruksi(h)
            MuatRiwayat()
        Catch ex As Exception
            ' Exceptions from building the service, from Ajukan or from SusunInstruksi all land
            ' here and are shown in both the box and a message.
            txtInstruksi.Text = "GAGAL MENGAJUKAN SETORAN" & vbCrLf & ex.Message
            MsgBox("Gagal mengajukan setoran: " & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            Cursor = Cursors.Default
            btnAjukan.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Builds the multi-line instruction text. Optional lines such as method, destination, channel,
    ''' provider label, ticket id, status and transfer note appear only when their value is present.
    ''' The amount, account number, unique code and ref always appear, even when empty.
    ''' </summary>
    Private Function SusunInstruksi(h As SP_HasilDeposit) As String
        Dim s As New StringBuilder()
        ' "###,##0" groups the digits using the current culture. For example, a transfer of 200123
        ' shows as "200,123" under a comma-separator culture; the number itself is not rounded or
        ' changed.
        s.AppendLine("TRANSFER SEBESAR: Rp " & Format(h.JumlahTransfer, "###,##0"))
        s.AppendLine("(angka APA ADANYA dari penyedia — jangan dibulatkan, ditambah, atau dikurangi)")
        s.AppendLine()
        ' Cara bayar dirakit oleh SP_Auth.CaraBayarLabel dari metode dan bank.
        If Not String.IsNullOrEmpty(h.PaymentMethod) OrElse Not String.IsNullOrEmpty(h.Bank) Then _
            s.AppendLine("Cara bayar  : " & SP_Auth.CaraBayarLabel(h.PaymentMethod, h.Bank))
        ' The destination line is written only when SP_Auth.BankTujuanTeks returns non-empty text
        ' for the bank.
        Dim tujuan As String = SP_Auth.BankTujuanTeks(h.Bank)
        If tujuan <> "" Then s.AppendLine("Tujuan      : " & tujuan)
        s.AppendLine("No. Rekening: " & h.AccountNo)
        If Not String.IsNullOrEmpty(h.Kanal) Then _
            s.AppendLine("Kanal       : " & h.Kanal)
        ' Label penyedia ditampilkan apa adanya.
        If Not String.IsNullOrEmpty(h.Bank) Then _
            s.AppendLine("Label penyedia: " & h.Bank & _
                         If(String.IsNullOrEmpty(h.PaymentMethod), "", " · " & h.PaymentMethod))
        s.AppendLine()
        ' Langkah pembayaran dirakit oleh SP_Auth.CaraBayarTeks.
        s.AppendLine(SP_Auth.CaraBayarTeks(h.PaymentMethod, h.Bank))
        s.AppendLine()
        s.AppendLine("Kode unik   : " & h.KodeUnik)
        s.AppendLine("Ref         : " & h.RefId)
        ' A ticket id of zero or less is treated as absent and left out.
        If h.Id > 0 Then s.AppendLine("Id tiket    : " & h.Id.ToString())
        If Not String.IsNullOrEmpty(h.Status) Then _
            s.AppendLine("Status      : " & h.Status)
        ' Biaya kanal menurut metode dan bank.
        s.AppendLine("Biaya kanal : " & SP_Auth.BiayaKanalTeks(h.PaymentMethod, h.Bank))
        If Not String.IsNullOrEmpty(h.Catatan) Then
            s.AppendLine()
            s.AppendLine("Berita transfer: " & h.Catatan)
        End If
        s.AppendLine()
        s.AppendLine("Saldo bertambah OTOMATIS begitu penyedia menerima angka di atas — tidak ada tombol")
        s.AppendLine("'sudah transfer' di sisi klien. Kenaikan yang tidak bisa dipastikan ditahan untuk dicek")
        s.AppendLine("admin, jadi bisa muncul 'menunggu dicek otomatis' tanpa janji waktu.")
        s.AppendLine()
        s.AppendLine("PENTING: tiket yang tidak dibayar dalam 24 JAM dibatalkan otomatis. Bila transfer baru")
        s.AppendLine("dilakukan setelah dibatalkan, uangnya TIDAK dikreditkan — ajukan tiket baru lebih dulu.")
        ' The shared-number warning is added only for methods that SP_Auth.MetodeVirtualAccount
        ' accepts.
        If SP_Auth.MetodeVirtualAccount(h.PaymentMethod) Then
            s.AppendLine()
            s.AppendLine("Nomor Virtual Account bisa DIPAKAI BERSAMA tiket lain — yang membedakan setoran Anda")
            s.AppendLine("adalah NOMINALnya. Pastikan angkanya persis dan tiketnya masih berstatus Menunggu.")
        End If

        Return s.ToString()
    End Function

    Private Sub btnSalin_Click(sender As Object, e As EventArgs) Handles btnSalin.Click
        ' Clipboard.SetText throws on an empty string, so the empty box is caught here with a
        ' friendlier message first.
        If String.IsNullOrEmpty(txtInstruksi.Text) Then
            MsgBox("Belum ada instruksi untuk disalin.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Try
            Clipboard.SetText(txtInstruksi.Text)
            MsgBox("Instruksi transfer disalin.", MsgBoxStyle.Information)
        Catch ex As Exception
            ' The catch also covers the clipboard being held by another process.
            MsgBox("Tidak bisa menyalin: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub MuatRiwayat()
        Try
            ' The history table is refilled in place by SP_Deposit.IsiRiwayat, with 50 passed as
            ' its second argument. Any failure unbinds the grid silently instead of showing an
            ' error.
            SP_Deposit.IsiRiwayat(riwayat, 50)
            DGX.DataSource = riwayat
            RapikanKolom()
        Catch
            DGX.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each column is adjusted only if it exists, so a history table with fewer columns still binds
    ''' without error. Both amount columns are right-aligned with digit grouping, and the Kanal
    ''' column is hidden.
    ''' </summary>
    Private Sub RapikanKolom()
        If DGX.Columns.Contains("Ref_ID") Then DGX.Columns("Ref_ID").HeaderText = "Ref"
        If DGX.Columns.Contains("JumlahDiminta") Then
            DGX.Columns("JumlahDiminta").HeaderText = "Diminta"
            DGX.Columns("JumlahDiminta").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGX.Columns("JumlahDiminta").DefaultCellStyle.Format = "###,##0"
        End If
        If DGX.Columns.Contains("JumlahTransfer") Then
            DGX.Columns("JumlahTransfer").HeaderText = "Transfer"
            DGX.Columns("JumlahTransfer").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGX.Columns("JumlahTransfer").DefaultCellStyle.Format = "###,##0"
        End If
        If DGX.Columns.Contains("KodeUnik") Then DGX.Columns("KodeUnik").HeaderText = "Kode Unik"
        If DGX.Columns.Contains("AccountNo") Then DGX.Columns("AccountNo").HeaderText = "No. Rekening"
        If DGX.Columns.Contains("PaymentMethod") Then DGX.Columns("PaymentMethod").HeaderText = "Cara Bayar"
        If DGX.Columns.Contains("Catatan") Then DGX.Columns("Catatan").HeaderText = "Berita"
        If DGX.Columns.Contains("Tgl") Then DGX.Columns("Tgl").HeaderText = "Tanggal"
        If DGX.Columns.Contains("Kanal") Then DGX.Columns("Kanal").Visible = False
    End Sub

    ''' <summary>
    ''' Closing only dismisses the form; nothing is saved or cancelled on the server.
    ''' </summary>
    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
