Imports System.Drawing.Printing
Imports GenCode128

''' <summary>
''' Barcode labels on a sheet printer (laserjet/inkjet, My.Settings.Printer_Barcode): txtJumlah labels of the item,
''' each with its name, a Code 128 bar code of its code and its price, four to a row; Preview draws the first sheet.
''' </summary>
Public Class Barcode
    Private WithEvents Doc As New PrintDocument
    Private Printed As Integer
    Const LabelW As Integer = 190, LabelH As Integer = 100, PerRow As Integer = 4

    Private Sub Barcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
        If Not IsNumeric(txtJumlah.Text) Then txtJumlah.Text = 1
        btnPreview.PerformClick()
    End Sub

    Private Function Ready() As Boolean
        If txtNama.Text = "" Then MsgBox("Kode Barang Belum Diisi", MsgBoxStyle.Exclamation) : txtKodeBrg.Select() : Return False
        If Not IsNumeric(txtJumlah.Text) OrElse CInt(txtJumlah.Text) <= 0 Then MsgBox("Jumlah Tidak Boleh 0", MsgBoxStyle.Exclamation) : txtJumlah.Select() : Return False
        Return True
    End Function

    Private Sub Doc_BeginPrint(sender As Object, e As PrintEventArgs) Handles Doc.BeginPrint
        Printed = 0
    End Sub

    Private Sub Doc_PrintPage(sender As Object, e As PrintPageEventArgs) Handles Doc.PrintPage
        Dim Jumlah As Integer = CInt(txtJumlah.Text)
        Dim Bars As Image = Code128Rendering.MakeBarcodeImage(txtKodeBrg.Text, 2, True)
        Dim x As Integer = e.MarginBounds.Left, y As Integer = e.MarginBounds.Top
        Using f As New Font("Arial", 7)
            Do While Printed < Jumlah And y + LabelH <= e.MarginBounds.Bottom
                e.Graphics.DrawString(txtNama.Text, f, Brushes.Black, New RectangleF(x, y, LabelW - 10, 14))
                e.Graphics.DrawImage(Bars, New Rectangle(x, y + 15, LabelW - 10, 50))
                e.Graphics.DrawString(txtKodeBrg.Text & "   Rp " & txtHarga.Text, f, Brushes.Black, x, y + 68)
                Printed += 1
                x += LabelW
                If Printed Mod PerRow = 0 Then x = e.MarginBounds.Left : y += LabelH
            Loop
        End Using
        e.HasMorePages = Printed < Jumlah
    End Sub

    ' The first sheet drawn as the printer gets it (A4 at 100 dpi, half-inch margins).
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If Not Ready() Then Exit Sub
        Dim Sheet As New Bitmap(827, 1169)
        Using g As Graphics = Graphics.FromImage(Sheet)
            g.Clear(Color.White)
            Printed = 0
            Doc_PrintPage(Doc, New PrintPageEventArgs(g, New Rectangle(50, 50, 727, 1069), New Rectangle(0, 0, 827, 1169), Nothing))
        End Using
        picPreview.Image = Sheet
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If Not Ready() Then Exit Sub
        Try
            Doc.PrinterSettings.PrinterName = My.Settings.Printer_Barcode
            Doc.Print()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With Find_Barang
            .Lokasi = My.Settings.Location
            .Status = "Barcode"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub txtKodeBrg_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBrg.KeyDown
        If e.KeyCode = Keys.Enter And txtKodeBrg.Text <> "" Then CEK_Barang()
        If e.KeyCode = Keys.F5 Or (e.KeyCode = Keys.Enter And txtKodeBrg.Text = "") Then btnCari.PerformClick()
    End Sub

    Private Sub txtJumlah_KeyDown(sender As Object, e As KeyEventArgs) Handles txtJumlah.KeyDown
        If e.KeyCode = Keys.Enter Then btnPreview.PerformClick()
    End Sub
End Class
