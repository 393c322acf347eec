' Provides a database maintenance form that backs up and restores the SQL Server database, resets
' customer points and opens other maintenance forms as MDI children. Backup and restore each build
' a T-SQL statement, which Query runs with a long timeout. On success or failure, Query sets the
' progress bar PB to its maximum, and that also stops the Timer that steps it. The upgrade button
' first loads the stored database version into shared GlobalVariable state through CEK_VER, then
' compares it with the application version. Point reset is started from the Verification form,
' given the source "Reset Point", while Authorized_ResetPoint holds the update itself.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports System.Math
Public Class DB_Maintenance
    ''' <summary>
    ''' Shared command used by Query; CEK_VER and Authorized_ResetPoint declare their own local cmd,
    ''' which shadows this field.
    ''' </summary>
    Dim con As SqlConnection
    Dim cmd As SqlCommand
    Dim FileName As String = Application.StartupPath & "\Log.txt"
    Dim SQLFile As String = Application.StartupPath & "\DB Upgrade\"
    Dim ErrorCount As Integer
    ''' <summary>
    ''' Runs one statement with a 900-second (15-minute) timeout so long backups and restores are
    ''' not cut off. Either outcome forces PB to Maximum, so the Timer turns itself off on its next
    ''' tick.
    ''' </summary>
    Public Sub Query(Text As String)
        Try
            cmd = New SqlCommand(Text, GlobalVariable.CONN.Open)
            cmd.CommandTimeout = 900
            SQL_Safe.ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod().Name, True, True) : PB.Value = PB.Maximum : MsgBox("All Process Successfully Done", MsgBoxStyle.Information)
        Catch ex As System.Exception
            PB.Value = PB.Maximum : Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Steps the bar by one per tick until it reaches Maximum, then disables the timer; Query
    ''' setting Maximum is what ends it early.
    ''' </summary>
    Private Sub Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Timer.Tick
        If PB.Value = PB.Maximum Then : Timer.Enabled = False : Else : PB.Value += 1 : End If
    End Sub
    ''' <summary>
    ''' The string picks the operation; only "Backup" and "Restore" have branches here.
    ''' </summary>
    Public Sub Process(str As String)
        If str = "Backup" Then
            ' Starts in the folder saved in settings and suggests Brirovia.Bak as the file name.
            With SaveFileDialog : .InitialDirectory = My.Settings.Backup : .FileName = "Brirovia.Bak"
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then : Timer.Enabled = True : PB.Visible = True
                    ' Any existing file at the chosen path is deleted before the backup writes a
                    ' fresh one.
                    If My.Computer.FileSystem.FileExists(SaveFileDialog.FileName) = True Then : My.Computer.FileSystem.DeleteFile(SaveFileDialog.FileName) : End If
                    ' Single quotes in the path are doubled to keep the T-SQL literal intact, e.g.
                    ' C:\O'Neil\a.bak becomes 'C:\O''Neil\a.bak'.
                    Query("BACKUP Database " & My.Settings.DBName & " TO DISK='" & .FileName.Replace("'", "''") & "' WITH FORMAT")
                End If
            End With

        ElseIf str = "Restore" Then
            With OpenFileDialog
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then : Timer.Enabled = True : PB.Visible = True
                    ' Switches to master so the target database is not the session's own.
                    ' SINGLE_USER WITH ROLLBACK IMMEDIATE disconnects other sessions and rolls
                    ' back their open transactions. REPLACE then overwrites the existing database.
                    Query("USE Master Alter Database " & My.Settings.DBName & " SET SINGLE_USER With ROLLBACK IMMEDIATE RESTORE Database " & My.Settings.DBName & " FROM disk='" & .FileName.Replace("'", "''") & "' WITH REPLACE")
                    ' Returns the database to multi-user. Query catches its own errors, so this
                    ' runs even when the restore failed, and each of the two calls shows its own
                    ' message.
                    Query("USE Master Alter Database " & My.Settings.DBName & " SET MULTI_USER")
                End If
            End With
        End If
    End Sub

    Private Sub cmbbackup_Click(sender As System.Object, e As System.EventArgs) Handles btnbackup.Click
        PB.Value = 0 : Process("Backup")
    End Sub
    ''' <summary>
    ''' Reads every row of Ver and keeps the DB_Ver of the last row in GlobalVariable.DBVer. An
    ''' empty table leaves the previous value, and text that CDbl cannot convert goes to
    ''' HandleError.
    ''' </summary>
    Public Sub CEK_VER()
        Dim cmd As New SqlCommand
        With cmd
            .CommandText = "SELECT * FROM Ver"
        End With
        Try
            GlobalVariable.Reader = SQL_Safe.ExecuteReaderSafe(cmd)
            Do While GlobalVariable.Reader.Read
                GlobalVariable.DBVer = CDbl(GlobalVariable.Reader("DB_Ver").ToString)
            Loop
        Catch ex As System.Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub
    Private Sub cmdrestore_Click(sender As System.Object, e As System.EventArgs) Handles btnRestore.Click
        ' Warns that a restore returns data to an earlier point and may delete recent
        ' transactions, then asks Yes/No before continuing.
        MsgBox("Perhatian. Restore Database Akan Mengembalikan Data Anda Ke Waktu Tertentu. Proses Ini dan Dapat Menghapus Data Transaksi Terbaru Anda. Proses Restore Biasanya Dilakukan Pada Saat Darurat Saja", MsgBoxStyle.Critical)
        GlobalVariable.Msg = MsgBox("Lanjutkan Proses Restore?", MsgBoxStyle.YesNo)
        If GlobalVariable.Msg = vbYes Then : PB.Value = 0 : Process("Restore") : End If
    End Sub

    ''' <summary>
    ''' Maps style indexes 0 to 8 to a background color; any other index keeps the designer color.
    ''' </summary>
    Private Sub DB_Backup_Restore_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        StyleManager.ManagerStyle = My.Settings.Style

        If My.Settings.Style = 0 Then : Me.BackColor = Color.FromArgb(194, 217, 247) : End If
        If My.Settings.Style = 1 Then : Me.BackColor = Color.FromArgb(202, 205, 214) : End If
        If My.Settings.Style = 2 Then : Me.BackColor = Color.FromArgb(125, 125, 125) : End If
        If My.Settings.Style = 3 Then : Me.BackColor = Color.FromArgb(238, 243, 250) : End If
        If My.Settings.Style = 4 Then : Me.BackColor = Color.WhiteSmoke : End If
        If My.Settings.Style = 5 Then : Me.BackColor = Color.FromArgb(207, 221, 238) : End If
        If My.Settings.Style = 6 Then : Me.BackColor = Color.FromArgb(211, 211, 211) : End If
        If My.Settings.Style = 7 Then : Me.BackColor = Color.WhiteSmoke : End If
        If My.Settings.Style = 8 Then : Me.BackColor = Color.FromArgb(208, 215, 226) : End If

    End Sub
    Private Sub btnDetach_Click(sender As System.Object, e As System.EventArgs)
        PB.Value = 0 : Process("Detach")
    End Sub
    Private Sub btnQuery_Click(sender As System.Object, e As System.EventArgs) Handles btnQuery.Click
        With QueryRunner : .MdiParent = MDI_Parent : .Show() : .Focus() : End With
    End Sub

    ''' <summary>
    ''' Asks for confirmation when the versions are equal or the database is newer, e.g. DBVer 2.1
    ''' with AppVer 2.0 gives the second prompt. An older database opens DB_Upgrade directly.
    ''' </summary>
    Private Sub btnUpdate_Database_Click(sender As System.Object, e As System.EventArgs) Handles btnUpdate_Database.Click
        CEK_VER()
        If GlobalVariable.DBVer = GlobalVariable.AppVer Then
            GlobalVariable.Msg = MsgBox("Versi Aplikasi Sudah Sama Dengan Versi Database. Upgrade Database Tidak Diperlukan. Tetap Lanjutkan Upgrade Database?", MsgBoxStyle.YesNo)
            If GlobalVariable.Msg = vbNo Then : Exit Sub : End If
        ElseIf GlobalVariable.DBVer > GlobalVariable.AppVer Then
            GlobalVariable.Msg = MsgBox("Versi Aplikasi Lebih Kecil Dari Versi Database. Upgrade Database Tidak Diperlukan. Tetap Lanjutkan Upgrade Database?", MsgBoxStyle.YesNo)
            If GlobalVariable.Msg = vbNo Then : Exit Sub : End If
        End If
        With DB_Upgrade : .MdiParent = MDI_Parent : .Show() : .Focus() : End With
    End Sub

    Private Sub btnCleaner_Click(sender As System.Object, e As System.EventArgs) Handles btnCleaner.Click
        With History_Cleaner : .MdiParent = MDI_Parent : .Show() : .Focus() : End With
    End Sub

    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        ' Opens Reset_Jurnal and closes this maintenance form.
        With Reset_Jurnal : .MdiParent = MDI_Parent : .Show() : .Focus() : End With : Me.Close()
    End Sub
    Private Sub btnDuplicateRemover_Click(sender As System.Object, e As System.EventArgs) Handles btnDuplicateRemover.Click
        ' Warns that duplicate entries will be removed from all transactions and that stock of
        ' some items may no longer match.
        GlobalVariable.Msg = MsgBox("Proses ini akan menghapus entri duplikat pada semua transaksi." & vbCrLf & _
                                    "Proses ini mungkin menyebabkan ketidaksesuaian stok pada beberapa item" & vbCrLf & _
                                    "Lanjutkan?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
        If GlobalVariable.Msg = vbNo Then : Exit Sub : End If
        ' The Progress form is shown before RemoveDuplicate is called on it.
        With Progress : .MdiParent = MDI_Parent : .Show() : .Focus() : .RemoveDuplicate() : End With
    End Sub

    Private Sub btnResetPoint_Click(sender As System.Object, e As System.EventArgs) Handles btnResetPoint.Click
        GlobalVariable.Msg = MsgBox("Point semua pelanggan akan menjadi 0." & vbCrLf & _
                                    "Lanjutkan Proses?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
        If GlobalVariable.Msg = vbYes Then
            ' Nothing is changed here; Verification receives "Reset Point" as its source.
            With Verification : .Source = "Reset Point" : .Show() : .BringToFront() : End With
        End If
    End Sub
    Public Sub Authorized_ResetPoint()
        Try : PB.Value = 0
            Dim cmd As New SqlCommand
            With cmd
                ' Has no WHERE clause, so every row of Point is set to 0.
                .CommandText = "UPDATE Point SET Point=0"
                SQL_Safe.ExecuteNonQuerySafe(cmd, Reflection.MethodBase.GetCurrentMethod().Name, True, True)
            End With
            PB.Value = 100
            MsgBox("Sukses", MsgBoxStyle.Information)
        Catch ex As System.Exception
            Fungsi.HandleError(ex, "N/A (Handled by Global)", "", True)
        End Try
    End Sub

    Private Sub btnMarkup_Click(sender As System.Object, e As System.EventArgs) Handles btnMarkup.Click
        With MarkupHarga : .MdiParent = MDI_Parent : .Show() : .Focus() : End With
    End Sub
End Class
