' Shows a help file inside an embedded WebBrowser, with Print and Close buttons in a 40-pixel
' strip along the bottom. Callers construct the form and then call LoadFile with a file path. The
' constructor lays out the controls, and the Resize handler keeps the two buttons 180 and 90
' pixels from the right edge of the client area.
Imports System.IO
Public Class PanduanViewer
    Inherits Form

    Private WithEvents web As New WebBrowser()
    Private btnClose As New Button()
    Private btnPrint As New Button()

    Public Sub New()
        MyBase.New()

        Me.Text = "Panduan"
        Me.Size = New Size(900, 600)
        Me.StartPosition = FormStartPosition.CenterParent

        ' Web browser fill
        web.Dock = DockStyle.Fill
        ' Script errors raised by the loaded page produce no dialog.
        web.ScriptErrorsSuppressed = True

        ' bottom panel for buttons
        Dim panel As New Panel()
        panel.Dock = DockStyle.Bottom
        panel.Height = 40
        panel.Padding = New Padding(6)

        btnPrint.Text = "Print"
        btnPrint.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom
        btnPrint.Width = 80
        btnPrint.Height = 26
        ' For a client width of 884, Print sits at 704 and Close at 794, which leaves 10 pixels to
        ' the right of Close.
        btnPrint.Left = Me.ClientSize.Width - 180
        btnPrint.Top = 6
        AddHandler btnPrint.Click, AddressOf BtnPrint_Click

        btnClose.Text = "Close"
        btnClose.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom
        btnClose.Width = 80
        btnClose.Height = 26
        btnClose.Left = Me.ClientSize.Width - 90
        btnClose.Top = 6
        AddHandler btnClose.Click, AddressOf BtnClose_Click

        panel.Controls.Add(btnPrint)
        panel.Controls.Add(btnClose)
        ' The browser is added before the panel, and docking lays out later-added controls first.
        ' So the panel claims the bottom and the browser fills what remains.
        Me.Controls.Add(web)
        Me.Controls.Add(panel)

        ' ensure resizing keeps buttons positioned
        AddHandler Me.Resize, AddressOf PanduanViewer_Resize
    End Sub

    Private Sub PanduanViewer_Resize(sender As Object, e As EventArgs)
        Try
            ' reposition buttons on resize
            btnPrint.Left = Me.ClientSize.Width - 180
            btnClose.Left = Me.ClientSize.Width - 90
        Catch
        End Try
    End Sub

    Public Sub LoadFile(path As String)
        ' A null or empty path, or a missing file, throws to the caller; only a failure inside
        ' Navigate is shown as a message box.
        If String.IsNullOrEmpty(path) Then Throw New ArgumentNullException(NameOf(path))
        If Not File.Exists(path) Then Throw New FileNotFoundException("File panduan tidak ditemukan.", path)
        Try
            ' Let the browser handle opening HTML/PDF (external viewer may be used by Windows)
            web.Navigate(path)
        Catch ex As Exception
            MessageBox.Show("Gagal membuka panduan: " & ex.Message, "Panduan", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs)
        Try
            ' Opens the browser's own print dialog for whatever document is currently loaded.
            web.ShowPrintDialog()
        Catch ex As Exception
            MessageBox.Show("Gagal mencetak: " & ex.Message, "Panduan", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class
