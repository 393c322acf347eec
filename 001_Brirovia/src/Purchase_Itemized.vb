' A form for choosing a code from the Barang table and then opening the Reports form as a
' "Periodic Purchase Per Item" report. Pressing Enter on a typed code runs CEK_BARANG, which looks
' the code up and fills the name box. btnPreview is enabled only after a lookup that finds a row.
' Enter on an empty code, or F5 at any time, opens Find_Barang inside the same MDI parent with
' Status "Purchase Itemized". The date pickers pass focus along with Enter: dtDari, then dtSampai,
' then the code box.
Imports System.Data.SqlClient

Public Class Purchase_Itemized

    ''' <summary>
    ''' Runs a parameterized query on the code and reads only the first row returned. A missing row
    ''' or an exception leaves btnPreview disabled.
    ''' </summary>
    Public Sub CEK_BARANG()
        Dim CmdCekBarang As New SqlCommand
        With CmdCekBarang
            .CommandText = "Select * From Barang WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(CmdCekBarang)
                If Reader.Read Then
                    ' Index 1 is the second column of "Select *", so this depends on the column
                    ' order of Barang.
                    txtNamaBarang.Text = Reader.GetValue(1)
                    btnPreview.Enabled = True
                Else
                    Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode barang atau tekan F5 Untuk Mencari", vbExclamation)

                    btnPreview.Enabled = False
                End If
            Catch ex As Exception
                btnPreview.Enabled = False
                ' Reader is assigned only when ExecuteReaderSafe returns. The error box therefore
                ' appears only if Reader already held a value.
                If Reader IsNot Nothing Then Msg = MsgBox(ex.Message, vbCritical)
            End Try
        End With
    End Sub

    Private Sub txtKodeBarang_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code is never queried. Enter opens the search form instead.
            If txtKodeBarang.Text <> "" Then
                CEK_BARANG()
            Else
                With Find_Barang
                    .Lokasi = My.Settings.Location
                    .Status = "Purchase Itemized"
                    .MdiParent = MDI_Parent
                    .Show()
                    .Focus()
                End With
            End If
        End If
        ' This check is separate from the Enter branch, so F5 opens the search form whether or not
        ' a code is typed.
        If e.KeyCode = Keys.F5 Then
            With Find_Barang
                .Lokasi = My.Settings.Location
                .Status = "Purchase Itemized"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub Sales_Itemized_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Caps the height at the parent's height minus the ribbon, the status strip and 30 pixels.
        ' For example, 800 - 150 - 22 - 30 gives 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Style values 0 to 9 each pick a back color. Any other value keeps the form's existing
        ' color.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247) 'Blue
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214) 'Black
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125) 'Metro Dark
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250) 'Metro Light
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke 'VS2010
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238) ' 2007 Blue
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211) ' 2007 Black
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke ' 2010 Black
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226) ' 2010 Blue
        If My.Settings.Style = 9 Then Me.BackColor = Color.White ' 2010 White

        ' A theme name not listed here leaves the background image unchanged. Only "Green Doted"
        ' tiles its image.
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
        ' Preview starts disabled, so a report needs a successful CEK_BARANG first.
        btnPreview.Enabled = False
    End Sub

    Private Sub dtDari_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            dtSampai.Select()
        End If
    End Sub

    Private Sub dtSampai_KeyDown(sender As Object, e As KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKodeBarang.Select()
        End If
    End Sub

    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        ' ReportType is set before Reports is shown. PerformClick then starts Reports' own preview
        ' right away.
        ReportType = "Periodic Purchase Per Item"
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
        ' Closes only this form.
        Me.Close()
    End Sub
End Class
