''' <summary>
''' Edits the weight and labor cost ("Ongkos_Kerja") stored in the Barang_Berat_Satuan table for the
''' item code in txtKodeBrg. On load the form sizes and colors itself, hooks its keyboard handlers
''' and calls CEK_Berat_Satuan to fill the fields from any existing row. The cost can be typed
''' either as an amount or as a percentage of txtHarga. The two TextChanged handlers recompute each
''' other and share isUpdating, so one edit triggers only one recomputation. Saving replaces the row
''' with a delete followed by an insert, then closes the form.
''' </summary>
Public Class Barang_Onkos_Kerja

    ' Flag untuk mencegah event rekursif (agar tidak stack overflow)
    Private isUpdating As Boolean = False

    Private Sub Barang_Berat_Satuan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caps the form height at the MDI parent's height minus the ribbon, the status strip and a
        ' 30-pixel margin, and keeps the width.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New System.Drawing.Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        ' Styles 0 to 9 each map to a back color; any other value leaves the designer color.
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

        ' KeyPreview lets the form's handlers see keys before the focused control does.
        Me.KeyPreview = True
        AddHandler Me.KeyDown, AddressOf Form_KeyDown
        AddHandler Me.KeyPress, AddressOf Form_KeyPress
        ' Runs last and reads txtKodeBrg, so the item code must already be set when the form
        ' loads.
        CEK_Berat_Satuan()
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim ctl As Control = Me.ActiveControl

            ' In the four numeric boxes only digits, the period and backspace (8) get through, and
            ' every other key is swallowed.
            If ctl Is txtBerat Or ctl Is txtOngkosIDR Or ctl Is txtOngkosPercent Or ctl Is txtHarga Then
                If InStr("0123456789.", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then
                    e.Handled = True
                    Exit Sub
                End If
            End If

            ' Enter (13) moves focus forward from a TextBox and saves from a Button.
            If Asc(e.KeyChar) = 13 Then
                If TypeOf ctl Is TextBox Then
                    Me.SelectNextControl(ctl, True, True, True, True)
                    e.Handled = True

                ElseIf TypeOf ctl Is Button Then
                    btnSave.PerformClick()
                    e.Handled = True
                End If
            End If

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Public Sub CEK_Berat_Satuan()
        Try
            Dim cmd As New SqlClient.SqlCommand
            With cmd
                .CommandText = "SELECT * FROM Barang_Berat_Satuan WHERE KodeBrg=@KodeBrg"
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
            End With

            ' An existing row fills the fields and shows "Update". With no row, the weight
            ' defaults to 1, the cost to zero and the button shows "Simpan".
            Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            If Reader.Read Then
                txtBerat.Text = Reader.Item("Berat")
                txtOngkosIDR.Text = Reader.Item("Ongkos_Kerja")
                UpdatePercentFromIDR() ' Auto update percent saat load
                btnSave.Text = "Update"
            Else
                txtBerat.Text = "1"
                txtOngkosIDR.Text = "0"
                txtOngkosPercent.Text = "0"
                btnSave.Text = "Simpan"
            End If
            txtOngkosPercent.Select()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub txtOngkosIDR_TextChanged(sender As Object, e As EventArgs) Handles txtOngkosIDR.TextChanged
        ' When the change came from UpdateIDRFromPercent, the flag is already set and this exits,
        ' so the two boxes cannot keep rewriting each other. Finally clears the flag even after an
        ' error.
        If isUpdating Then Exit Sub
        Try
            isUpdating = True
            UpdatePercentFromIDR()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            isUpdating = False
        End Try
    End Sub

    Private Sub txtOngkosPercent_TextChanged(sender As Object, e As EventArgs) Handles txtOngkosPercent.TextChanged
        If isUpdating Then Exit Sub
        Try
            isUpdating = True
            UpdateIDRFromPercent()
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        Finally
            isUpdating = False
        End Try
    End Sub

    ''' <summary>
    ''' Percent is amount / price * 100, shown with up to two decimals; for example, 250,000 on a
    ''' price of 5,000,000 gives "5". A zero or unparsable price gives "0", because TryParse leaves
    ''' the value at 0.
    ''' </summary>
    Private Sub UpdatePercentFromIDR()
        Dim harga As Decimal = 0
        Dim ongkosIDR As Decimal = 0

        Decimal.TryParse(txtHarga.Text, harga)
        Decimal.TryParse(txtOngkosIDR.Text, ongkosIDR)

        If harga > 0 Then
            Dim persen As Decimal = (ongkosIDR / harga) * 100
            txtOngkosPercent.Text = Format(persen, "##0.##")
        Else
            txtOngkosPercent.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Amount is price * percent / 100, rounded to whole thousands; for example, 2.5% of 1,234,000
    ''' is 30,850, which becomes 31,000. Math.Round on Decimal rounds halves to even, so 30,500
    ''' becomes 30,000.
    ''' </summary>
    Private Sub UpdateIDRFromPercent()
        Dim harga As Decimal = 0
        Dim persen As Decimal = 0

        Decimal.TryParse(txtHarga.Text, harga)
        Decimal.TryParse(txtOngkosPercent.Text, persen)

        If harga > 0 Then
            Dim ongkosIDR As Decimal = (harga * persen) / 100

            ' Ubah ke bundar ribuan
            Dim bundar As Decimal = Math.Round(ongkosIDR / 1000, 0) * 1000

            txtOngkosIDR.Text = Format(bundar, "###,##0")
        Else
            txtOngkosIDR.Text = "0"
        End If
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            ' Escape closes without saving, and Ctrl+S saves.
            If e.KeyCode = Keys.Escape Then
                Me.Close()

            ElseIf e.Control AndAlso e.KeyCode = Keys.S Then
                btnSave.PerformClick()

            ElseIf e.KeyCode = Keys.Enter Then
                Dim ctl As Control = Me.ActiveControl
                If TypeOf ctl Is TextBox Then
                    Me.SelectNextControl(ctl, True, True, True, True)
                    e.SuppressKeyPress = True
                ElseIf TypeOf ctl Is Button Then
                    btnSave.PerformClick()
                    e.SuppressKeyPress = True
                End If
            End If

        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A blank cost amount cancels the save.
        If txtOngkosIDR.Text = "" Then Exit Sub
        Try
            Dim berat As Decimal = Convert.ToDecimal(txtBerat.Text)
            Dim ongkos As Decimal = Convert.ToDecimal(txtOngkosIDR.Text)
            Dim sqls As New SqlClient.SqlCommand
            With sqls
                ' The same command is used for both statements. The delete binds @KodeBrg, which
                ' stays in place for the insert alongside @Berat and @Ongkos.
                .CommandText = "DELETE FROM Barang_Berat_Satuan WHERE KodeBrg=@KodeBrg"
                .Parameters.AddWithValue("@KodeBrg", txtKodeBrg.Text)
                SQL_Safe.ExecuteNonQuerySafe(sqls, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' With no column list, the insert relies on the table's columns being in the order
                ' code, weight, cost.
                .CommandText = "INSERT INTO Barang_Berat_Satuan VALUES (@KodeBrg,@Berat,@Ongkos)"
                .Parameters.AddWithValue("@Berat", berat)
                .Parameters.AddWithValue("@Ongkos", ongkos)
                SQL_Safe.ExecuteNonQuerySafe(sqls, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' After both statements run, passes the table, the key column and the item code to
                ' Uploader_INS with "Insert".
                Call Uploader_INS("Barang_Berat_Satuan", "KodeBrg", txtKodeBrg.Text, "Insert", "", "")

                Me.Close()
            End With
        Catch ex As Exception
            HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

End Class
