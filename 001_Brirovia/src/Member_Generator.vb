' Generates a numbered batch of member cards and prints them through a Crystal report. Proses
' first empties the Member table. It then builds each code from the prefix box plus a serial
' padded to four digits, renders the code as a Code 128 barcode PNG, loads a fixed picture from
' the Gambar folder, and inserts one row per code. Print and Preview stay disabled until a batch
' finishes. Preview reloads Member.rpt, sets its printer and paper, logs in and hands the report
' to the viewer CR, which Export then uses.
Imports GenCode128
Imports System.IO
Imports System.Data.SqlClient

Public Class Member_Generator

    Public FormColor As Color
    ''' <summary>
    ''' Filled from txtSeriAwal by implicit conversion, so non-numeric text throws inside the Try
    ''' and stops the batch before any delete.
    ''' </summary>
    Dim intSeriAwal As Integer
    Dim intSeri As Integer
    ''' <summary>
    ''' Holds the latest generated code; after the loop it is the last one, which is shown in
    ''' txtSeriAkhir.
    ''' </summary>
    Dim Seri As String

    Sub Proses()

        ' The empty check must come first because Convert.ToDecimal("") throws, and these checks
        ' sit outside the Try.
        If txtJumlah.Text = "" Then
            MsgBox("Mohon Masukan Jumlah Member yang Akan Dicetak", vbInformation)
            Exit Sub
        End If

        If Convert.ToDecimal(txtJumlah.Text) = 0 Then
            MsgBox("Mohon Masukan Jumlah Member yang Akan Dicetak", vbInformation)
            Exit Sub
        End If

        Try


            intSeriAwal = txtSeriAwal.Text

            PB.Value = 0
            ' Convert.ToInt16 caps the count at 32767; a larger value throws OverflowException and
            ' goes to HandleError.
            PB.Maximum = Convert.ToInt16(txtJumlah.Text)

            ' The table is cleared and the buttons are disabled before any insert. A failure
            ' partway through leaves only the rows inserted so far, with Print and Preview still
            ' off.
            DELETE()
            btnPrint.Enabled = False
            btnPreview.Enabled = False

            Dim Length As Integer
            Dim Tambah As String


            Dim SQL As New System.Data.SqlClient.SqlCommand

            With SQL

                For Looping = 0 To Convert.ToInt16(txtJumlah.Text) - 1

                    ' Example: with a start serial of 7, the third pass (Looping = 2) gives 9.
                    intSeri = CInt(intSeriAwal) + Looping

                    Length = intSeri.ToString.Length
                    ' Pads to four digits. For example, 9 becomes "0009" and 42 becomes "0042",
                    ' while 12345 gets no padding and stays five digits.
                    If Length = 1 Then
                        Tambah = "000"
                    ElseIf Length = 2 Then
                        Tambah = "00"
                    ElseIf Length = 3 Then
                        Tambah = "0"
                    Else
                        Tambah = ""
                    End If

                    ' Example: prefix "T1" with serial 9 gives "T10009". The prefix comes from the
                    ' Terminal_ID setting at load, unless the user edits it.
                    Seri = txtFront.Text & Tambah & intSeri.ToString

                    With SQL
                        ' One command object is reused for every row, so the previous row's
                        ' parameters must be removed before adding new ones.
                        .Parameters.Clear()

                        .Parameters.AddWithValue("@Kode", Seri)
                        Dim stream As New MemoryStream
                        ' Renders Seri as a Code 128 image, which is then encoded to PNG bytes in
                        ' memory so it can be stored as a binary parameter.
                        Dim Code As Image = Code128Rendering.MakeBarcodeImage(Seri, Integer.Parse(2), True)
                        Code.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
                        Dim Barcode As Byte() = stream.ToArray()
                        Code.Dispose()
                        stream.Dispose()

                        '----------------------Picture-----------------------------
                        Dim stream_Picture As New MemoryStream
                        ' The same picture file is read and re-encoded on every pass. If it is
                        ' missing, the exception stops the batch with earlier rows already
                        ' inserted.
                        Dim Code_Picture As Image = Image.FromFile(Path.Combine(Application.StartupPath, "Gambar", "Member.png"))
                        Code_Picture.Save(stream_Picture, System.Drawing.Imaging.ImageFormat.Png)
                        Dim Picture As Byte() = stream_Picture.ToArray()
                        Code_Picture.Dispose()
                        stream_Picture.Dispose()

                        .Parameters.AddWithValue("@Barcode", Barcode)
                        .Parameters.AddWithValue("@Member", Picture)
                        ' There is no column list, so the values must match the table's column
                        ' order: code, barcode, picture.
                        .CommandText = "INSERT INTO Member VALUES(@Kode,@Barcode,@Member)"
                        SQL_Safe.ExecuteNonQuerySafe(SQL, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                    End With

                    ' Steps once per inserted row, so the bar reaches Maximum exactly when the
                    ' count is done.
                    PB.Value += 1
                Next

                txtSeriAkhir.Text = Seri
                btnPrint.Enabled = True
                btnPreview.Enabled = True

            End With

        Catch ex As Exception
            ' On any failure, Print and Preview stay disabled, because only the success path
            ' re-enables them.
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try


    End Sub

    ''' <summary>
    ''' Removes every row with no condition; Proses relies on this to start each batch from an empty
    ''' table.
    ''' </summary>
    Private Sub DELETE()
        Dim SQL As New System.Data.SqlClient.SqlCommand

        With SQL
            .CommandText = "DELETE FROM Member"
            SQL_Safe.ExecuteNonQuerySafe(SQL, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
        End With

    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Style values 0 to 9 each pick a header colour; any other value leaves the designer colour
    ''' unchanged. For example, style 2 gives grey 125,125,125.
    ''' </summary>
    Private Sub Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StyleManager.ManagerStyle = My.Settings.Style

        If My.Settings.Style = 0 Then
            Head.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Head.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Head.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Head.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Head.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Head.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Head.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Head.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Head.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Head.BackColor = Color.White
        End If


        ' Uses the same table as Head, so header and footer always match.
        If My.Settings.Style = 0 Then
            Foot.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Foot.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Foot.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Foot.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Foot.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Foot.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Foot.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Foot.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Foot.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Foot.BackColor = Color.White
        End If

        Me.BackColor = Color.WhiteSmoke

        btnPrint.Enabled = False
        btnPreview.Enabled = False

        txtFront.Text = My.Settings.Terminal_ID

        txtJumlah.Select()
    End Sub

    Private Sub txtJumlah_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJumlah.KeyPress
        ' InStr returns 0 for a character outside the digits. Anything that is neither a digit nor
        ' backspace (code 8) is replaced with Chr(0), which the box discards.
        If InStr("0123456789", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
    End Sub

    Private Sub txtJumlah_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumlah.TextChanged
        ' Clearing the count disables printing. Only a completed Proses turns printing back on;
        ' typing a new count does not.
        If txtJumlah.Text = "" Then
            btnPrint.Enabled = False
            btnPreview.Enabled = False
            Exit Sub
        Else
        End If
    End Sub

    Private Sub btnProses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProses.Click
        ' Proses empties the whole Member table after its input checks, so the table and the
        ' report built on it hold only the latest batch.
        Proses()

    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Try

            Dim otproc As New Process
            Dim opsi = New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
            opsi.UseShellExecute = True
            opsi.WindowStyle = ProcessWindowStyle.Normal
            otproc.StartInfo = opsi
            otproc.Start()
            ' Only the reference is dropped; the started program keeps running.
            otproc = Nothing
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Prints one copy to the printer currently set on cryRpt, which Preview sets from the
        ' Printer_Barcode setting.
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub btnPreview_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Try

            ' The report is closed and loaded again before its print options change. The database
            ' login comes after loading and before the viewer gets the report.
            cryRpt.Close()
            ' The report file is resolved relative to the program's startup folder, under Report.
            cryRpt.Load(Application.StartupPath & "\Report\Member.rpt")
            cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Barcode
            cryRpt.PrintOptions.PaperSize = CrystalDecisions.[Shared].PaperSize.PaperA4
            cryRpt.Refresh()
            CrDBLogin()
            CR.ReportSource = cryRpt

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            ' Works on the report assigned to CR in Preview.
            CR.ExportReport()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

End Class
