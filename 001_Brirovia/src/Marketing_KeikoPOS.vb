' Shows a promotional upgrade dialog with a feature list, an optional embedded video and the
' current activation code. On load it colours the form from the saved style index, adds the
' feature labels and then tries to embed a local video through a generated HTML page. The close
' button records a "don't show again" choice as a marker file, first beside the executable and
' otherwise in the user's application-data folder. The shared ShouldShow checks both locations, so
' callers can ask it before opening the form.
Imports System.IO

Public Class Marketing_KeikoPOS

    ''' <summary>
    ''' Only whether this file exists matters: its timestamp content is never read back.
    ''' </summary>
    Private Const MARKER_FILE As String = "Marketing_KeikoPOS.hide"
    ''' <summary>
    ''' Stays Nothing when the video file is absent, since it is only created after that check.
    ''' </summary>
    Private WithEvents wbVideo As WebBrowser

    Private Sub Marketing_KeikoPOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "KeikoPOS - Upgrade ke Sistem POS Modern"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        ' Style indexes 0 to 9 each pick a background colour; any other value keeps the designer's
        ' colour.
        StyleManager.ManagerStyle = My.Settings.Style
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
        LoadContent()
        LoadVideo()
    End Sub

    Private Sub LoadVideo()
        Try
            ' Looks for the video in a Video folder under the startup directory; if it is missing
            ' the method returns before any control is added, so the panel stays empty.
            Dim videoPath As String = Path.Combine(Path.Combine(Application.StartupPath, "Video"), "KeikoPOS.mp4")
            If Not File.Exists(videoPath) Then Return

            wbVideo = New WebBrowser()
            wbVideo.Dock = DockStyle.Fill
            wbVideo.Name = "wbVideo"
            wbVideo.ScriptErrorsSuppressed = True
            wbVideo.IsWebBrowserContextMenuEnabled = False
            PanelVideo.Controls.Add(wbVideo)

            Dim videoUrl As String = "file:///" & videoPath.Replace("\", "/")
            Dim htmlPath As String = Path.Combine(Path.Combine(Application.StartupPath, "Video"), "player.html")
            ' The X-UA-Compatible meta asks the Internet Explorer engine behind WebBrowser for its
            ' newest mode, which the HTML5 video element needs.
            Dim html As String = "<!DOCTYPE html><html><head>" & _
                "<meta http-equiv='X-UA-Compatible' content='IE=edge'>" & _
                "<style>body{margin:0;overflow:hidden;background:#000;display:flex;align-items:center;justify-content:center;height:100vh}</style>" & _
                "</head><body>" & _
                "<video autoplay loop controls style='max-width:100%;max-height:100%'><source src='" & videoUrl & "' type='video/mp4'></video>" & _
                "</body></html>"
            ' The page is rewritten on every load; if writing fails, the empty Catch hides the
            ' error and the browser control stays blank.
            File.WriteAllText(htmlPath, html)
            wbVideo.Navigate(htmlPath)
        Catch
        End Try
    End Sub

    Private Sub LoadContent()
        ' Rows start at y=170 and step 20 pixels, so the sixteenth row sits at 170 + 15*20 = 470.
        Dim y As Integer = 170
        Dim fitur() As String = {
            "Multi-Platform  |  Android, Desktop (Windows/Linux) — satu kode base",
            "Multi Tipe Usaha  |  Retail, Apotek, Bengkel, Elektronik, Manufaktur",
            "Offline-First  |  Bekerja tanpa internet, sinkron otomatis saat online",
            "Multi-Lokasi  |  Pantau semua cabang dari satu dashboard, real-time",
            "UI Modern  |  Jetpack Compose — responsif, cepat, dan intuitif",
            "Akuntansi Built-In  |  Jurnal otomatis, Buku Besar, Neraca, Laba Rugi",
            "Manajemen Stok  |  Stok per lokasi, batch, FEFO, mutasi antar cabang",
            "Varian & Batch  |  Kelola varian barang, no batch, expire date, FEFO otomatis",
            "IMEI Tracking  |  Tracking IMEI untuk produk elektronik — garansi & riwayat",
            "OCR Faktur  |  Scan nota supplier pakai AI — auto-extract item & harga",
            "BOM  |  Bill of Materials untuk manufaktur — komponen & biaya produksi",
            "Laporan Lengkap  |  Penjualan, pembelian, piutang, hutang, stok — satu klik",
            "API Terintegrasi  |  Koneksi mudah dengan sistem lain (mobile app)",
            "PPOB Terintegrasi  |  Penjualan pulsa, PLN, PDAM, BPJS, & pembayaran online",
            "1 Klik Migrasi  |  Data Brirovia langsung pindah ke KeikoPOS",
            "Pantau Bisnis Darimana Saja  |  Akses dari HP, tablet, atau laptop"
        }

        For Each f As String In fitur
            ' Splits on the exact two-spaces, pipe, two-spaces separator; an entry without exactly
            ' one separator adds no labels but still advances y, leaving a blank row.
            Dim parts() As String = f.Split({"  |  "}, StringSplitOptions.None)
            If parts.Length = 2 Then
                Dim lblFeature As New Label()
                lblFeature.Text = "▶ " & parts(0)
                lblFeature.Font = New Drawing.Font("Segoe UI", 9.0!, FontStyle.Bold)
                lblFeature.ForeColor = Drawing.Color.FromArgb(0, 80, 160)
                lblFeature.AutoSize = True
                lblFeature.Location = New Drawing.Point(25, y)

                Dim lblDesc As New Label()
                lblDesc.Text = parts(1)
                lblDesc.Font = New Drawing.Font("Segoe UI", 9.0!)
                lblDesc.ForeColor = Drawing.Color.FromArgb(60, 60, 60)
                lblDesc.AutoSize = True
                ' Descriptions share a fixed column at x=210, whatever the width of the feature
                ' name.
                lblDesc.Location = New Drawing.Point(210, y)

                Me.Controls.Add(lblFeature)
                Me.Controls.Add(lblDesc)
            End If
            y += 20
        Next

        ' The code is shown only when the status string is exactly "Aktif"; otherwise both the
        ' text box and the copy button are hidden.
        If GlobalVariable.Status_Aktivasi = "Aktif" Then
            txtKodeAktivasi.Text = GlobalVariable.ActivationCode
        Else
            txtKodeAktivasi.Visible = False
            btnCopyKode.Visible = False
        End If
    End Sub

    Private Sub btnCopyKode_Click(sender As Object, e As EventArgs) Handles btnCopyKode.Click
        Try
            ' An empty box copies nothing; clipboard errors are swallowed, leaving the button text
            ' unchanged.
            If txtKodeAktivasi.Text <> "" Then
                Clipboard.SetText(txtKodeAktivasi.Text)
                ' The "Copied!" label is never reset while the form stays open.
                btnCopyKode.Text = "Copied!"
                btnCopyKode.ForeColor = System.Drawing.Color.Green
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Try
            ' Opens the installer link with the shell's default handler; any failure is silently
            ' ignored.
            Process.Start("https://pos-vendor.example/share/Installer/KeikoPOS.msi")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnPlayStore_Click(sender As Object, e As EventArgs) Handles btnPlayStore.Click
        Try
            ' Opens the mobile store listing the same way, with referral parameters in the query
            ' string.
            Process.Start("https://play.google.com/store/apps/details?id=com.example.keikopos&referrer=utm_source%3Dexample_web%26utm_medium%3Dorganic%26utm_campaign%3Dkeikopos_landing")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Only this button saves the choice; closing the window any other way skips SaveDontShow.
        SaveDontShow()
        Me.Close()
    End Sub

    Private Sub lnkPlayVideo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPlayVideo.LinkClicked
        Try
            Dim videoPath As String = Path.Combine(Path.Combine(Application.StartupPath, "Video"), "KeikoPOS.mp4")
            If File.Exists(videoPath) Then
                ' Hands the file to the system's default player, independent of the embedded view.
                Process.Start(videoPath)
            Else
                MsgBox("File video tidak ditemukan: " & videoPath, MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Gagal membuka video: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub SaveDontShow()
        ' Nothing is written unless the box is ticked, so an earlier marker is never removed here.
        If chkDontShow.Checked Then
            Try
                Dim markerPath As String = Path.Combine(Application.StartupPath, MARKER_FILE)
                File.WriteAllText(markerPath, Format(Now, "yyyy-MM-dd HH:mm:ss"))
            Catch
                ' If writing beside the executable fails, the marker goes to the per-user
                ' application-data folder, which ShouldShow also checks.
                Try
                    Dim userMarkerPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), MARKER_FILE)
                    File.WriteAllText(userMarkerPath, Format(Now, "yyyy-MM-dd HH:mm:ss"))
                Catch ex As Exception
                    ' A message appears only when both locations fail.
                    MsgBox("Gagal menyimpan pilihan: " & ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End Try
        End If
    End Sub

    Public Shared Function ShouldShow() As Boolean
        Try
            Dim markerPath As String = Path.Combine(Application.StartupPath, MARKER_FILE)
            ' Returns True only when neither marker exists; a marker in either folder suppresses
            ' the dialog.
            Return Not File.Exists(markerPath) AndAlso Not File.Exists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), MARKER_FILE))
        Catch
            ' Any error while checking defaults to showing the dialog.
            Return True
        End Try
    End Function

End Class
