' Applies a percentage markup to every stored product price and can approximately undo one. On
' load the form fits itself under the parent window, takes its background colour from the saved
' style and fills default inputs. The process button first opens the maintenance form and triggers
' its backup. After confirmation it runs UPDATE statements that raise each price column by the
' percentage and round the result up or down to a multiple of the rounding step. The revert button
' divides the same columns by one plus the percentage, with no rounding, and both paths then
' rebuild the per-unit price in the multi-price table from its group price.
Imports System.Data.SqlClient

Public Class MarkupHarga
    Private Sub Aktivasi_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Caps the form height to the parent's height minus the ribbon, the status strip and a 30
        ' pixel margin, so the form fits in the visible client area; the width is kept.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If

        StyleManager.ManagerStyle = My.Settings.Style

        ' Each saved style index from 0 to 9 gets a matching background colour; any other value
        ' keeps the colour set in the designer.
        If My.Settings.Style = 0 Then
            Me.BackColor = Color.FromArgb(194, 217, 247)
        End If
        If My.Settings.Style = 1 Then
            Me.BackColor = Color.FromArgb(202, 205, 214)
        End If
        If My.Settings.Style = 2 Then
            Me.BackColor = Color.FromArgb(125, 125, 125)
        End If
        If My.Settings.Style = 3 Then
            Me.BackColor = Color.FromArgb(238, 243, 250)
        End If
        If My.Settings.Style = 4 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            Me.BackColor = Color.FromArgb(207, 221, 238)
        End If
        If My.Settings.Style = 6 Then
            Me.BackColor = Color.FromArgb(211, 211, 211)
        End If
        If My.Settings.Style = 7 Then
            Me.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 8 Then
            Me.BackColor = Color.FromArgb(208, 215, 226)
        End If
        If My.Settings.Style = 9 Then
            Me.BackColor = Color.White
        End If

        ' The defaults are rounding up, a percentage of 0 and a step of 500; the process button
        ' treats a percentage of 0 as nothing to do.
        cboPembulatan.Text = "Keatas"
        txtPersentase.Text = 0
        txtPembulatan.Text = 500

        btnRevertMarkup.Text = "Revert Markup Terakhir"
    End Sub

    Private Sub btnRevertMarkup_Click(sender As Object, e As EventArgs) Handles btnRevertMarkup.Click
        If txtPersentase.Text = "" OrElse Not IsNumeric(txtPersentase.Text) Then
            MsgBox("Masukkan persentase markup yang akan dibatalkan.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim markupPct As Decimal = Convert.ToDecimal(txtPersentase.Text)
        ' Only values strictly between 0 and 100 are accepted, so the divisor below always lies
        ' between 1 and 2.
        If markupPct <= 0 OrElse markupPct >= 100 Then
            MsgBox("Persentase revert harus lebih besar dari 0 dan kurang dari 100.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Msg = MsgBox("Harga akan dikembalikan dari markup " & markupPct & "%. Proses ini tidak dapat dibatalkan. Lanjutkan?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
        If Msg <> MsgBoxResult.Yes Then Exit Sub

        Try
            ' For example, a 10% markup gives a divisor of 1.1, so a price of 11,000 goes back to
            ' 10,000. A price that was rounded when marked up does not return exactly: 10,100 plus
            ' 10% is 11,110, which rounds up to 11,500, and 11,500 / 1.1 gives about 10,454.5.
            Dim divisor As Decimal = 1 + (markupPct / 100)
            Dim Command2 As New SqlCommand
            ' The parameter is added once, and all three statements reuse it because only
            ' CommandText changes between executions.
            Command2.Parameters.AddWithValue("@Divisor", divisor)

            With Command2
                .CommandText = "UPDATE Barang SET " &
                    "Harga=Harga/@Divisor" &
                    ", Harga_G=Harga_G/@Divisor" &
                    ", Harga_GS=Harga_GS/@Divisor" &
                    ", Harga_DO=Harga_DO/@Divisor"
                SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                ' The group price is divided before the per-unit price is recomputed from it, so
                ' the two columns stay consistent; dividing Harga directly would not match the
                ' rounding of Harga_Gab. Each statement runs on its own, so if a later one fails,
                ' the earlier updates remain applied.
                .CommandText = "UPDATE Barang_Multi_Harga SET Harga_Gab=Harga_Gab/@Divisor"
                SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                .CommandText = "UPDATE Barang_Multi_Harga SET Harga=Harga_Gab/Qty_Min"
                SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With

            MsgBox("Harga berhasil dikembalikan secara perkiraan. Karena pembulatan sebelumnya, hasil bisa berbeda beberapa rupiah.", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Any SQL or conversion error goes to HandleError with its global-handling flag
            ' instead of being shown here.
            Call HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub btnProses_Click(sender As Object, e As EventArgs) Handles btnProses.Click
        ' The backup is triggered on the maintenance form's default instance before the user
        ' confirms, so it runs even when the markup is then declined.
        MsgBox("Mohon Lakukan Backup Data Sebelum Melanjutkan", MsgBoxStyle.Information)
        With DB_Maintenance
            .MdiParent = MDI_Parent
            .Show()
            .btnbackup.PerformClick()
        End With
        Msg = MsgBox("Proses ini tidak dapat dibatalkan. Anda Yakin Akan Melanjutkan?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
        If Msg = MsgBoxResult.Yes Then
            ' An empty or zero percentage, or an empty step, exits silently. Non-numeric text
            ' passes this check and fails at the conversion inside the Try. A negative percentage
            ' is allowed and lowers prices.
            If txtPersentase.Text = "" OrElse (IsNumeric(txtPersentase.Text) AndAlso txtPersentase.Text = 0) Then Exit Sub
            If txtPembulatan.Text = "" Then Exit Sub
            Try
                ' The percentage is typed as a whole number, so 10 becomes 0.10 and each price is
                ' multiplied by 1.10 before rounding.
                Dim TPersentase As Decimal = txtPersentase.Text / 100
                Dim TPembulatan As Decimal = txtPembulatan.Text
                Dim Command2 As New SqlCommand
                Command2.Parameters.AddWithValue("@Persentase", TPersentase)
                Command2.Parameters.AddWithValue("@Pembulatan", TPembulatan)

                ' Rounding up: Harga 12,300 at 10% with step 500 gives 13,530 / 500 = 27.06,
                ' Ceiling gives 28, and 28 × 500 = 14,000. A step of 0 makes the SQL division
                ' fail, and the error is caught below.
                If cboPembulatan.Text = "Keatas" Then
                    With Command2
                        .CommandText = "Update Barang SET Harga=Ceiling((Harga+(Harga*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .CommandText = "Update Barang SET Harga_G=Ceiling((Harga_G+(Harga_G*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .CommandText = "Update Barang SET Harga_GS=Ceiling((Harga_GS+(Harga_GS*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .CommandText = "Update Barang SET Harga_DO=Ceiling((Harga_DO+(Harga_DO*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .CommandText = "Update Barang_Multi_Harga SET Harga_Gab=Ceiling((Harga_Gab+(Harga_Gab*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        ' Harga_Gab has already been marked up and rounded, so the per-unit price
                        ' is derived from it rather than marked up on its own; it is not rounded
                        ' to the step.
                        .CommandText = "Update Barang_Multi_Harga SET Harga=Harga_Gab/Qty_Min"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With

                    MsgBox("Sukses", MsgBoxStyle.Information)
                ElseIf cboPembulatan.Text = "Kebawah" Then
                    With Command2
                        .CommandText = "Update Barang SET Harga=Floor((Harga+(Harga*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .CommandText = "Update Barang SET Harga_G=Floor((Harga_G+(Harga_G*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .CommandText = "Update Barang SET Harga_GS=Floor((Harga_GS+(Harga_GS*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .CommandText = "Update Barang SET Harga_DO=Floor((Harga_DO+(Harga_DO*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        .CommandText = "Update Barang_Multi_Harga SET Harga_Gab=Floor((Harga_Gab+(Harga_Gab*@Persentase))/@Pembulatan)*@Pembulatan"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)

                        ' The per-unit price is recomputed from the rounded-down group price, just
                        ' as in the rounding-up branch.
                        .CommandText = "Update Barang_Multi_Harga SET Harga=Harga_Gab/Qty_Min"
                        'Execute Non-Query
                        SQL_Safe.ExecuteNonQuerySafe(Command2, System.Reflection.MethodBase.GetCurrentMethod().Name, True, True)
                    End With

                    MsgBox("Sukses", MsgBoxStyle.Information)
                End If
            Catch ex As Exception
                Call HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try
        End If
    End Sub
End Class
