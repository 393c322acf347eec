Imports System.Data.SqlClient

' Salesman master (Salesman, Target), opened from MDI_Parent's btnSalesman. Picking a row fills
' the fields; Simpan adds or updates, Hapus deletes.
Public Class Salesman
    Private Sub Salesman_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        Tampil()
    End Sub

    Private Sub Tampil()
        DTCreate("SELECT Salesman, Target FROM Salesman ORDER BY Salesman", dtSalesman)
        DGX.DataSource = Nothing
        DGX.DataSource = dtSalesman
        txtSalesman.Text = ""
        txtTarget.Text = ""
        txtSalesman.Select()
    End Sub

    Private Sub DGX_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGX.CellClick
        If DGX.CurrentRow Is Nothing Then Exit Sub
        txtSalesman.Text = DGX.CurrentRow.Cells("Salesman").Value.ToString
        txtTarget.Text = Format(If(IsDBNull(DGX.CurrentRow.Cells("Target").Value), 0, DGX.CurrentRow.Cells("Target").Value), "###,##0")
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim Target As Double
        Double.TryParse(txtTarget.Text.Replace(",", ""), Target)
        If txtSalesman.Text.Trim = "" Then
            MsgBox("Nama salesman harus diisi.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim cmd As New SqlCommand("IF EXISTS (SELECT 1 FROM Salesman WHERE Salesman=@Salesman) UPDATE Salesman SET Target=@Target WHERE Salesman=@Salesman ELSE INSERT INTO Salesman (Salesman,Target) VALUES (@Salesman,@Target)")
        cmd.Parameters.AddWithValue("@Salesman", txtSalesman.Text.Trim)
        cmd.Parameters.AddWithValue("@Target", Target)
        ExecuteNonQuerySafe(cmd, "Salesman", True, True)
        Uploader_INS("Salesman", "Salesman", txtSalesman.Text.Trim, "Insert", "", "")
        Tampil()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If txtSalesman.Text = "" OrElse MsgBox("Hapus salesman " & txtSalesman.Text & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim cmd As New SqlCommand("DELETE FROM Salesman WHERE Salesman=@Salesman")
        cmd.Parameters.AddWithValue("@Salesman", txtSalesman.Text)
        ExecuteNonQuerySafe(cmd, "Salesman", True, True)
        Uploader_INS("Salesman", "Salesman", txtSalesman.Text, "Delete", "", "")
        Tampil()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
