Imports System.Data.SqlClient

''' <summary>
''' Database Maintenance › Reset Jurnal: deletes the journal (Jurnal_Head and Jurnal_Detail) of a
''' period, so that Proses Jurnal can post it again.
''' </summary>
Public Class Reset_Jurnal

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
