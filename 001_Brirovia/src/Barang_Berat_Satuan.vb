' Lets the user view and save a weight and a cost for the item code held in txtKodeBrg. On load
' the form fits its height to the MDI parent, takes a background color from the style setting,
' then CEK_Berat_Satuan looks up any saved row. That lookup runs during Load, so txtKodeBrg must
' already be filled. Pressing Enter moves from weight to cost and then clicks save. Saving deletes
' and re-inserts the row, calls Uploader_INS and closes the form.
Imports System.Data.SqlClient

Public Class Barang_Berat_Satuan

    Private Sub Barang_Berat_Satuan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The height is capped at the parent's free height, less a 30 pixel margin. For example, a
        ' parent of 800 with a 150 ribbon and a 22 status strip gives 598.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30))
        End If
        StyleManager.ManagerStyle = My.Settings.Style
        ' Style values 0 to 9 each pick a color; any other value keeps the designer color.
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
        CEK_Berat_Satuan()
    End Sub

    Sub CEK_Berat_Satuan()
        Try
            Dim CMD As New SqlCommand
            With CMD
                .CommandText = "SELECT * FROM Barang_Berat_Satuan WHERE KodeBrg=@KodeBrg"
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(CMD)
            ' Only the first matching row is read. With no row, both boxes are cleared and the
            ' button reads "Simpan" rather than "Update".
            If Reader.Read Then
                txtBerat.Text = Reader.Item("Berat")
                txtOngkos_Angkut.Text = Reader.Item("Ongkos_Kerja")
                btnSave.Text = "Update"
            Else
                txtBerat.Text = ""
                txtOngkos_Angkut.Text = ""
                btnSave.Text = "Simpan"
            End If
            txtBerat.Select()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub txtBerat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBerat.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' A blank weight becomes 0 on Enter, so the decimal conversion in btnSave_Click gets a
            ' number.
            If txtBerat.Text = "" Then txtBerat.Text = 0
            txtOngkos_Angkut.Select()
        End If
    End Sub

    Private Sub txtOngkos_Angkut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOngkos_Angkut.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtOngkos_Angkut.Text = "" Then txtOngkos_Angkut.Text = 0
            ' Enter in the last box saves straight away through the save button's handler.
            btnSave.PerformClick()
        End If
    End Sub

    Private Sub txtBerat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBerat.KeyPress
        ' Only digits, the period and backspace (code 8) get through; any other key is blanked.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtOngkos_Angkut_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOngkos_Angkut.KeyPress
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        ' A blank weight stops the save silently. A blank cost is not checked here, so its
        ' conversion throws and goes to HandleError.
        If txtBerat.Text = "" Then Exit Sub
        Try
            Dim Berat As Decimal = Convert.ToDecimal(txtBerat.Text)
            Dim Ongkos_Kerja As Decimal = Convert.ToDecimal(txtOngkos_Angkut.Text)
            Dim CMD As New SqlCommand
            With CMD
                ' The same command runs twice, so the @KodeBrg parameter added for the DELETE is
                ' reused by the INSERT. The INSERT lists no columns and relies on the table's
                ' column order: code, weight, cost.
                .CommandText = "DELETE FROM Barang_Berat_Satuan WHERE KodeBrg=@KodeBrg"
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
                SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "INSERT INTO Barang_Berat_Satuan VALUES (@KodeBrg,@Berat,@Ongkos_Kerja)"
                .Parameters.AddWithValue("@Berat", Berat)
                .Parameters.AddWithValue("@Ongkos_Kerja", Ongkos_Kerja)
                SQL_Safe.ExecuteNonQuerySafe(CMD, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' This is reached only after both writes return without throwing.
                Uploader_INS("Barang_Berat_Satuan", "KodeBrg", txtKodeBrg.Text, "Insert", "", "")
                Me.Close()
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
End Class
