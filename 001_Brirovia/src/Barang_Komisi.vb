''' <summary>
''' Lets the user view and set a commission value for the item code held in txtKodeBrg. On load, the
''' form is shrunk to fit the part of MDI_Parent below its ribbon and above its status strip, and
''' its background color follows the saved style. CEK_Komisi then looks up any existing row. Saving
''' replaces that row by deleting it and inserting a new one, passes the item code to Uploader_INS
''' and closes the form. Pressing Enter in the commission box turns an empty value into 0 and
''' triggers the save.
''' </summary>
Public Class Barang_Komisi
    Private Sub Barang_Komisi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Keeps a 30-pixel margin and changes only the height. For example, a parent height of 800
        ' with a 150 ribbon and a 22 status strip gives a limit of 598.
        If Me.Size.Height > (MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30) Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Each style number from 0 to 9 picks one background color below, and any other value
        ' leaves the designer's BackColor.
        StyleManager.ManagerStyle = My.Settings.Style

        'Windows 7 = 0  'update 27-02-2018
        If My.Settings.Style = 0 Then Me.BackColor = Color.FromArgb(194, 217, 247)
        'Windows 8 = 1
        If My.Settings.Style = 1 Then Me.BackColor = Color.FromArgb(202, 205, 214)
        'Windows 7 Black = 2
        If My.Settings.Style = 2 Then Me.BackColor = Color.FromArgb(125, 125, 125)
        'Office 10 Blue
        If My.Settings.Style = 3 Then Me.BackColor = Color.FromArgb(238, 243, 250)
        'Office 10 Black
        If My.Settings.Style = 4 Then Me.BackColor = Color.WhiteSmoke
        'Office 10 Silver
        If My.Settings.Style = 5 Then Me.BackColor = Color.FromArgb(207, 221, 238)
        'Office 10 Blue 2
        If My.Settings.Style = 6 Then Me.BackColor = Color.FromArgb(211, 211, 211)
        'Office 10 Black 2
        If My.Settings.Style = 7 Then Me.BackColor = Color.WhiteSmoke
        'Office 10 Silver 2
        If My.Settings.Style = 8 Then Me.BackColor = Color.FromArgb(208, 215, 226)
        'Office 10 White
        If My.Settings.Style = 9 Then Me.BackColor = Color.White

        ' Runs last, so txtKodeBrg must already hold the item code by the time the form loads.
        CEK_Komisi()
    End Sub
    Sub CEK_Komisi()
        Try
            Dim MyCommand As New SqlClient.SqlCommand
            With MyCommand
                .CommandText = "SELECT * FROM Barang_Komisi WHERE KodeBrg=@KodeBrg"
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            End With
            Reader = SQL_Safe.ExecuteReaderSafe(MyCommand)
            ' Only the first matching row is read. The caption of btnSave then shows whether a row
            ' exists ("Update") or a new one will be added ("Simpan").
            If Reader.Read() Then
                txtKomisi.Text = Reader.Item("Komisi")
                btnSave.Text = "Update"
            Else
                txtKomisi.Text = ""
                btnSave.Text = "Simpan"
            End If
            txtKomisi.Select()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub txtKomisi_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKomisi.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtKomisi.Text = "" Then
                ' Assigning 0 makes the text "0", so the empty check in btnSave_Click passes and a
                ' zero commission is saved.
                txtKomisi.Text = 0
            End If
            btnSave.PerformClick()
        End If
    End Sub

    Private Sub txtKomisi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKomisi.KeyPress
        ' Lets through only digits, the period and Backspace (character code 8). Any other key is
        ' replaced with Chr(0), so the box drops it.
        If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Empty text saves nothing and leaves the form open.
        If txtKomisi.Text = "" Then Exit Sub
        Try
            ' Text that is not a valid number, such as "1.2.3", throws here and reaches the
            ' Catch before the delete, so the old row stays and nothing is inserted or uploaded.
            Dim NilaiKomisi As Decimal = Convert.ToDecimal(txtKomisi.Text)
            Dim MyCommand As New SqlClient.SqlCommand
            With MyCommand
                ' The same command object is used for both statements. @KodeBrg stays in its
                ' Parameters when the INSERT text is set, and @Komisi is added after it, which
                ' matches the two-column VALUES order.
                .CommandText = "DELETE FROM Barang_Komisi WHERE KodeBrg=@KodeBrg"
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
                SQL_Safe.ExecuteNonQuerySafe(MyCommand, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                .CommandText = "INSERT INTO Barang_Komisi VALUES (@KodeBrg, @Komisi)"
                .Parameters.AddWithValue("@Komisi", NilaiKomisi)
                SQL_Safe.ExecuteNonQuerySafe(MyCommand, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                ' Reached only if both statements above returned without throwing, and the form
                ' closes only after that.
                Uploader_INS("Barang_Komisi", "KodeBrg", txtKodeBrg.Text, "Insert", "", "")
                Me.Close()
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
End Class
