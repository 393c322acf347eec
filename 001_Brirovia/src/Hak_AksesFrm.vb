Imports System.Data.SqlClient

''' <summary>
''' Rights per level: one Hak_Akses row per Level, one bit column per right; MDI_Parent.Hak_Akses
''' applies them at log-in.
''' </summary>
Public Class Hak_AksesFrm

    Private Sub Hak_AksesFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        Dim dt As New DataTable
        DTCreate("SELECT * FROM Hak_Akses", dt)
        lstHak.Items.Clear() : cboLevel.Items.Clear()
        For Each c As DataColumn In dt.Columns
            If c.ColumnName <> "Level" Then lstHak.Items.Add(c.ColumnName)
        Next
        For Each r As DataRow In dt.Rows : cboLevel.Items.Add(r("Level").ToString) : Next
    End Sub

    Private Sub cboLevel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLevel.SelectedIndexChanged
        Dim dt As New DataTable
        Dim cmd As New SqlCommand("SELECT * FROM Hak_Akses WHERE Level=@Level")
        cmd.Parameters.AddWithValue("@Level", cboLevel.Text)
        Using r As SqlDataReader = SQL_Safe.ExecuteReaderSafe(cmd)
            If r IsNot Nothing Then dt.Load(r)
        End Using
        For i As Integer = 0 To lstHak.Items.Count - 1
            lstHak.SetItemChecked(i, dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)(lstHak.Items(i).ToString)) AndAlso CBool(dt.Rows(0)(lstHak.Items(i).ToString)))
        Next
    End Sub

    Private Sub btnSimpan_Click(sender As Object, e As EventArgs) Handles btnSimpan.Click
        If cboLevel.Text = "" Then MsgBox("Pilih Level", MsgBoxStyle.Critical) : Return
        Dim cols As New List(Of String)
        Dim cmd As New SqlCommand
        cmd.Parameters.AddWithValue("@Level", cboLevel.Text)
        For i As Integer = 0 To lstHak.Items.Count - 1
            cols.Add(lstHak.Items(i).ToString)
            cmd.Parameters.AddWithValue("@p" & i, lstHak.GetItemChecked(i))
        Next
        Dim sets = cols.Select(Function(c, i) "[" & c & "]=@p" & i)
        Dim vals = cols.Select(Function(c, i) "@p" & i)
        cmd.CommandText = "IF EXISTS (SELECT * FROM Hak_Akses WHERE Level=@Level) UPDATE Hak_Akses SET " & String.Join(",", sets) &
            " WHERE Level=@Level ELSE INSERT INTO Hak_Akses (Level,[" & String.Join("],[", cols) & "]) VALUES (@Level," & String.Join(",", vals) & ")"
        SQL_Safe.ExecuteNonQuerySafe(cmd, "Hak_AksesFrm.Simpan")
        If cboLevel.Text = GlobalVariable.Level Then MDI_Parent.Hak_Akses()
        MsgBox("Hak Akses Tersimpan", MsgBoxStyle.Information)
    End Sub

    Private Sub btnTutup_Click(sender As Object, e As EventArgs) Handles btnTutup.Click
        Close()
    End Sub
End Class
