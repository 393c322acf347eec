' Lets the user choose a date range and a salesman, then has ExportHtml build HTML reports, and
' shows HTML in the embedded browser wb. On load, the form sizes itself to the MDI parent, applies
' the saved style and theme, and fills cboSalesman from the dtSalesman table. The three report
' buttons read the same date pickers and combo text. LoadFile and LoadHtml put content into wb.
' The print button opens wb's print dialog after blanking the Internet Explorer page-setup header
' and footer, then restores them.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar.Rendering
Imports System.IO
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Public Class R_Sales_Pekerja

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Lowercasing first matters because ToTitleCase leaves all-uppercase words as they are. With
    ''' it, "BUDI SANTOSO" becomes "Budi Santoso". A Nothing name throws here.
    ''' </summary>
    Private Function normalizedName(ByVal name As String) As String
        Return CultureInfo.CurrentCulture.TextInfo.ToTitleCase(name.ToLower())
    End Function

    Sub SELECT_Salesman()
        Try
            ' If the query fails, the error is handled and execution continues, so the combo is
            ' filled from whatever dtSalesman already holds.
            DTCreate("Select * From Salesman", dtSalesman)
        Catch ex As Exception : HandleError(ex, "N/A (Handled by Global)", "", True) : End Try

        cboSalesman.Items.Clear()
        ' "Semua" always sits first, and the report buttons compare the combo text against it to
        ' decide whether to filter by salesman.
        cboSalesman.Items.Add("Semua")
        For Each rsSales As DataRow In dtSalesman.Rows
            ' The combo shows the title-cased form, so the name later passed to the report
            ' generators is this normalized text, not the raw column value.
            cboSalesman.Items.Add(normalizedName(CStr(rsSales.Item("Salesman"))).ToString)
        Next

    End Sub
    Private Sub Stock_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Fills the MDI parent below its ribbon and above its status strip, with fixed margins. A
        ' 1366x768 parent with a 150-pixel ribbon and a 22-pixel status strip gives 1346x556.
        Me.Size = New System.Drawing.Size(MDI_Parent.Width - 20, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 40)

        StyleManager.ManagerStyle = My.Settings.Style
        ' Each style index 0 to 9 maps to one back colour; any other value keeps the designer
        ' colour.
        If My.Settings.Style = 0 Then me.BackColor =  Color.FromArgb(194, 217, 247)
        If My.Settings.Style = 1 Then me.BackColor =  Color.FromArgb(202, 205, 214)
        If My.Settings.Style = 2 Then me.BackColor =  Color.FromArgb(125, 125, 125)
        If My.Settings.Style = 3 Then me.BackColor =  Color.FromArgb(238, 243, 250)
        If My.Settings.Style = 4 Then me.BackColor =  Color.WhiteSmoke
        If My.Settings.Style = 5 Then me.BackColor =  Color.FromArgb(207, 221, 238)
        If My.Settings.Style = 6 Then me.BackColor =  Color.FromArgb(211, 211, 211)
        If My.Settings.Style = 7 Then me.BackColor =  Color.WhiteSmoke
        If My.Settings.Style = 8 Then me.BackColor =  Color.FromArgb(208, 215, 226)
        If My.Settings.Style = 9 Then me.BackColor =  Color.White

        ' An unrecognised theme name leaves the background image untouched. "None" clears it, and
        ' only "Green Doted" is tiled instead of stretched.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If

        ' Runs after styling so the combo is filled once the form is shown.
        SELECT_Salesman()

    End Sub

    Private Sub btnSumaries_Click(sender As Object, e As EventArgs) Handles btnSumaries.Click
        Try
            ' The summary uses only the date range; the salesman selection is not passed. Only the
            ' date part of each picker is used.
            ExportHtml.GenerateSalesOngkosKerjaSummaries(dtDari.Value.Date, dtSampai.Value.Date)
        Catch ex As Exception
            MsgBox("Gagal membuat laporan HTML: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub btnDaftar_Click(sender As Object, e As EventArgs) Handles btnDaftar.Click
        Try
            ' The match ignores case, so "semua" typed by hand also sends an empty name rather
            ' than the literal word.
            If String.Equals(cboSalesman.Text, "Semua", StringComparison.CurrentCultureIgnoreCase) Then
                ExportHtml.GenerateSalesOngkosKerja(dtDari.Value.Date, dtSampai.Value.Date, "")
            Else
                ExportHtml.GenerateSalesOngkosKerja(dtDari.Value.Date, dtSampai.Value.Date, cboSalesman.Text)
            End If
        Catch ex As Exception
            MsgBox("Gagal membuat laporan HTML: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub btnDetail_Click(sender As Object, e As EventArgs) Handles btnDetail.Click
        Try
            ' Uses the same "Semua" rule as btnDaftar_Click, choosing between an empty name and
            ' the combo text.
            If String.Equals(cboSalesman.Text, "Semua", StringComparison.CurrentCultureIgnoreCase) Then
                ExportHtml.GenerateSalesOngkosKerjaPerPekerja(dtDari.Value.Date, dtSampai.Value.Date, "")
            Else
                ExportHtml.GenerateSalesOngkosKerjaPerPekerja(dtDari.Value.Date, dtSampai.Value.Date, cboSalesman.Text)
            End If
        Catch ex As Exception
            MsgBox("Gagal membuat laporan HTML: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Public Sub LoadFile(ByVal filePath As String)
        ' The Trim check also rejects paths made only of spaces.
        If String.IsNullOrEmpty(filePath) OrElse filePath.Trim = "" Then
            MessageBox.Show("Path file kosong.", "WebView", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Try
            ' Jika path relatif, gabungkan dengan base directory aplikasi
            Dim resolved As String = filePath
            ' Ekspand environment variables kalau ada (mis. %APPDATA%)
            resolved = Environment.ExpandEnvironmentVariables(resolved)

            If Not Path.IsPathRooted(resolved) Then
                ' A relative path is resolved against the application folder, not the current
                ' working directory. "Reports\a.html" becomes BaseDirectory\Reports\a.html.
                resolved = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, resolved)
            End If
            ' GetFullPath collapses "..\" segments, so the path shown in the not-found message is
            ' the real one.
            resolved = Path.GetFullPath(resolved)

            If Not File.Exists(resolved) Then
                MessageBox.Show("File tidak ditemukan:" & vbCrLf & resolved, "WebView", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            ' Buat URI absolut lalu navigasi
            Dim uri As New Uri(resolved)
            wb.Navigate(uri.AbsoluteUri)
        Catch ex As Exception
            MessageBox.Show("Gagal membuka file: " & ex.Message, "WebView", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Public Sub LoadHtml(ByVal html As String)
        ' Nothing is ignored silently, while an empty string still replaces the page with a blank
        ' document.
        If html Is Nothing Then Exit Sub
        Try
            wb.DocumentText = html
        Catch ex As Exception
            MessageBox.Show("Gagal memuat HTML: " & ex.Message, "WebView", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtnExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Try
            If wb Is Nothing Then
                MessageBox.Show("Browser belum siap.", "Export PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            Dim subKeyPath As String = "Software\\Microsoft\\Internet Explorer\\PageSetup"
            Dim key As Microsoft.Win32.RegistryKey = Nothing
            Dim headerValue As String = String.Empty
            Dim footerValue As String = String.Empty

            Try
                ' The key is opened writable so the values can be changed. If it does not exist,
                ' the dialog still opens with the current settings left alone.
                key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(subKeyPath, True)
                If key IsNot Nothing Then
                    ' Simpan nilai sebelumnya
                    headerValue = CStr(key.GetValue("header", String.Empty))
                    ' A missing value reads as an empty string, so restoring later writes an empty
                    ' value instead of removing it.
                    footerValue = CStr(key.GetValue("footer", String.Empty))
                    ' Kosongkan supaya tidak muncul di hasil cetak
                    key.SetValue("header", String.Empty)
                    key.SetValue("footer", String.Empty)
                End If

                ' Tampilkan dialog cetak; pengguna harus memilih "Microsoft Print to PDF"
                Me.wb.ShowPrintDialog()
            Finally
                ' Kembalikan nilai registry bila sebelumnya ada
                Try
                    ' This runs in Finally, so the saved header and footer are written back even
                    ' if the dialog throws. Restore errors are swallowed so they cannot replace
                    ' the outer exception.
                    If key IsNot Nothing Then
                        key.SetValue("header", headerValue)
                        key.SetValue("footer", footerValue)
                        key.Close()
                    End If
                Catch
                    ' ignore
                End Try
            End Try
        Catch ex As Exception
            MessageBox.Show("Gagal membuka dialog cetak: " & ex.Message, "Export PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
