Imports System.IO

Public Class WebView
    Private wb As WebBrowser

    Public Sub New()
        InitializeComponent()

        ' Toolbar sederhana
        Dim bar As New Panel With {.Dock = DockStyle.Top, .Height = 40, .Padding = New Padding(6)}
        bar.BackColor = SystemColors.Control

        Dim btn As New Button With {.Text = "Export PDF", .AutoSize = True}
        btn.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btn.Location = New Point(8, 6)
        AddHandler btn.Click, AddressOf BtnExport_Click
        bar.Controls.Add(btn)
        Controls.Add(bar)

        ' WebBrowser
        wb = New WebBrowser With {
            .Dock = DockStyle.Fill,
            .ScriptErrorsSuppressed = True,
            .AllowWebBrowserDrop = False,
            .IsWebBrowserContextMenuEnabled = True
        }
        Controls.Add(wb)

        StartPosition = FormStartPosition.CenterParent
        ' Esc triggers btnClose, which closes the form.
        CancelButton = btnClose
    End Sub

    ' Buka file lewat jalur (HTML, PDF, dsb). Menangani spasi & path relatif.
    Public Sub LoadFile(filePath As String)
        ' A path of only spaces counts as empty.
        If String.IsNullOrEmpty(filePath) OrElse filePath.Trim() = "" Then
            MessageBox.Show("Path file kosong.", "WebView", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            ' Resolusi path relatif terhadap folder aplikasi jika perlu
            Dim resolvedPath As String = filePath
            ' Relative paths resolve against the application folder, not the current working
            ' directory.
            If Not Path.IsPathRooted(resolvedPath) Then
                resolvedPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, resolvedPath)
            End If

            ' Ekspansi env vars (jika ada %..%)
            resolvedPath = Environment.ExpandEnvironmentVariables(resolvedPath)
            ' Normalisasi ke path lengkap
            resolvedPath = Path.GetFullPath(resolvedPath)

            If Not File.Exists(resolvedPath) Then
                ' The message shows the fully resolved path, so the user sees where the file was
                ' looked for.
                MessageBox.Show("File tidak ditemukan:" & vbCrLf & resolvedPath, "WebView", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Bentuk URI file:// yang benar (Uri akan meng-encode char khusus seperti spasi)
            Dim fileUri = New Uri(resolvedPath)
            ' Navigate ke URI absolut (menghindari masalah spasi)
            wb.Navigate(fileUri.AbsoluteUri)
        Catch ex As Exception
            ' Errors from resolving or navigating, such as invalid path characters, are shown to
            ' the user and not rethrown.
            MessageBox.Show("Gagal membuka file: " & ex.Message, "WebView", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Opsional: tampilkan HTML mentah (string) dalam WebView
    Public Sub LoadHtml(html As String)
        ' Nothing is ignored without a message, but an empty string is still loaded.
        If html Is Nothing Then Exit Sub
        Try
            ' Tulis HTML mentah ke komponen WebBrowser
            wb.DocumentText = html
        Catch ex As Exception
            MessageBox.Show("Gagal memuat HTML: " & ex.Message, "WebView", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Export PDF via WebBrowser: memicu dialog print OS/driver agar bisa pilih Microsoft Print to PDF
    Private Sub BtnExport_Click(sender As Object, e As EventArgs)
        Try
            If wb Is Nothing Then
                MessageBox.Show("Browser belum siap.", "Export PDF", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Memicu dialog print bawaan WebBrowser
            ' Orientasi/pengaturan dapat dikendalikan dari dialog print sistem.
            wb.ShowPrintDialog()
        Catch ex As Exception
            MessageBox.Show("Gagal membuka dialog cetak: " & ex.Message, "Export PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
