Imports System.Data.SqlClient

''' <summary>
''' Database Maintenance › Run Query: runs the typed SQL on the program's database; a query that
''' returns rows fills the grid, any other statement reports the rows it changed.
''' </summary>
Public Class QueryRunner

    Private Sub QueryRunner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        If txtQuery.Text.Trim = "" Then Return
        Try
            Using cmd As New SqlCommand(txtQuery.Text, CONN.Open) With {.CommandTimeout = 900}
                Using r As SqlDataReader = cmd.ExecuteReader
                    Dim dt As New DataTable
                    dt.Load(r)
                    DGX.DataSource = dt
                    lblStatus.Text = If(dt.Columns.Count > 0, dt.Rows.Count & " baris", r.RecordsAffected & " baris diubah")
                End Using
            End Using
        Catch ex As Exception
            lblStatus.Text = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            CONN.Close()
        End Try
    End Sub

    Private Sub QueryRunner_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then btnRun.PerformClick()
    End Sub
End Class
