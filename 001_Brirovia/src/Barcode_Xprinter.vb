''' <summary>
''' Barcode stickers on an Xprinter direct-thermal label printer (My.Settings.Printer_Barcode), 30 x 15 mm: the
''' item's name (on two lines for "Xprinter 30X15 2 Lines"), a Code 128 bar code of its code and its price, sent
''' raw as TSPL commands, txtJumlah copies.
''' </summary>
Public Class Barcode_Xprinter
    Private Sub Barcode_Xprinter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    End Sub

    Public Sub CEK_Barang()
        Dim dt As DataTable = ParamTable("SELECT Nama, Harga FROM Barang WHERE Kode=@Kode", "@Kode", txtKodeBrg.Text)
        If dt.Rows.Count = 0 Then
            txtNama.Text = "" : txtHarga.Text = ""
            MsgBox("Barang Tidak Ditemukan", MsgBoxStyle.Critical)
            Exit Sub
        End If
        txtNama.Text = dt.Rows(0)("Nama").ToString
        txtHarga.Text = Format(CDec(If(IsDBNull(dt.Rows(0)("Harga")), 0, dt.Rows(0)("Harga"))), "###,##0")
        txtJumlah.Select()
    End Sub

    ''' <summary>The TSPL job for the sticker; 8 dots per mm (203 dpi).</summary>
    Function TSPL() As String
        Dim Nama As String = txtNama.Text.Replace("""", "'")
        Dim Cmd As String = "SIZE 30 mm,15 mm" & vbCrLf & "GAP 2 mm,0 mm" & vbCrLf & "DIRECTION 1" & vbCrLf & "CLS" & vbCrLf
        Dim y As Integer = 22
        If My.Settings.Kertas_Sticker = "Xprinter 30X15 2 Lines" And Nama.Length > 20 Then
            Cmd &= "TEXT 8,2,""1"",0,1,1,""" & Nama.Substring(0, 20) & """" & vbCrLf
            Cmd &= "TEXT 8,16,""1"",0,1,1,""" & Strings.Left(Nama.Substring(20), 20) & """" & vbCrLf
            y = 32
        Else
            Cmd &= "TEXT 8,4,""1"",0,1,1,""" & Strings.Left(Nama, 20) & """" & vbCrLf
        End If
        Cmd &= "BARCODE 8," & y & ",""128""," & (80 - y) & ",1,0,1,2,""" & txtKodeBrg.Text & """" & vbCrLf
        Cmd &= "TEXT 8,100,""1"",0,1,1,""Rp " & txtHarga.Text & """" & vbCrLf
        Return Cmd & "PRINT " & CInt(txtJumlah.Text) & vbCrLf
    End Function

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If txtNama.Text = "" Then
            MsgBox("Kode Barang Belum Diisi", MsgBoxStyle.Exclamation) : txtKodeBrg.Select() : Exit Sub
        End If
        If Not IsNumeric(txtJumlah.Text) OrElse CInt(txtJumlah.Text) <= 0 Then
            MsgBox("Jumlah Tidak Boleh 0", MsgBoxStyle.Exclamation) : txtJumlah.Select() : Exit Sub
        End If
        Dim prn As New RawPrinterHelper
        If Not prn.SendStringToPrinter(My.Settings.Printer_Barcode, TSPL()) Then MsgBox("Gagal Mencetak Ke " & My.Settings.Printer_Barcode, MsgBoxStyle.Critical)
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With Find_Barang
            .Lokasi = My.Settings.Location
            .Status = "Barcode Xprinter"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub txtKodeBrg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter And txtKodeBrg.Text <> "" Then CEK_Barang()
        If e.KeyCode = Keys.F5 Or (e.KeyCode = Keys.Enter And txtKodeBrg.Text = "") Then btnCari.PerformClick()
    End Sub

    Private Sub txtJumlah_KeyDown(sender As Object, e As KeyEventArgs) Handles txtJumlah.KeyDown
        If e.KeyCode = Keys.Enter Then btnPrint.PerformClick()
    End Sub
End Class
