' Collects a date range and an item code, then opens the shared report window for purchase returns
' of that item. Pressing Enter in the code box looks the code up in the Barang table, and only a
' found code enables Preview. F5 opens the shared item finder form with this form's status text.
' Load fits the form inside the parent window, applies colours from saved settings and starts with
' Preview disabled.
Imports System.Data.SqlClient

Public Class Purchase_Return_Itemized

    ''' <summary>
    ''' On a hit, the second column (index 1) of the Barang row fills the name box and Preview is
    ''' enabled; a miss or an error disables Preview, so a report can only start after a successful
    ''' lookup.
    ''' </summary>
    Public Sub CEK_BARANG()
        Dim CMD3 As New SqlCommand
        With CMD3
            .CommandText = "Select * From Barang WHERE Kode=@Kode"
            .Parameters.AddWithValue("@Kode", txtKodeBarang.Text)
            Try
                Reader = ExecuteReaderSafe(CMD3)
                If Reader.Read = True Then
                    txtNamaBarang.Text = Reader.GetValue(1)
                    btnPreview.Enabled = True
                Else
                    Msg = MsgBox("Barang dengan kode " & txtKodeBarang.Text & " Tidak ditemukan. Masukkan kembali kode barang atau tekan F5 Untuk Mencari", MsgBoxStyle.Exclamation)
                    btnPreview.Enabled = False
                End If
            Catch ex As Exception
                btnPreview.Enabled = False
                ' The error message appears only when Reader holds a value; otherwise the failure
                ' just leaves Preview disabled.
                If Reader IsNot Nothing Then Msg = MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    Private Sub txtKodeBarang_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKodeBarang.KeyDown
        If e.KeyCode = Keys.Enter Then
            CEK_BARANG()
        End If

        If e.KeyCode = Keys.F5 Then
            ' Status is set before Show, so the finder form already has it when it opens.
            With Find_Barang
                .Status = "Purchase Return Per Item"
                .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub Sales_Itemized_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Example: parent height 800, ribbon 150, status strip 20 gives a limit of 800 - 150 - 20
        ' - 30 = 600, so a 700-high form shrinks to 600 and keeps its width.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style

        ' Style values 0 to 9 each pick one back colour; any other value keeps the designer
        ' colour.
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

        ' A theme name not listed here leaves the current background image unchanged.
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

        ' Preview stays off until CEK_BARANG finds the typed code.
        btnPreview.Enabled = False
    End Sub

    Private Sub dtDari_KeyDown(sender As Object, e As KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus from the start date to the end date and then to the item code.
            dtSampai.Select()
        End If
    End Sub

    Private Sub dtSampai_KeyDown(sender As Object, e As KeyEventArgs) Handles dtSampai.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtKodeBarang.Select()
        End If
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ' ReportType is set before the report form is shown, so it is already in place when that
        ' form's preview runs.
        ReportType = "Purchase Return Per Item"
        With Reports
            .MdiParent = MDI_Parent
            .CR.Dock = DockStyle.Fill
            .lblReport.Visible = False
            .lblReport.Text = ReportType
            .Show()
            .Focus()
            ' Clicking the report form's own Preview button runs its report at once, without a
            ' second user click.
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
