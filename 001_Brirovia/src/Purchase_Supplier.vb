' Lets the user choose a supplier by code, checks that the code exists in the Supplier table, and
' only then enables the button that opens the shared report window for a periodic per-supplier
' purchase report. Pressing Enter with a code runs the lookup, while an empty code or F5 opens the
' supplier search form instead. Any edit to the code disables preview again, so preview is enabled
' only after a lookup succeeds for the current text. On load the form fits its height under the
' parent's ribbon and status bar and applies the saved style colour and background theme.
Imports System.Data.SqlClient
Public Class Purchase_Supplier
    ''' <summary>
    ''' Runs a parameterised query on the entered code and takes the supplier name from the second
    ''' column (index 1) of the first matching row. Reader is not declared here, so the value it
    ''' held before the call decides whether the catch shows an error.
    ''' </summary>
    Public Sub CEK_Supplier()
        Dim sqlCmd As New SqlCommand
        With sqlCmd
            .CommandText = "Select * From Supplier WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeSupplier.Text)
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(sqlCmd)
                If Reader.Read Then
                    txtNamaSupplier.Text = Reader.GetValue(1)
                    btnPreview.Enabled = True
                Else
                    ' On a miss the name box keeps whatever it showed before; only the preview
                    ' button is reset.
                    Msg = MsgBox("Supplier dengan kode " & txtKodeSupplier.Text & " Tidak ditemukan. Masukkan kembali Kode  atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                    btnPreview.Enabled = False
                End If
            Catch ex As Exception
                ' On failure the name is cleared and preview disabled, but the message box appears
                ' only when Reader is not Nothing.
                txtNamaSupplier.Text = ""
                btnPreview.Enabled = False
                If Reader IsNot Nothing Then Msg = MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub
    Private Sub txtKodeSupplier_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeSupplier.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code falls through to the search form rather than querying with a blank
            ' key.
            If txtKodeSupplier.Text <> "" Then
                CEK_Supplier()
            Else
                btnCari.PerformClick()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            btnCari.PerformClick()
        End If
    End Sub

    Private Sub txtKodeSupplier_TextChanged(sender As Object, e As EventArgs) Handles txtKodeSupplier.TextChanged
        ' Disabling here stops a report being previewed for a code that no longer matches the last
        ' successful lookup.
        btnPreview.Enabled = False
    End Sub

    Private Sub Purchase_Itemized_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Caps the form height to the space left in the parent, e.g. parent 800, ribbon 150,
        ' status bar 22 gives at most 800-150-22-30 = 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        StyleManager.ManagerStyle = My.Settings.Style
        ' Only Style values 0 to 9 set a colour; any other value leaves BackColor as designed.
        If My.Settings.Style = 0 Then
            BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            BackColor = Color.White
        End If
        ' An unmatched Theme string leaves the designer background image in place; only Green
        ' Doted is tiled rather than stretched.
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
        btnPreview.Enabled = False
    End Sub

    Private Sub dtDari_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtSampai.Select()
        End If
    End Sub

    Private Sub dtSampai_KeyDown(sender As Object, e As KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKodeSupplier.Select()
        End If
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ' ReportType is set before Reports is shown, copied into its hidden label, and then its
        ' own preview button is clicked so the report renders at once.
        ReportType = "Periodic Purchase Per Supplier"
        With Reports
            .MdiParent = MDI_Parent
            .CR.Dock = DockStyle.Fill
            .lblReport.Visible = False
            .lblReport.Text = ReportType
            .Show()
            .Focus()

            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCari_Click(sender As Object, e As EventArgs) Handles btnCari.Click
        With Find_Supplier
            ' Status tells the search form which caller opened it.
            .Status = "Purchase Supplier"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
