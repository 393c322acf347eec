' A form for choosing a product type code and a date range, then opening the periodic sales per
' type report. Typing a code and pressing Enter runs CEK_JENIS, which fills in the type name and
' enables Preview when the code exists. Pressing Enter on an empty code, or F5, opens the Jenis
' search form instead. Checking chkAll also enables Preview without a code. Preview sets the
' shared ReportType, shows the Reports form and clicks its own preview button.
Imports System.Data.SqlClient
Imports Brirovia.GlobalVariable

Public Class Sales_Jenis
    ''' <summary>
    ''' Looks up the typed code and enables Preview only when a row is found. If the query throws,
    ''' the name field is cleared, Preview is disabled and the error is shown.
    ''' </summary>
    Public Sub CEK_JENIS()

        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Select * From Jenis WHERE KodeJenis=@KodeJenis"
            ' The code is passed as a parameter and compared exactly as typed, with no trimming.
            .Parameters.AddWithValue("@KodeJenis", txtKodeJenis.Text)
            Try
                Reader = SQL_Safe.ExecuteReaderSafe(cmd)
                If Reader.Read = True Then
                    ' Column index 1 of the Select * row is taken as the name, so this depends on
                    ' the column order of Jenis. If the code is not found, the name box is left
                    ' unchanged.
                    txtNamaJenis.Text = Reader.GetValue(1)
                    btnPreview.Enabled = True
                Else
                    Msg = MsgBox("Jenis barang dengan kode " & txtKodeJenis.Text & _
                    " Tidak ditemukan. Masukkan kembali Kode Jenis  atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                    btnPreview.Enabled = False
                End If
            Catch ex As Exception
                txtNamaJenis.Text = ""
                btnPreview.Enabled = False
                If Reader IsNot Nothing Then Msg = MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    Private Sub txtKodeBarang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKodeJenis.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty code never reaches the query; Enter opens the search form instead.
            If txtKodeJenis.Text <> "" Then
                CEK_JENIS()
            Else
                Me.btnCari.PerformClick()
            End If
        End If
        ' This check is separate from the Enter branch, so F5 opens the search form whatever the
        ' text box holds.
        If e.KeyCode = Keys.F5 Then Me.btnCari.PerformClick()
    End Sub

    Private Sub Sales_Itemized_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Load

        ' The form's height is capped so it fits the parent's area below the ribbon and above the
        ' status strip, with 30 pixels spare. For example, a parent 800 high with a 150 ribbon and
        ' a 22 status strip gives a limit of 598, so a form 650 high shrinks to 598 and keeps its
        ' width.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' Style values 0 to 9 each pick a back colour; any other value leaves the current colour.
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

        ' Theme names must match exactly. An unknown name keeps the existing background, and only
        ' Green Doted is tiled.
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
        ' Preview starts disabled and is enabled only by a found code or by chkAll.
        btnPreview.Enabled = False
    End Sub

    Private Sub dtDari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        ' Enter moves focus from the start date to the end date, then to the code box.
        If e.KeyCode = Keys.Enter Then dtSampai.Select()
    End Sub
    Private Sub dtSampai_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then txtKodeJenis.Select()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        ' ReportType is set before Reports is shown, and lblReport gets the same text but stays
        ' hidden.
        ReportType = "Periodic Sales Per Jenis"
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

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        ' Unchecking disables Preview even if a code was found earlier; finding a code afterwards
        ' enables it again.
        If chkAll.Checked = True Then
            btnPreview.Enabled = True
        Else
            btnPreview.Enabled = False
        End If
    End Sub

    Private Sub btnCari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCari.Click
        With Jenis
            ' Status is assigned before Show, so it is already set when the Jenis form appears.
            .Status = "Sales Jenis"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
