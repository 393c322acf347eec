Imports System.Data.SqlClient

''' <summary>
''' Database Maintenance › Reset Jurnal: deletes the journal (Jurnal_Head and Jurnal_Detail) of a
''' period, so that Proses Jurnal can post it again.
''' </summary>
Public Class Reset_Jurnal

    Private Sub Reset_Jurnal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager.ManagerStyle = My.Settings.Style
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
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        If CekLock(dtDari.Value.Date) Then Return
        If MsgBox("Hapus semua jurnal " & dtDari.Text & " s/d " & dtSampai.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Return
        For Each t In {"Jurnal_Detail", "Jurnal_Head"}
            Dim cmd As New SqlCommand("DELETE FROM " & t & " WHERE Tanggal BETWEEN @Dari AND @Sampai")
            cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            SQL_Safe.ExecuteNonQuerySafe(cmd, "Reset_Jurnal")
        Next
        MsgBox("Jurnal Direset", MsgBoxStyle.Information)
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Close()
    End Sub
End Class
