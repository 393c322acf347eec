' Reverses a book closing for the period chosen in dtDari and dtSampai. When the user confirms, it
' clears the Posted flag on journal heads and details dated in that range and deletes the matching
' Jurnal_Closed rows. It then rebuilds Akun_Awal_Closed from Akun_Awal and writes a recomputed
' balance into the row for the account code held by MDI_Parent.Laba_Ditahan. Each step is its own
' Sub that takes a connection from the shared CONN, runs one command and closes it in a Finally,
' so each step takes effect on its own. SELECT_SHU_Awal and SUM_SHU leave their results in the
' form fields SHU_Awal, SHU, Debet and Kredit, which UPDATE_SHU reads, so btnProses_Click must
' call these three in that order.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports System.Reflection
Public Class Tutup_Buku_Batal
    ''' <summary>
    ''' These fields are kept on the form; each run sets them again before they are used.
    ''' </summary>
    Dim SHU, SHU_Awal, Debet, Kredit As Double


    Sub UPDATE_JURNAL_Detail()
        Dim CMD As New SqlCommand
        With CMD
            ' BETWEEN includes both end dates, and .Date drops the time part of the picker values,
            ' so rows dated on dtSampai itself are un-posted too.
            .Parameters.AddWithValue("@Dari", Me.dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", Me.dtSampai.Value.Date)
            .CommandText = "UPDATE Jurnal_Detail Set Posted=0 WHERE Posted=1 And Tanggal BETWEEN @Dari AND @Sampai"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    Sub UPDATE_JURNAL_Head()
        Dim CMD As New SqlCommand
        With CMD
            .Parameters.AddWithValue("@Dari", Me.dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", Me.dtSampai.Value.Date)
            .CommandText = "UPDATE Jurnal_Head Set Posted=0 WHERE Posted=1 and Tanggal BETWEEN @Dari AND @Sampai"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Deletes the closed journal rows in the same inclusive date range used to un-post the heads
    ''' and details.
    ''' </summary>
    Sub DEELE_Detail_Closed()
        Dim CMD As New SqlCommand
        With CMD
            .Parameters.AddWithValue("@Dari", Me.dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", Me.dtSampai.Value.Date)
            .CommandText = "Delete From Jurnal_Closed WHERE Tanggal BETWEEN @Dari AND @Sampai"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Empties the whole table with no date filter, so COPY_NR and COPY_LR refill it from scratch;
    ''' running the copies without this first would add a second set of rows.
    ''' </summary>
    Sub DELETE_Akun_Awal_Closed()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "DELETE  FROM Akun_Awal_Closed"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    Sub COPY_NR()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "INSERT INTO Akun_Awal_Closed (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)" & _
                           "SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM FROM Akun_Awal WHERE LR=0"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Accounts with LR=1 are copied with Saldo_Awal forced to 0, while COPY_NR copies the LR=0
    ''' accounts with their balance kept; rows whose LR is neither 0 nor 1 are copied by neither.
    ''' </summary>
    Sub COPY_LR()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "INSERT INTO Akun_Awal_Closed (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM)" & _
                           "SELECT CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,0,CF,MT,NR,LR,PM FROM Akun_Awal WHERE LR=1"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
   

    Sub SELECT_SHU_Awal()
        Dim CMD As New SqlCommand
        With CMD
            .Parameters.AddWithValue("@KodeAkun", My.Forms.MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT (Saldo_Awal) FROM Akun_Daftar Where KodeAkun=@KodeAkun"
            ' Reset first so that a missing account leaves 0; if several rows match, the last one
            ' read wins.
            SHU_Awal = 0
            Try
                .Connection = CONN.Open
                Reader = .ExecuteReader()
                While Reader.Read
                    SHU_Awal = If(IsDBNull(Reader.GetValue(0)), 0, Reader.GetValue(0))
                End While
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Because btnProses_Click runs UPDATE_JURNAL_Detail first, this sum and the one in
    ''' Kredit_SHU_Posted see only rows still posted, that is, rows outside the cancelled range.
    ''' </summary>
    Sub Debet_SHU_Posted()
        Dim CMD As New SqlCommand
        With CMD
            .Parameters.AddWithValue("@KodeAkun", My.Forms.MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT SUM(Debet) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Posted=1"
            Try
                .Connection = CONN.Open
                Reader = .ExecuteReader()
                While Reader.Read
                    ' SUM returns NULL when no posted rows match, which counts as 0.
                    Debet = If(IsDBNull(Reader.GetValue(0)), 0, Reader.GetValue(0))
                End While
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    Sub Kredit_SHU_Posted()
        Dim CMD As New SqlCommand
        With CMD
            .Parameters.AddWithValue("@KodeAkun", My.Forms.MDI_Parent.Laba_Ditahan)
            .CommandText = "SELECT SUM(Kredit) FROM Jurnal_Detail WHERE KodeAkun=@KodeAkun AND Posted=1"
            Try
                .Connection = CONN.Open
                Reader = .ExecuteReader()
                While Reader.Read
                    Kredit = If(IsDBNull(Reader.GetValue(0)), 0, Reader.GetValue(0))
                End While
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    Sub SUM_SHU()
        ' Both sums must be read before the query below, because the loop subtracts Debet and adds
        ' Kredit as they stand at that moment.
        Debet_SHU_Posted()
        Kredit_SHU_Posted()
        Dim CMD As New SqlCommand
        With CMD
            .CommandText = "SELECT SUM(Saldo_Awal) FROM RL_Awal"
            SHU = 0
            Try
                .Connection = CONN.Open
                Reader = .ExecuteReader()
                While Reader.Read
                    ' For example, a RL_Awal total of 5,000,000 with Debet 1,000,000 and Kredit
                    ' 2,500,000 gives SHU = 5,000,000 − 1,000,000 + 2,500,000 = 6,500,000.
                    SHU = (If(IsDBNull(Reader.GetValue(0)), 0, Reader.GetValue(0)) - Debet) + Kredit
                End While
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    Sub UPDATE_SHU()
        Dim CMD As New SqlCommand
        With CMD
            ' Continuing the example, a SHU_Awal of 3,000,000 makes the stored value 9,500,000.
            .Parameters.AddWithValue("@SHU", SHU_Awal + SHU)
            .Parameters.AddWithValue("@KodeAkun", My.Forms.MDI_Parent.Laba_Ditahan)
            ' Targets the row that COPY_NR or COPY_LR has just inserted into Akun_Awal_Closed; if
            ' no row has that KodeAkun, the UPDATE affects nothing and raises no error.
            .CommandText = "UPDATE Akun_Awal_Closed SET Saldo_Awal=@SHU Where KodeAkun=@KodeAkun"
            Try
                .Connection = CONN.Open
                .ExecuteNonQuery()
            Finally
                CONN.Close()
            End Try
        End With
    End Sub
    Private Sub Tutup_Buku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps the form inside the parent's free area, which is the parent height minus the
        ' ribbon, the status strip and a 30-pixel margin.
        If Me.Size.Height > MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30 Then
            Me.Size = New Size(Me.Width, MDI_Parent.Height - MDI_Parent.ribbonControl.Height - MDI_Parent.StatusStrip.Height - 30)
        End If
        ' Each style number from 0 to 9 gets a fixed background colour; any other value keeps the
        ' designer's colour.
        StyleManager.ManagerStyle = My.Settings.Style
        If My.Settings.Style = 0 Then
            MyBase.BackColor = Color.FromArgb(194, 217, 247)
        End If

        If My.Settings.Style = 1 Then
            MyBase.BackColor = Color.FromArgb(202, 205, 214)
        End If

        If My.Settings.Style = 2 Then
            MyBase.BackColor = Color.FromArgb(125, 125, 125)
        End If

        If My.Settings.Style = 3 Then
            MyBase.BackColor = Color.FromArgb(238, 243, 250)
        End If

        If My.Settings.Style = 4 Then
            MyBase.BackColor = Color.WhiteSmoke
        End If
        If My.Settings.Style = 5 Then
            MyBase.BackColor = Color.FromArgb(207, 221, 238)
        End If

        If My.Settings.Style = 6 Then
            MyBase.BackColor = Color.FromArgb(211, 211, 211)
        End If

        If My.Settings.Style = 7 Then
            MyBase.BackColor = Color.WhiteSmoke
        End If

        If My.Settings.Style = 8 Then
            MyBase.BackColor = Color.FromArgb(208, 215, 226)
        End If

        If My.Settings.Style = 9 Then
            MyBase.BackColor = Color.White
        End If
        ' The default period runs from 1 January to 31 December of the current year; Tahun and
        ' Bulan are shared values set here.
        Tahun = Format(Date.Today, "yyyy")
        Bulan = 12

        dtDari.Value = New Date(Tahun, 1, 1)
        dtSampai.Value = New Date(Tahun, Bulan, 31)


    End Sub

    Private Sub btnProses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProses.Click
        Msg = MsgBox("Apakah anda yakin akan membatalkan tutup buku pada periode tersebut.?", MsgBoxStyle.YesNo)
        ' Only a Yes answer runs the steps; No leaves the data untouched.
        If Msg = vbYes Then

            Try
            PB.Value = 0
            Me.Cursor = Cursors.WaitCursor
            UPDATE_JURNAL_Head()
            ' Each completed step adds 10 to the progress bar.
            PB.Value += 10
            UPDATE_JURNAL_Detail()
            PB.Value += 10
            ' Un-posting must happen before the sums in SUM_SHU, which read only rows that are
            ' still posted.
            DEELE_Detail_Closed()
            PB.Value += 10
            DELETE_Akun_Awal_Closed()
            PB.Value += 10
            COPY_NR()
            PB.Value += 10
            COPY_LR()
            PB.Value += 10
            ' These three run as one step: the first two fill the fields that UPDATE_SHU writes
            ' out.
            SELECT_SHU_Awal()
            SUM_SHU()
            UPDATE_SHU()
            PB.Value += 10
            ' The increments add up to 60, so the bar is set to 100 explicitly at the end.
            PB.Value = 100
            Me.Cursor = Cursors.Default
            MsgBox("Proses Batal Tutup Buku Selesai", MsgBoxStyle.Information)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                HandleError(ex, "N/A (Handled by Global)", "", True)
            End Try

        End If
    End Sub
End Class
