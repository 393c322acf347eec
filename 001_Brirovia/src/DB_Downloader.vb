' Copies tables from an online SQL Server database into the local one, replacing each local
' table's rows. Loading the form picks a background colour from the saved style and fills the
' table picker. The test button opens the online connection, and only a successful open enables
' the download button. The download handler runs BulkCopy for the chosen table or group and
' advances a progress bar. BulkCopy reports errors only through the shared downloadFailed flag,
' which the handler reads at the end.
Imports System.Data.SqlClient

Public Class DB_Downloader
    ''' <summary>
    ''' Reset at the start of each download and set by BulkCopy on any exception. BulkCopy handles
    ''' its own errors, so this flag is the only way the handler learns that a table failed.
    ''' </summary>
    Private downloadFailed As Boolean
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Styles 0 to 9 each map to a background colour. Any other value keeps the designer
        ' colour.
        StyleManager.ManagerStyle = My.Settings.Style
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


        ' Download stays off until btnTest_Click opens the online connection.
        btnDownload.Enabled = False
        With cboData
            .Items.Clear()
            .Items.Add("Semua Data")
            .Items.Add("Barang")
            .Items.Add("Barang_Berat_Satuan")
            .Items.Add("Barang_Keterangan")
            .Items.Add("Barang_Multi_Harga")
            .Items.Add("Barang_Point")
            .Items.Add("Barang_Stock_Max")
            .Items.Add("CSP")
            .Items.Add("Jenis")
            .Items.Add("Customer")
            .Items.Add("Customer_Extended")
            .Items.Add("Point")
            .Items.Add("Supplier")
            .Items.Add("Salesman")
            .Items.Add("Hak_Akses")
            .Items.Add("Lokasi")
            .Items.Add("Promo_X_Free")
            .Items.Add("Promo_X_Head")
            .Items.Add("System")
            .Items.Add("Telegram_Registered")
            .Items.Add("Users")
            .Items.Add("Akun_Daftar")
            .Items.Add("Akun_Group")
            .Items.Add("Akun_Header")
            .Items.Add("Dokter")
            .Items.Add("Divisi")
            .Items.Add("Project")
            ' The default selection matches the "Barang" branch, which copies the whole group of
            ' Barang tables.
            .Text = "Barang"
        End With
    End Sub
    Private Sub btnTest_Click(sender As System.Object, e As System.EventArgs) Handles btnTest.Click
        Try
            CONN_O.Open()
            MsgBox("Koneksi Online Database Sukses", MsgBoxStyle.Information)
            btnDownload.Enabled = True
        Catch ex As Exception
            ' On failure the download button stays disabled. The message is prefixed with this
            ' method's name.
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name + " " + ex.Message, MsgBoxStyle.Critical) : Exit Sub
        End Try
    End Sub
    Private Sub btnDownload_Click(sender As System.Object, e As System.EventArgs) Handles btnDownload.Click
        PB.Value = 0
        downloadFailed = False
        If cboData.Text = "Semua Data" Then
            ' 28 equals the number of BulkCopy calls below: 3 Akun, 6 Barang, Stock_Table, 17
            ' others, then Sales_User. Each call is followed by one increment.
            PB.Maximum = 28
            ' Lets the form repaint before the copies, which run on the UI thread.
            Application.DoEvents()

            BulkCopy("Akun_Daftar")
            PB.Value += 1
            BulkCopy("Akun_Group")
            PB.Value += 1
            BulkCopy("Akun_Header")
            PB.Value += 1

            BulkCopy("Barang")
            PB.Value += 1
            BulkCopy("Barang_Berat_Satuan")
            PB.Value += 1
            BulkCopy("Barang_Keterangan")
            PB.Value += 1
            BulkCopy("Barang_Multi_Harga")
            PB.Value += 1
            BulkCopy("Barang_Point")
            PB.Value += 1
            BulkCopy("Barang_Stock_Max")
            PB.Value += 1

            ' Stock_Table and Sales_User are not in the picker, so they are copied only as part of
            ' a group.
            BulkCopy("Stock_Table")
            PB.Value += 1


            BulkCopy("CSP")
            PB.Value += 1
            BulkCopy("Customer")
            PB.Value += 1
            BulkCopy("Customer_Extended")
            PB.Value += 1
            BulkCopy("Divisi")
            PB.Value += 1
            BulkCopy("Dokter")
            PB.Value += 1
            BulkCopy("Hak_Akses")
            PB.Value += 1
            BulkCopy("Jenis")
            PB.Value += 1
            BulkCopy("Lokasi")
            PB.Value += 1
            BulkCopy("Point")
            PB.Value += 1
            BulkCopy("Project")
            PB.Value += 1
            BulkCopy("Promo_X_Free")
            PB.Value += 1
            BulkCopy("Promo_X_Head")
            PB.Value += 1
            BulkCopy("Salesman")
            PB.Value += 1
            BulkCopy("Supplier")
            PB.Value += 1
            BulkCopy("System")
            PB.Value += 1
            BulkCopy("Telegram_Registered")
            PB.Value += 1
            BulkCopy("Users")
            PB.Value += 1

            BulkCopy("Sales_User")
            PB.Value += 1

        ElseIf cboData.Text = "Barang" Then
            PB.Maximum = 6
            Application.DoEvents()

            BulkCopy("Barang")
            PB.Value += 1
            BulkCopy("Barang_Berat_Satuan")
            PB.Value += 1
            BulkCopy("Barang_Keterangan")
            PB.Value += 1
            BulkCopy("Barang_Multi_Harga")
            PB.Value += 1
            BulkCopy("Barang_Point")
            PB.Value += 1
            BulkCopy("Barang_Stock_Max")
            PB.Value += 1

            BulkCopy("Stock_Table")

        Else
            ' Any other picker entry is copied by its own name. For "Users", Sales_User is copied
            ' too, and the two together count as one step.
            PB.Maximum = 1
            Application.DoEvents()
            BulkCopy(cboData.Text)
            If cboData.Text = "Users" Then
                BulkCopy("Sales_User")
            End If
            PB.Value += 1
        End If

        ' A failed table does not stop the ones after it, so the remaining copies still run before
        ' this status is shown.
        If downloadFailed Then
            lblProcess.Text = "Gagal"
            Exit Sub
        End If
        lblProcess.Text = "Sukses"
        MsgBox("Sukses", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Reads every row of tblName from the online side into dt. Then, on the local connection, it
    ''' deletes all rows and bulk-inserts dt inside one transaction. If either step throws, Commit
    ''' is never reached and disposing the transaction rolls it back, so the local table keeps its
    ''' old rows. tblName is concatenated straight into the SQL, so it must be a table name present
    ''' in both databases.
    ''' </summary>
    Sub BulkCopy(ByVal tblName As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            lblProcess.Text = "Downloading " + tblName + ""
            Dim dt As New DataTable
            DTCreateO("SELECT * FROM " & tblName & "", dt)
            Dim cmd As New SqlCommand
            cmd.Connection = CONN.Open
            Using trans As SqlTransaction = cmd.Connection.BeginTransaction()
            cmd.Transaction = trans
            With cmd
                .CommandText = "Delete FROM " & tblName & ""
                .ExecuteNonQuery()
            End With
            ' Uses the same connection and transaction as the delete, so the insert commits or
            ' rolls back together with it. With no column mappings, columns are matched by
            ' position.
            Using bulkCopier As New SqlBulkCopy(cmd.Connection, SqlBulkCopyOptions.Default, trans)
                bulkCopier.DestinationTableName = tblName
                bulkCopier.WriteToServer(dt)
                bulkCopier.Close()
            End Using
            trans.Commit()
            End Using
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            downloadFailed = True
            ' The cursor is reset on this path as well, because the success-path reset is skipped
            ' when an exception is thrown.
            Me.Cursor = Cursors.Default
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name + " " + ex.Message, MsgBoxStyle.Critical) : Exit Sub
        End Try
    End Sub
End Class
