''' <summary>
''' Sets up a sales-per-item report by date range and item code, and opens it. Enter on the code
''' box, or F5 and the Cari button through the Find_Barang search form, lead to CEK_BARANG.
''' CEK_BARANG looks the code up in Barang and is the only place that turns Preview on. Preview
''' writes the report name into the shared ReportType and opens the Reports form. Enter moves focus
''' from the start date to the end date, then to the code box, so the whole form can be filled from
''' the keyboard.
''' </summary>
Public Class Sales_Itemized
    ''' <summary>
    ''' Looks up the typed code. A match fills the name and enables Preview; no match warns and
    ''' disables it. Any exception is reported, clears the name and disables Preview.
    ''' </summary>
    Public Sub CEK_BARANG()
        ' The typed code is passed as the @Kode parameter, not joined into the SQL text, so quotes
        ' in a code do not change the query.
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .CommandText = "Select * From Barang WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
        End With
        Try
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If Reader.Read Then
                ' Index 1 of a Select * row follows the Barang table's column order, so reordering
                ' that table's columns would put a different value in the name box.
                txtNamaBarang.Text = Reader.GetValue(1)
                btnPreview.Enabled = True
            Else
                Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode barang atau tekan F5 Untuk Mencari", vbExclamation)
                btnPreview.Enabled = False
            End If
        Catch ex As Exception
            txtNamaBarang.Text = ""
            btnPreview.Enabled = False
            If Reader IsNot Nothing Then Msg = MsgBox(ex.Message, vbCritical)
        End Try
    End Sub

    Private Sub txtKodeBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call CEK_BARANG()
        ElseIf e.KeyCode = Keys.F5 Then
            ' These steps match btnCari_Click exactly, so F5 and the button open the search form
            ' in the same way.
            With Find_Barang
                .Lokasi = My.Settings.Location
                .Status = "Sales Itemized"
                .MdiParent = MDI_Parent

                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub Sales_Itemized_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is kept 30 pixels shorter than the space left inside the parent, e.g. 800 − 150
        ' ribbon − 22 status = 628, so a 700-pixel form shrinks to 598 while a 550-pixel form is
        ' left alone.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height) - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style
        ' Styles 0 to 9 each pick a fixed back colour. Any other value leaves the designer's
        ' colour as it is.
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If

        ' An unlisted theme name leaves the background image unchanged. Only "None" removes it.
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

        ' Preview stays off until CEK_BARANG finds a matching code, so no report opens for an item
        ' that was never looked up.
        btnPreview.Enabled = False
    End Sub

    Private Sub dtDari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        ' Enter passes focus along the chain dtDari, dtSampai, txtKodeBarang. Enter in the code
        ' box then runs the lookup.
        If e.KeyCode = Keys.Enter Then
            dtSampai.Select()
        End If
    End Sub

    Private Sub dtSampai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKodeBarang.Select()
        End If
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' The two branches differ only in the ReportType text, which is how the report form tells
        ' the plain listing from the one grouped by customer.
        If chkGroupByCustomer.Checked = False Then
            ReportType = "Periodic Sales Per Item"
            With Reports
                .MdiParent = MDI_Parent
                .CR.Dock = DockStyle.Fill
                .lblReport.Visible = False
                ' ReportType is set before the form is shown and is also copied into its hidden
                ' label.
                .lblReport.Text = ReportType
                .Show()
                .Focus()

                ' Clicking the report form's own Preview after Show builds the report at once, so
                ' the user doesn't have to press a second button.
                .btnPreview.PerformClick()
            End With
        Else
            ReportType = "Periodic Sales Per Item Group By Customer"
            With Reports
                .MdiParent = MDI_Parent
                .CR.Dock = DockStyle.Fill
                .lblReport.Visible = False
                .lblReport.Text = ReportType
                .Show()
                .Focus()

                .btnPreview.PerformClick()
            End With
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Find_Barang
            .Lokasi = My.Settings.Location
            .Status = "Sales Itemized"
            .MdiParent = MDI_Parent

            .Show()
            .Focus()
        End With
    End Sub
End Class
