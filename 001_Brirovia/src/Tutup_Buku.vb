' Closes the books for the period chosen on the form. Unposted journal lines in the range are
' archived and marked posted, opening account balances are rebuilt into a closed table, and the
' retained earnings account receives the period's result. btnProses_Click runs the steps in a
' fixed order. Each step is a separate SqlCommand on the shared CONN, closed in Finally, and each
' reports and rethrows any error so the sequence stops. The fields SHU, SHU_Awal, Debet and Kredit
' carry values from the query methods to UPDATE_SHU, so those queries must run first.
Imports System.Data.SqlClient

Public Class Tutup_Buku
    ''' <summary>
    ''' Shared results of the SHU queries: each query method overwrites its own field, and SUM_SHU
    ''' or UPDATE_SHU reads them.
    ''' </summary>
    Dim SHU, SHU_Awal, Debet, Kredit As Double
    ''' <summary>
    ''' Marks the period's lines as posted; it must follow COPY_Detail, because that step selects
    ''' Posted=0 and would find nothing afterwards.
    ''' </summary>
    Public Sub UPDATE_JURNAL_Detail()
        Dim cmd As New SqlCommand
        With cmd
            ' Both bounds of BETWEEN are inclusive and are passed as dates without a time part.
            .CommandText = "UPDATE Jurnal_Detail Set Posted=1 WHERE Posted=0 And Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                ' Throw rethrows the same exception after HandleError has reported it, so
                ' btnProses_Click stops the remaining steps.
                Throw
            Finally
                ' The connection is closed whether the command succeeded or failed, so the next
                ' step can open it again.
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Marks journal headers as posted with the same bounds as the detail steps, so headers and
    ''' lines stay in step.
    ''' </summary>
    Public Sub UPDATE_JURNAL_Head()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "UPDATE Jurnal_Head Set Posted=1 WHERE Posted=0 and Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Archives the period's unposted lines into Jurnal_Closed; running it twice before
    ''' UPDATE_JURNAL_Detail would insert the same lines twice.
    ''' </summary>
    Public Sub COPY_Detail()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "Insert Into Jurnal_Closed (No_Trx,Tanggal,Idx,KodeAkun,Debet,Kredit)" &
                  "SELECT No_Trx,Tanggal,Idx, KodeAkun,Debet, Kredit " &
                  "FROM Jurnal_Detail " &
                  "WHERE Posted=0 And Tanggal BETWEEN @Dari AND @Sampai"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)

            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Empties Akun_Awal_Closed so the two copy steps rebuild it from scratch instead of adding
    ''' duplicate account rows.
    ''' </summary>
    Public Sub DELETE_Akun_Awal_Closed()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "DELETE  FROM Akun_Awal_Closed"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Copies accounts with LR=0 and carries their Saldo_Awal forward unchanged.
    ''' </summary>
    Public Sub COPY_NR()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "INSERT INTO Akun_Awal_Closed " & _
            "(CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)" & _
            "SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM FROM Akun_Awal WHERE LR=0"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Copies accounts with LR=1 with Saldo_Awal written as 0, so these balances start the new
    ''' period empty.
    ''' </summary>
    Public Sub COPY_LR()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "INSERT INTO Akun_Awal_Closed " & _
            "(CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)" & _
            "SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,0,CF,MT,NR,LR,PM FROM Akun_Awal WHERE LR=1"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Reads the opening balance of the account in MDI_Parent.Laba_Ditahan from Akun_Daftar into
    ''' SHU_Awal.
    ''' </summary>
    Public Sub SELECT_SHU_Awal()
        Dim cmd As New SqlCommand
        With cmd
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT (Saldo_Awal) FROM Akun_Daftar Where KodeAkun=@KodeAkun"
            ' Reset first, because if no row matches the loop never runs; if several rows match,
            ' the last one read wins.
            SHU_Awal = 0
            Try
                .Connection = CONN.Open
                Reader = .ExecuteReader()
                While Reader.Read
                    SHU_Awal = If(IsDBNull(Reader.GetValue(0)), 0, Reader.GetValue(0))
                End While
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Reads Posted=1, so it must run after UPDATE_JURNAL_Detail to include the lines just closed.
    ''' If no line matches, SUM gives NULL, which counts as 0; if the query fails, the error is
    ''' reported and thrown.
    ''' </summary>
    Public Sub Debet_SHU_Posted()
        Dim cmd As New SqlCommand
        With cmd
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT SUM(Debet) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Posted=1"
            Try
                .Connection = CONN.Open
                Reader = .ExecuteReader()
                ' SUM without GROUP BY returns exactly one row, so this loop runs once.
                While Reader.Read
                    Debet = If(IsDBNull(Reader.GetValue(0)), 0, Reader.GetValue(0))
                End While
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Mirrors Debet_SHU_Posted for the credit column, with the same ordering rule and NULL
    ''' handling.
    ''' </summary>
    Public Sub Kredit_SHU_Posted()
        Dim cmd As New SqlCommand
        With cmd
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT SUM(Kredit) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Posted=1"
            Try
                .Connection = CONN.Open
                Reader = .ExecuteReader()
                While Reader.Read
                    Kredit = If(IsDBNull(Reader.GetValue(0)), 0, Reader.GetValue(0))
                End While
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' SHU = opening profit and loss total - retained earnings debits + credits, e.g. 1000 - 200 +
    ''' 350 = 1150. An empty RL_Awal counts as 0; if the query fails, the error is reported and thrown.
    ''' </summary>
    Public Sub SUM_SHU()
        ' Debet and Kredit must be filled before the formula below reads them.
        Debet_SHU_Posted()
        Kredit_SHU_Posted()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "SELECT SUM(Saldo_Awal) FROM RL_Awal"
            Try
                .Connection = CONN.Open
                Reader = .ExecuteReader()
                While Reader.Read
                    SHU = If(IsDBNull(Reader.GetValue(0)), 0, Reader.GetValue(0)) - Debet + Kredit
                End While
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Writes SHU_Awal + SHU, e.g. 500 + 1150 = 1650, to the retained earnings row. If COPY_NR or
    ''' COPY_LR did not insert that row, the UPDATE matches nothing and raises no error.
    ''' </summary>
    Public Sub UPDATE_SHU()
        Dim cmd As New SqlCommand
        With cmd
            .Parameters.AddWithValue("@SHU", SHU_Awal + SHU)
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Laba_Ditahan)
            .CommandText = "UPDATE Akun_Awal_Closed SET Saldo_Awal=@SHU Where KodeAkun=@KodeAkun"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Catch ex As Exception
                HandleError(ex, "N/A (Handled by Global)", "", True)
                Throw
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    Private Sub Tutup_Buku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shrinks the form to fit under the ribbon and above the status strip, with 30 pixels
        ' spare; e.g. parent 800, ribbon 150, strip 22 gives at most 598.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        StyleManager.ManagerStyle = My.Settings.Style
        ' Style values 0 to 9 each pick a background; any other value leaves BackColor as
        ' designed.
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
        Tahun = Format(Date.Today, "yyyy")
        Bulan = 12
        ' Tahun - 1 converts the year text to a number, so the default start is 1 January of last
        ' year.
        dtDari.Value = "1/1/" & Tahun - 1
        ' The day before the first of this month is the last day of the previous month, so the
        ' default range ends with the last full month.
        dtSampai.Value = DateAdd(DateInterval.Day, -1, GetFirstDayOfMonth(Date.Today.Date))
    End Sub

    Private Sub btnProses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProses.Click
        ' The prompt warns that transactions in the period cannot be changed after closing; only
        ' Yes runs the steps.
        Msg = MsgBox("Setelah Proses Tutup Buku dilakukan, maka transaksi-transaksi pada periode tersebut tidak dapat dirubah lagi. Apakah anda yakin akan Tutup Buku.?", MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            PB.Value = 0
            ' Each step commits separately, so a failure partway leaves the earlier steps applied.
            ' Copy before marking posted, clear before copying, and run the SHU reads before
            ' UPDATE_SHU.
            Try
                COPY_Detail()
                PB.Value += 10
                UPDATE_JURNAL_Head()
                PB.Value += 10
                UPDATE_JURNAL_Detail()
                PB.Value += 10
                DELETE_Akun_Awal_Closed()
                PB.Value += 10
                COPY_NR()
                PB.Value += 10
                COPY_LR()
                PB.Value += 10
                SELECT_SHU_Awal()
                SUM_SHU()
                UPDATE_SHU()
                ' Seven increments reach 70; the bar is set to 100 only after every step has
                ' succeeded.
                PB.Value += 10
            Catch ex As Exception
                ' The failing step has already reported its error; the closing stops here.
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            PB.Value = 100
            Me.Cursor = Cursors.Default
            MsgBox("Proses Tutup Buku Selesai", MsgBoxStyle.Information)
        End If
    End Sub
End Class
